' Saving a bill and saving changes to a loaded bill.
Public Class SaveTests
    <Fact>
    Public Sub Saves_bills_for_an_insured_and_an_uninsured_patient()
        Dim site = BillingSite.SignIn()
        ' The number shown at sign-in is the one the save must use.
        Dim number = site.Text("lblBillNo")
        site.LoadPatient("P0001")
        site.AddRow("SUTURING", "PR02", "DR. BEENA MATHEW", "D02", 2, 350, 10, "CHIEF ACCOUNTANT", "DA2", 20, True)
        site.AddRow("DRESSING SMALL", "PR01", "DR. ANIL KUMAR", "D01", 1, 150)
        Dim slno = site.Save()
        Assert.Contains("Info: Data saved successfully", site.Messages())
        Assert.Contains("Bill #: " & number & ". Do you want to print?", site.Html)
        Dim master = DataAccess.GetTable("SELECT * FROM bill_master WHERE rpc_slno::text = @p0", slno).Rows(0)
        Assert.Equal(number, master("rp_no"))
        ' The master row records the patient, doctor, counter CN01, bill type CAS and scheme SC01,
        ' since the first row is insured.
        Assert.Equal({"P0001", "D01", "CN01", "MH01", "U01", "B", "O", "CAS", "SC01"}, {master("pt_no"), master("do_code"), master("cn_code"), master("mh_code"), master("us_code"), master("rpc_ent"), master("rpc_cacr"), master("bl_code"), master("sc_code")})
        ' The stored amounts match the totals traced on the page: 850 gross, 70 discount, 780 net,
        ' 126 co-payment, 276 patient payable and 504 credit.
        Assert.Equal({850D, 70D, 780D, 126D, 276D, 504D}, {master("rpn_groamt"), master("rpn_disamt"), master("rpn_netamt"), master("rpn_totcopayment"), master("rpn_ptpayable"), master("rpn_credit")})
        ' The bill is linked to the patient's visit of today.
        Assert.Equal(Value("SELECT vsc_slno::text FROM visit WHERE pt_no = 'P0001' AND vsd_date = current_date"), master("vsc_slno"))
        Assert.Equal(New Cylaza.Mediware.CAS.Domain.SettingsBLL().GetFinancialYear(Date.Today), master("rpc_finyear"))
        Assert.Equal(Date.Today, CDate(master("rpd_date")).Date)
        Dim rows = DataAccess.GetTable("SELECT pd_code, do_code, da_code, rpn_qty, rpn_netamt, rpn_copayment, rpc_scheme FROM bill_detail WHERE rpc_slno::text = @p0 ORDER BY rpc_cnt", slno).Rows
        Assert.Equal({"PR02", "D02", "DA2", 2D, 630D, 126D, "Y"}, rows(0).ItemArray)
        ' A row without a discount stores DBNull as its authority and N as its scheme flag; only
        ' the insured row carries the 126 co-payment.
        Assert.Equal({"PR01", "D01", DBNull.Value, 1D, 150D, 0D, "N"}, rows(1).ItemArray)

        Dim second = site.SaveBill("P0002")
        ' Consecutive saves take consecutive numbers. An uninsured patient's bill has an empty
        ' insurance serial and its rows are flagged N.
        Assert.Equal(CInt(number) + 1, CInt(Value("SELECT rp_no FROM bill_master WHERE rpc_slno::text = @p0", second)))
        Assert.Equal("", Value("SELECT ins_slno FROM bill_master WHERE rpc_slno::text = @p0", second))
        Assert.Equal("N", Value("SELECT rpc_scheme FROM bill_detail WHERE rpc_slno::text = @p0", second))
    End Sub

    <Fact>
    Public Sub Save_refuses_each_incomplete_bill_with_its_message()
        ' TP01 has an empty name, which is what makes the name check fail once the patient is
        ' loaded.
        Execute("INSERT INTO patient VALUES ('TP01', 'S1', '', 'GEN', 'D01', NULL) ON CONFLICT DO NOTHING")
        Dim lastNo = NextBillNo()
        Dim site = BillingSite.SignIn()
        ' Each attempt posts btSave with the given field overrides and expects exactly one
        ' warning.
        Dim attempt = Sub(message As String, fields As Dictionary(Of String, String))
                          site.Post("UpdatePanel1", "btSave", fields, True)
                          Assert.Equal({"Warning: " & message}, site.Messages())
                      End Sub
        attempt("Patient # should not be blank", New Dictionary(Of String, String) From {{"txtPatientID", ""}})
        attempt("No such patient.", New Dictionary(Of String, String) From {{"txtPatientID", "NOSUCH"}})
        ' Typing P0001 without loading the patient leaves the salutation unset, and the save is
        ' refused for that.
        attempt("Salutation is not valid", New Dictionary(Of String, String) From {{"txtPatientID", "P0001"}})
        site.LoadPatient("TP01")
        attempt("Patient name is not valid", Nothing)
        site.LoadPatient("P0001")
        attempt("Please select atleast one Doctor", New Dictionary(Of String, String) From {{"txtDoctor", ""}})
        attempt("Please select valid Doctor", New Dictionary(Of String, String) From {{"txtDoctor", "DR. NOBODY"}})
        ' With a valid doctor but no grid rows, the bill is incomplete.
        attempt("Incomplete entry", New Dictionary(Of String, String) From {{"txtDoctor", "DR. ANIL KUMAR"}})
        ' No refused save may use up a bill number.
        Assert.Equal(lastNo, NextBillNo())
    End Sub

    <Fact>
    Public Sub Bill_number_moves_by_one_per_saved_bill_and_not_on_display()
        Dim number = NextBillNo()
        Dim site = BillingSite.SignIn()
        ' A second sign-in sees the same number, so showing a number does not reserve it.
        Assert.Equal(number, BillingSite.SignIn().Text("lblBillNo"))
        Assert.Equal(number, NextBillNo())
        site.SaveBill("P0001")
        Assert.Equal(CStr(CInt(number) + 1), NextBillNo())
        site.Post("UpdatePanel1", "btCancel")
        ' After clearing, the page script offers the number that follows the saved bill.
        Assert.Contains("SetBillNo('" & (CInt(number) + 1) & "')", site.Html)
    End Sub

    <Fact>
    Public Sub Discount_limit_check_answers_used_up_expired_or_what_fits()
        Execute("INSERT INTO disc_limit VALUES ('TD01', 100, 100, current_date + 5), ('TD02', 100, 0, current_date - 1), ('TD03', 100, 60, current_date) " &
                "ON CONFLICT (pt_no) DO UPDATE SET dln_limit = excluded.dln_limit, dln_used = excluded.dln_used, dld_validto = excluded.dld_validto")
        Dim dal As New NSPatientSearchDAL
        ' TD01 has used its whole limit and gets "-1", and TD02 expired yesterday and gets "-2".
        ' TD03 has 40 left of 100, so a request of 30 comes back as asked, while 50 is cut to
        ' 40.00.
        Assert.Equal("-1", dal.PatientWiseDiscCheck("TD01", 0, 10))
        Assert.Equal("-2", dal.PatientWiseDiscCheck("TD02", 0, 10))
        Assert.Equal("30", dal.PatientWiseDiscCheck("TD03", 0, 30))
        Assert.Equal("40.00", dal.PatientWiseDiscCheck("TD03", 0, 50))
        ' With 20 as the second argument, the 50 asked for comes back unchanged, though the 40
        ' left would not cover it alone.
        Assert.Equal("50", dal.PatientWiseDiscCheck("TD03", 20, 50))
    End Sub

    <Fact>
    Public Sub Discount_past_the_limit_is_refused_and_a_saved_one_is_taken_from_the_balance()
        Execute("INSERT INTO patient VALUES ('TP02', 'S2', 'LIMIT HOLDER', 'GEN', 'D01', 'TP02') ON CONFLICT DO NOTHING")
        ' Used is reset to 0, so a rerun starts from the full balance of 100.
        Execute("INSERT INTO disc_limit VALUES ('TP02', 100, 0, current_date + 30) ON CONFLICT (pt_no) DO UPDATE SET dln_used = 0")
        Dim site = BillingSite.SignIn()
        site.LoadPatient("TP02")
        Assert.Contains("Discount balance: 100.00", site.Html)
        ' 2 × 150 = 300 at 50 percent is a 150 discount, which is above the 100 limit, so the save
        ' is refused.
        site.AddRow("DRESSING SMALL", "PR01", "DR. ANIL KUMAR", "D01", 2, 150, 50, "CHIEF ACCOUNTANT", "DA2")
        site.Save()
        Assert.Equal({"Warning: Given discount is not within the limit, Maximum Discount Limit is:100.00"}, site.Messages())

        site.Post("UpdatePanel1", site.RowControl("1", "imgDelete"))
        ' 10 percent of 300 is 30, which fits. After the save, used becomes 30 and the balance
        ' text shows 70.00.
        site.AddRow("DRESSING SMALL", "PR01", "DR. ANIL KUMAR", "D01", 2, 150, 10, "CHIEF ACCOUNTANT", "DA2")
        site.Save()
        Assert.Contains("Info: Data saved successfully", site.Messages())
        Assert.Equal(30D, CDec(Value("SELECT dln_used FROM disc_limit WHERE pt_no = 'TP02'")))
        Assert.Contains("$('#CreditLimtMsg').html('Discount balance: 70.00", site.Html)

        site.Post("UpdatePanel1", "btCancel")
        ' P0004 is expected to hold a limit whose end date has passed. The doctor is set by hand
        ' before the row is added.
        site.LoadPatient("P0004")
        site.Fields("txtDoctor") = "DR. ANIL KUMAR"
        site.Fields("HidDocCode") = "D01"
        site.AddRow("DRESSING SMALL", "PR01", "DR. ANIL KUMAR", "D01", 1, 150, 10, "CHIEF ACCOUNTANT", "DA2")
        site.Save()
        Assert.Equal({"Warning: Discount Limit Date is less than Current Date"}, site.Messages())

        Dim lastNo = NextBillNo()
        site.Post("UpdatePanel1", "btCancel")
        site.LoadPatient("P0003")
        ' P0003 has no balance left, so the discounted save is refused and no bill number is used.
        Assert.Contains("$('#CreditLimtMsg').html('Discount balance: 0.00", site.Html)
        site.AddRow("SUTURING", "PR02", "DR. ANIL KUMAR", "D01", 1, 400, 10, "CHIEF ACCOUNTANT", "DA2")
        site.Save()
        Assert.Equal({"Warning: Discount Limit has Already Reached for the Patient"}, site.Messages())
        Assert.Equal(lastNo, NextBillNo())
        site.Post("UpdatePanel1", site.RowControl("1", "imgDelete"))
        ' The same row without a discount is accepted.
        site.AddRow("SUTURING", "PR02", "DR. ANIL KUMAR", "D01", 1, 400)
        site.Save()
        Assert.Contains("Info: Data saved successfully", site.Messages())
    End Sub

    <Fact>
    Public Sub Saving_a_loaded_bill_keeps_its_number_and_replaces_its_rows()
        Dim site = BillingSite.SignIn()
        site.LoadPatient("P0001")
        site.AddRow("DRESSING SMALL", "PR01", "DR. ANIL KUMAR", "D01", 1, 150)
        site.AddRow("SUTURING", "PR02", "DR. BEENA MATHEW", "D02", 1, 350)
        Dim slno = site.Save()
        Dim number = Value("SELECT rp_no FROM bill_master WHERE rpc_slno::text = @p0", slno)
        site.Post("UpdatePanel1", "btCancel")
        site.LoadPatient("P0001")
        ' Loading the saved bill fills hidRPNO with its number, which the save reuses.
        site.LoadBill(slno)
        Assert.Equal({"DRESSING SMALL", "SUTURING"}, site.Column("hidPrclist"))
        Assert.Equal(number, site.Fields("hidRPNO"))
        site.Post("UpdatePanel1", site.RowControl("0", "imgDelete"))
        ' The first row is deleted and 2 × 120 is added, which leaves 350 + 240 = 590 net.
        site.AddRow("NEBULIZATION", "PR03", "DR. ANIL KUMAR", "D01", 2, 120)
        ' The save returns the same serial number, the count finds only one master row with that
        ' number, and the rows are replaced rather than added to.
        Assert.Equal(slno, site.Save())
        Assert.Equal(1L, Value("SELECT count(*) FROM bill_master WHERE rp_no = @p0", number))
        Assert.Equal(590D, CDec(Value("SELECT rpn_netamt FROM bill_master WHERE rpc_slno::text = @p0", slno)))
        Assert.Equal({"PR02", "PR03"}, DataAccess.GetTable("SELECT pd_code FROM bill_detail WHERE rpc_slno::text = @p0 ORDER BY rpc_cnt", slno).Rows.Cast(Of DataRow)().Select(Function(r) r(0)))
        ' hidRPNO is cleared after the save, so a following save would start a new bill.
        Assert.Equal("", site.Fields("hidRPNO"))
    End Sub
End Class
