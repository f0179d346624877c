Namespace Cylaza.Mediware.CAS.Core
    Public Class RegistrationBLL
        Public Function CheckValidOpNumber(ByVal patientNo As String) As String
            ' Returns "True" or "False" from Boolean.ToString. The number must match the stored
            ' ptno exactly, including case.
            Return (GetTable("SELECT ptno FROM patient WHERE ptno = @p0", patientNo).Rows.Count > 0).ToString()
        End Function
    End Class
End Namespace
