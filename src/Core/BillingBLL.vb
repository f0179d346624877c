Namespace Cylaza.Mediware.CAS.Core
    Public Class BillingBLL
        '"Y" while the patient has an admission not yet discharged, else "N".
        Public Function CheckPatientAdmittedStatus(ByVal patientNo As String) As String
            Return If(GetTable("SELECT ipno FROM ip_admission WHERE ptno = @p0 AND ipd_disc IS NULL", patientNo).Rows.Count > 0, "Y", "N")
        End Function
    End Class
End Namespace
