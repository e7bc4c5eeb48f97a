Namespace Cylaza.Mediware.CAS.Core
    Public Class BillingDto
    End Class
End Namespace
