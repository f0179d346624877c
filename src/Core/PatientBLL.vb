Namespace Cylaza.Mediware.CAS.Core
    Public Class PatientBLL
        'The registered patient number that matches what was typed, ignoring case and surrounding spaces.
        Public Function PatientNumberConvert(ByVal patientNo As String) As String
            Dim dt As DataTable = GetTable("SELECT ptno FROM patient WHERE upper(ptno) = upper(@p0)", patientNo.Trim())
            Return If(dt.Rows.Count > 0, dt.Rows(0)("ptno").ToString(), patientNo.Trim())
        End Function
    End Class
End Namespace
