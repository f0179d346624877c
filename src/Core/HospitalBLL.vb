Imports Cylaza.Mediware.CAS.Domain

Namespace Cylaza.Mediware.CAS.Core
    Public Class HospitalBLL
        Public Function Retrieve(ByVal cri As Criteria) As List(Of HospitalDto)
            Dim list As New List(Of HospitalDto)
            For Each row As DataRow In GetTable("SELECT ho_decimal FROM hospital ORDER BY ho_code").Rows
                list.Add(New HospitalDto With {.HospitalDecimal = row("ho_decimal")})
            Next
            Return list
        End Function
    End Class
End Namespace
