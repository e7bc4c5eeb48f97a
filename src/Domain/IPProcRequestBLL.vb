Namespace Cylaza.Mediware.CAS.Domain
    Public Class IPProcRequestBLL
    End Class
End Namespace
