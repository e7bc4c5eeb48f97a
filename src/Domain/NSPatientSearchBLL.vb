Namespace Cylaza.Mediware.CAS.Domain
    Public Class NSPatientSearchBLL
        ' The text shown for the holder's discount balance, 0.00 included: Nothing without a limit.
        Public Function GetAvailableDIscountBalance(crLimitPtNo As String) As String
            Dim table = New NSPatientSearchDAL().DiscountLimit(crLimitPtNo)
            If table.Rows.Count = 0 Then Return Nothing
            Dim balance = CDec(table.Rows(0)("balance"))
            Return "Discount balance: " & FormatNumber(balance, 2) & " (valid till " & CDate(table.Rows(0)("dld_validto")).ToString("dd/MM/yyyy") & ")"
        End Function
    End Class
End Namespace
