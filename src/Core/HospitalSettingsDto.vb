Namespace Cylaza.Mediware.CAS.Core
    Public Class HospitalSettingsDto
        Public Property CentralHospital As Boolean
        Public Property HospitalDecimal As Integer = 2
    End Class
End Namespace
