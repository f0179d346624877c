Namespace Cylaza.Mediware.CAS.Core
    Public Class IPAdmissionBLL
        'The package master row of pkCode.
        Public Function GetDatatableForPackage(ByVal pkcDesc As String, ByVal pkCode As String) As DataTable
            ' Returns pk_code, pkc_desc and amount for the matching code; an unknown code gives an
            ' empty table.
            Return GetTable("SELECT pk_code, pkc_desc, amount FROM package WHERE pk_code = @p0", pkCode)
        End Function
    End Class
End Namespace
