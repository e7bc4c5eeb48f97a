Namespace Cylaza.Mediware.CAS.Domain
    Public Class PatientBLL
        ' Patient numbers are stored in capitals.
        Public Function PatientNumberConvert(text As String) As String
            Return text.Trim().ToUpper()
        End Function
    End Class
End Namespace
