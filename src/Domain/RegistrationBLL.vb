Namespace Cylaza.Mediware.CAS.Domain
    Public Class RegistrationBLL
        ' How many registered patients have this number: "0" when none.
        Public Function CheckValidOpNumber(ptNo As String) As String
            Return DataAccess.GetValue("SELECT count(*) FROM patient WHERE pt_no = @p0", ptNo).ToString()
        End Function
    End Class
End Namespace
