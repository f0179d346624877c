Namespace Cylaza.Mediware.CAS.Domain
    'Search criteria handed to the BLL Retrieve methods; the page sets none of them.
    Public Class Criteria
    End Class
End Namespace
