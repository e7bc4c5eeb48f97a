' Loading a patient and building the procedure grid.
Public Class PatientGridTests
    <Fact>
    Public Sub Loads_an_insured_and_an_uninsured_patient()
        Dim site = BillingSite.SignIn()
        ' P0001 is insured: loading fills the name, the type, the default doctor and its code, the
        ' scheme code and the insurer's name.
        site.LoadPatient("P0001")
        Assert.Equal("Mr.", site.InputValue("txtSalutation"))
        Assert.Equal("JOHN VARGHESE", site.InputValue("txtPatientName"))
        Assert.Equal("General", site.InputValue("txtPatientType"))
        Assert.Equal("DR. ANIL KUMAR", site.Fields("txtDoctor"))
        Assert.Equal("D01", site.Fields("HidDocCode"))
        Assert.Equal("SC01", site.Fields("hidScheme"))
        Assert.Equal("Star Health Insurance", site.Text("lblinsurname"))
        Assert.Contains("JOHN VARGHESE", site.Html)

        site.Fields("txtDoctor") = ""
        ' P0002 has no scheme, so hidScheme stays empty. Its number is copied into HidCrLmtPntNo,
        ' the discount balance text appears in CreditLimtMsg, and the script calls
        ' disable_coper().
        site.LoadPatient("P0002")
        Assert.Equal("MARY THOMAS", site.InputValue("txtPatientName"))
        Assert.Equal("", site.Fields("hidScheme"))
        Assert.Equal("P0002", site.Fields("HidCrLmtPntNo"))
        Assert.StartsWith("Discount balance:", site.Text("CreditLimtMsg"))
        Assert.Contains("disable_coper();", site.Html)
    End Sub

    <Fact>
    Public Sub Unknown_patient_number_is_refused()
        Dim site = BillingSite.SignIn()
        site.LoadPatient("NOSUCH")
        ' Contains is used instead of Equal, so other messages may appear beside this warning.
        Assert.Contains("Warning: Patient id not valid", site.Messages())
    End Sub

    <Fact>
    Public Sub Clerk_adds_edits_and_deletes_rows_and_sees_the_totals()
        Dim site = BillingSite.SignIn()
        site.LoadPatient("P0002")
        ' Traced totals: 2 units at 150 with 10 percent off give 300 gross and 30 discount, and 1
        ' unit at 400 adds 400 gross. That makes 700 gross, 30 discount and 670 net.
        site.AddRow("DRESSING SMALL", "PR01", "DR. ANIL KUMAR", "D01", 2, 150, 10, "MEDICAL SUPERINTENDENT", "DA1")
        site.AddRow("SUTURING", "PR02", "DR. BEENA MATHEW", "D02", 1, 400)
        Assert.Equal({"DRESSING SMALL", "SUTURING"}, site.Column("hidPrclist"))
        Assert.Equal({"D01", "D02"}, site.Column("hidDctrCode"))
        Assert.Equal("700.00", site.Text("lblGross"))
        Assert.Equal("30.00", site.Text("lblDiscount"))
        Assert.Equal("670.00", site.Text("lblNet"))

        ' Edit: the row goes back into the footer, with its discount authority; OK changes it in place.
        site.Post("UpdatePanel1", site.RowControl("1", "ImageButton1"))
        Assert.Equal("DRESSING SMALL", site.Fields(site.Footer("TxtProcedurelist")))
        Assert.Equal("DA1", site.Fields(site.Footer("hidDiscAuthorityCode")))
        ' Editing to 3 units with a 45.00 discount makes the first row 450 gross and 405 net. With
        ' the 400 row the totals become 850 gross and 805 net.
        site.Post("UpdatePanel1", site.Footer("imgAdd"), New Dictionary(Of String, String) From {
            {site.Footer("txtUnits"), "3"}, {site.Footer("txtDiscAmount"), "45.00"}, {site.Footer("txtNetAmount"), "405.00"}})
        Assert.Equal({"DRESSING SMALL", "SUTURING"}, site.Column("hidPrclist"))
        ' The edited unit keeps the value as posted ("3"), while the untouched row shows the
        ' formatted "1.00".
        Assert.Equal({"3", "1.00"}, site.Column("hidUnt"))
        Assert.Equal({"DA1", ""}, site.Column("hidDcAuthCode"))
        Assert.Equal("850.00", site.Text("lblGross"))
        Assert.Equal("805.00", site.Text("lblNet"))

        ' Removing SUTURING leaves only the edited row, so the net drops to its 405.00.
        site.Post("UpdatePanel1", site.RowControl("2", "imgDelete"))
        Assert.Equal({"DRESSING SMALL"}, site.Column("hidPrclist"))
        Assert.Equal("405.00", site.Text("lblNet"))

        site.Fields(site.Footer("TxtProcedurelist")) = "typed"
        ' ImageButton4 resets the footer: the typed procedure is cleared and the rate goes back to
        ' 0.00.
        site.Post("UpdatePanel1", site.Footer("ImageButton4"))
        Assert.Equal("", site.Fields(site.Footer("TxtProcedurelist")))
        Assert.Equal("0.00", site.Fields(site.Footer("txtRate")))
    End Sub

    <Fact>
    Public Sub AddRow_refuses_each_incomplete_row_with_its_message()
        Dim site = BillingSite.SignIn()
        site.LoadPatient("P0002")
        site.AddRow("DRESSING SMALL", "PR01", "DR. ANIL KUMAR", "D01", 1, 150)
        ' Each key is the expected warning and each value the posted footer fields for one bad
        ' row. The last row repeats the procedure already in the grid.
        Dim refusals As New Dictionary(Of String, Dictionary(Of String, String)) From {
            {"Procedure name cannot be blank", site.FooterValues("", "", "DR. ANIL KUMAR", "D01", 1, 120, 0, "", "", 0, False)},
            {"Please select valid procedure", site.FooterValues("NO SUCH PROCEDURE", "", "DR. ANIL KUMAR", "D01", 1, 120, 0, "", "", 0, False)},
            {"Doctor name cannot be blank", site.FooterValues("NEBULIZATION", "PR03", "", "", 1, 120, 0, "", "", 0, False)},
            {"Please select valid Doctor", site.FooterValues("NEBULIZATION", "PR03", "DR. NOBODY", "", 1, 120, 0, "", "", 0, False)},
            {"Unit cannot be 0.00", site.FooterValues("NEBULIZATION", "PR03", "DR. ANIL KUMAR", "D01", 0, 120, 0, "", "", 0, False)},
            {"Rate cannot be 0.00", site.FooterValues("NEBULIZATION", "PR03", "DR. ANIL KUMAR", "D01", 1, 0, 0, "", "", 0, False)},
            {"Please select discount authority", site.FooterValues("NEBULIZATION", "PR03", "DR. ANIL KUMAR", "D01", 1, 120, 10, "", "", 0, False)},
            {"Invalid discount authority", site.FooterValues("NEBULIZATION", "PR03", "DR. ANIL KUMAR", "D01", 1, 120, 10, "NOBODY", "", 0, False)},
            {"Procedure Already added", site.FooterValues("DRESSING SMALL", "PR01", "DR. ANIL KUMAR", "D01", 1, 150, 0, "", "", 0, False)}}
        For Each refusal In refusals
            ' The discount amount is posted with the percentage: 0.00 when no percentage is given,
            ' otherwise 12.00, which is 10 percent of a 120 rate on one unit.
            refusal.Value(site.Footer("txtDiscAmount")) = If(refusal.Value(site.Footer("txtDiscPercentage")) = "0.00", "0.00", "12.00")
            site.Post("UpdatePanel1", site.Footer("imgAdd"), refusal.Value)
            Assert.Equal({"Warning: " & refusal.Key}, site.Messages())
            ' A refused row must leave the grid as it was, holding only the first procedure.
            Assert.Equal({"DRESSING SMALL"}, site.Column("hidPrclist"))
        Next
    End Sub

    <Fact>
    Public Sub Totals_split_insured_rows_into_credit_and_co_payment()
        Dim site = BillingSite.SignIn()
        site.LoadPatient("P0001")
        ' Traced totals: SUTURING is 2 × 350 = 700, less 10 percent (70), which nets 630, and 20
        ' percent of that is a 126 co-payment. DRESSING SMALL adds 150 uninsured. Gross is 850,
        ' discount 70 and net 780; the patient pays 150 + 126 = 276, and 630 − 126 = 504 goes to
        ' credit.
        site.AddRow("SUTURING", "PR02", "DR. BEENA MATHEW", "D02", 2, 350, 10, "CHIEF ACCOUNTANT", "DA2", 20, True)
        site.AddRow("DRESSING SMALL", "PR01", "DR. ANIL KUMAR", "D01", 1, 150)
        Assert.Equal("850.00", site.Text("lblGross"))
        Assert.Equal("70.00", site.Text("lblDiscount"))
        Assert.Equal("780.00", site.Text("lblNet"))
        Assert.Equal("150.00", site.Text("lblNonInsured"))
        Assert.Equal("126.00", site.Text("lblCoPayment"))
        Assert.Equal("276.00", site.Text("lblPatientPay"))
        Assert.Equal("504.00", site.Text("lblCreditAmount"))
    End Sub

    <Fact>
    Public Sub Scheme_counts_only_on_days_it_is_in_force()
        Dim bll As New CAProcedureBillingBLL
        ' Today falls inside SC01's period for P0001, while 31 days back and 336 days ahead fall
        ' outside it; P0002 has no scheme on today's date.
        Assert.Equal("SC01", bll.PatientScheme("P0001", Date.Today).Rows(0)("sc_code"))
        Assert.Empty(bll.PatientScheme("P0001", Date.Today.AddDays(-31)).Rows)
        Assert.Empty(bll.PatientScheme("P0001", Date.Today.AddDays(336)).Rows)
        Assert.Empty(bll.PatientScheme("P0002", Date.Today).Rows)
    End Sub

    <Fact>
    Public Sub Discount_balance_text_says_what_is_left()
        ' The upsert lets the test rerun. TB01 has a 250 limit with 40 used, so 210.00 is left;
        ' TB02 has used all of its 100, leaving 0.00; both end in 10 days.
        Execute("INSERT INTO disc_limit VALUES ('TB01', 250, 40, current_date + 10), ('TB02', 100, 100, current_date + 10) ON CONFLICT (pt_no) DO UPDATE SET dln_limit = excluded.dln_limit, dln_used = excluded.dln_used")
        Dim bll As New NSPatientSearchBLL
        Assert.Equal("Discount balance: 210.00 (valid till " & Date.Today.AddDays(10).ToString("dd/MM/yyyy") & ")", bll.GetAvailableDIscountBalance("TB01"))
        Assert.Equal("Discount balance: 0.00 (valid till " & Date.Today.AddDays(10).ToString("dd/MM/yyyy") & ")", bll.GetAvailableDIscountBalance("TB02"))
        ' A patient without a disc_limit row gets Nothing instead of a text.
        Assert.Null(bll.GetAvailableDIscountBalance("P0001"))
    End Sub
End Class
