Namespace Cylaza.Mediware.CAS.Core
    Public Class MRDPatientLinkingBLL
        ''' <summary>
        ''' Returns the patient's descr rows; the table is empty when no message is recorded.
        ''' </summary>
        Public Function CheckPatientMessage(ByVal patientNo As String) As DataTable
            Return GetTable("SELECT descr FROM mrd_patient_message WHERE ptno = @p0", patientNo)
        End Function
    End Class
End Namespace
