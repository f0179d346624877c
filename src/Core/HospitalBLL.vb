Imports Cylaza.Mediware.CAS.Domain

Namespace Cylaza.Mediware.CAS.Core
    Public Class HospitalBLL
        'The hospital that the session is signed in to (Session("HoCode")).
        Public Function Retrieve(ByVal cri As Criteria) As List(Of HospitalDto)
            Dim list As New List(Of HospitalDto)
            ' The hospital code is read from the current request's session, so this only works
            ' inside a web request that has session state. It yields one item per matching
            ' hospital row.
            For Each row As DataRow In GetTable("SELECT ho_decimal FROM hospital WHERE ho_code = @p0", System.Web.HttpContext.Current.Session("HoCode")).Rows
                list.Add(New HospitalDto With {.HospitalDecimal = row("ho_decimal")})
            Next
            Return list
        End Function
    End Class
End Namespace
