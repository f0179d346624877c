Namespace Cylaza.Mediware.CAS.Domain
    Public Class HospitalDto
        ''' <summary>
        ''' Filled from ho_decimal; the tests expect 3 in hidDecimal.
        ''' </summary>
        Public Property HospitalDecimal As Decimal
    End Class
End Namespace
