Namespace Cylaza.Mediware.CAS.SqlDataLayer
    Public Class NSPatientSearchDAL
        ' The holder's discount balance and the day its limit ends (no row without a limit).
        Public Function DiscountLimit(crLimitPtNo As String) As DataTable
            Return DataAccess.GetTable("SELECT dln_limit - dln_used AS balance, dld_validto FROM disc_limit WHERE pt_no = @p0", crLimitPtNo)
        End Function

        ' The discount the holder's limit allows for a bill: "-1" when the limit is used up, "-2" when its date has passed,
        ' else the requested discount when it fits, or the most that fits. previous: what this bill already took from it.
        Public Function PatientWiseDiscCheck(crLimitPtNo As String, previous As Double, requested As Double) As String
            Dim table = DiscountLimit(crLimitPtNo)
            If table.Rows.Count = 0 Then Return "-1"
            Dim available = CDbl(table.Rows(0)("balance")) + previous
            If available <= 0 Then Return "-1"
            If CDate(table.Rows(0)("dld_validto")) < Date.Today Then Return "-2"
            Return If(requested <= available, requested.ToString(), available.ToString("0.00"))
        End Function
    End Class
End Namespace
