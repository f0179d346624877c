Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>
    ''' One row for SavePatientPackageDetails to insert into patient_package. Only the date part of
    ''' StartDate and EndDate is stored.
    ''' </summary>
    Public Class PatientPackageDto
        Public Property Pkcode As String
        Public Property Ptno As String
        Public Property Ipno As String
        Public Property StartDate As Date
        Public Property Duration As Integer
        Public Property EndDate As Date
        Public Property PknAmount As Decimal
    End Class
End Namespace
