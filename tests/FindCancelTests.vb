' Finding, loading and cancelling bills; clearing the form.
Public Class FindCancelTests
    ''' <summary>
    ''' Collects the values of every posted field whose key starts with "rptBills$" and ends with
    ''' "$rptDoctorCode", one per row of the search result repeater. The tests compare these values
    ''' with bill serial numbers, so an empty list means no rows were shown.
    ''' </summary>
    Private Shared Function Listed(site As BillingSite) As List(Of String)
        Return site.Fields.Where(Function(f) f.Key.StartsWith("rptBills$") AndAlso f.Key.EndsWith("$rptDoctorCode")).Select(Function(f) f.Value).ToList()
    End Function

    <Fact>
    Public Sub Clerk_finds_loads_and_cancels_a_bill()
        Dim site = BillingSite.SignIn()
        ' SaveBill returns the new bill's serial number (rpc_slno), which every later query here
        ' matches as text through @p0.
        Dim slno = site.SaveBill("P0001")
        site.ShowBills(BillingSite.Today)
        Assert.Contains(slno, Listed(site))
        Assert.Contains("JOHN VARGHESE", site.Html)

        ' Loading the bill refills the grid, doctor and totals from the saved data: the single
        ' SUTURING row at 400.00 is what SaveBill("P0001") stores, and the script hides the search
        ' panel once a bill is picked.
        site.LoadBill(slno)
        Assert.Equal({"SUTURING"}, site.Column("hidPrclist"))
        Assert.Equal("DR. ANIL KUMAR", site.Fields("txtDoctor"))
        Assert.Equal("400.00", site.Text("lblNet"))
        Assert.Contains("$('#divBillSearh').css('display','none');", site.Html)

        site.Post("UpdatePanel1", "btnDelete")
        Assert.Equal({"Info: Bill Cancelled"}, site.Messages())
        ' The cancel flag is checked in the database and not only on the page, because the message
        ' alone does not show that the row changed.
        Assert.Equal("C", Value("SELECT rpc_cancel FROM bill_master WHERE rpc_slno::text = @p0", slno))

        ' A reloaded cancelled bill must show the cancelled label and lock both Save and Delete.
        ' The patterns need the disabled attribute before the id inside the same tag, because
        ' [^>]* cannot cross the end of a tag.
        site.LoadBill(slno)
        Assert.Contains("$('#lblCancelled').show();", site.Html)
        Assert.Matches("disabled=""disabled""[^>]*id=""btSave""", site.Html)
        Assert.Matches("disabled=""disabled""[^>]*id=""btnDelete""", site.Html)

        ' Cancelling must not carry over to the next bill: a fresh save gets a different serial
        ' number and an empty cancel flag.
        Dim fresh = site.SaveBill("P0001")
        Assert.NotEqual(slno, fresh)
        Assert.Equal("", Value("SELECT rpc_cancel FROM bill_master WHERE rpc_slno::text = @p0", fresh))
    End Sub

    <Fact>
    Public Sub Search_lists_the_day_s_bills_narrowed_by_patient_and_bill_number()
        Dim site = BillingSite.SignIn()
        Dim first = site.SaveBill("P0001")
        Dim second = site.SaveBill("P0002")
        ' An empty date is refused before any search runs.
        site.ShowBills("")
        Assert.Equal({"Warning: Enter bill date"}, site.Messages())
        site.ShowBills(BillingSite.Today)
        Assert.Contains(first, Listed(site))
        Assert.Contains(second, Listed(site))
        site.ShowBills(BillingSite.Today, "P0002")
        Assert.Contains(second, Listed(site))
        Assert.DoesNotContain(first, Listed(site))
        ' The third argument narrows the search by bill number, read from the first bill's rp_no,
        ' and must leave exactly that one row.
        site.ShowBills(BillingSite.Today, "", Value("SELECT rp_no FROM bill_master WHERE rpc_slno::text = @p0", first))
        Assert.Equal({first}, Listed(site))
        ' A date 400 days back is expected to hold no bills, so the search gives the no-data
        ' warning and an empty list.
        site.ShowBills(Date.Today.AddDays(-400).ToString("dd/MM/yyyy"))
        Assert.Equal({"Warning: No data found"}, site.Messages())
        Assert.Empty(Listed(site))
    End Sub

    <Fact>
    Public Sub Cancel_refuses_each_locked_bill_with_its_message()
        Dim site = BillingSite.SignIn()
        Dim slno = site.SaveBill("P0002")
        ' Each tuple holds the expected warning, a statement that puts one lock on the bill, and a
        ' statement that lifts it. Statements that do not touch the bill still take its serial
        ' number as @p0, in a condition that holds for any non-empty value, so all of them go
        ' through the same Execute call.
        Dim refusals As New List(Of Tuple(Of String, String, String)) From {
            Tuple.Create("Deletion not possible!.", "UPDATE bill_master SET rpc_ent = 'X' WHERE rpc_slno::text = @p0", "UPDATE bill_master SET rpc_ent = 'B' WHERE rpc_slno::text = @p0"),
            Tuple.Create("Cannot delete!.", "UPDATE counter SET bl_code = 'OPB' WHERE cn_code = 'CN01' AND @p0 <> ''", "UPDATE counter SET bl_code = 'CAS' WHERE cn_code = 'CN01' AND @p0 <> ''"),
            Tuple.Create("Already Billed!.", "UPDATE visit SET vsc_billed = 'Y' WHERE pt_no = 'P0002' AND @p0 <> ''", "UPDATE visit SET vsc_billed = 'N' WHERE pt_no = 'P0002' AND @p0 <> ''"),
            Tuple.Create("Deletion not possible!. Dayclose done.", "INSERT INTO day_close SELECT 'CN01', current_date WHERE @p0 <> ''", "DELETE FROM day_close WHERE @p0 <> ''"),
            Tuple.Create("Cannot delete!.Consolidate bill already made.", "UPDATE bill_detail SET billed = 'Y' WHERE rpc_slno::text = @p0", "UPDATE bill_detail SET billed = 'N' WHERE rpc_slno::text = @p0"),
            Tuple.Create("Cannot delete,Refund already  given.", "UPDATE bill_detail SET rpn_refund = 10 WHERE rpc_slno::text = @p0", "UPDATE bill_detail SET rpn_refund = 0 WHERE rpc_slno::text = @p0"),
            Tuple.Create("Cannot Delete Bill ,Already Posted into FA", "UPDATE hospital_settings SET hsc_faposting = 'Y', hsd_fapostdate = current_date WHERE @p0 <> ''", "UPDATE hospital_settings SET hsc_faposting = 'N', hsd_fapostdate = NULL WHERE @p0 <> ''"),
            Tuple.Create("Bill already cancelled!.", "UPDATE bill_master SET rpc_cancel = 'C' WHERE rpc_slno::text = @p0", "UPDATE bill_master SET rpc_cancel = '' WHERE rpc_slno::text = @p0")}
        For Each refusal In refusals
            Execute(refusal.Item2, slno)
            ' The Finally lifts the lock even when an assertion fails, so each later case meets
            ' only its own lock.
            Try
                site.LoadBill(slno)
                site.Post("UpdatePanel1", "btnDelete")
                Assert.Equal({"Warning: " & refusal.Item1}, site.Messages())
            Finally
                Execute(refusal.Item3, slno)
            End Try
            ' After each refusal the bill must still be uncancelled; for the last case this holds
            ' only because its undo statement resets rpc_cancel to empty.
            Assert.Equal("", Value("SELECT rpc_cancel FROM bill_master WHERE rpc_slno::text = @p0", slno))
        Next
    End Sub

    <Fact>
    Public Sub Clear_empties_grid_totals_and_doctor_and_starts_a_new_bill()
        Dim site = BillingSite.SignIn()
        Dim loaded = site.SaveBill("P0001")
        site.LoadBill(loaded)
        ' btCancel clears the form: the grid, totals, doctor and insurer label must all be empty,
        ' and the script must offer the next free bill number.
        site.Post("UpdatePanel1", "btCancel")
        Assert.Empty(site.Column("hidPrclist"))
        Assert.Equal("0.00", site.Text("lblNet"))
        Assert.Equal("", site.Fields("txtDoctor"))
        Assert.Equal("", site.Text("lblinsurname"))
        Dim number = NextBillNo()
        Assert.Contains("SetBillNo('" & number & "')", site.Html)

        site.LoadPatient("P0001")
        site.AddRow("NEBULIZATION", "PR03", "DR. ANIL KUMAR", "D01", 2, 120)
        Dim saved = site.Save()
        Assert.NotEqual(loaded, saved)
        ' The new bill takes the number offered after clearing, so the clear did not reuse the
        ' loaded bill's number.
        Assert.Equal(number, Value("SELECT rp_no FROM bill_master WHERE rpc_slno::text = @p0", saved))
        ' The loaded bill keeps its saved rows (only PR02), so saving the new bill did not
        ' overwrite it.
        Assert.Equal("PR02", Value("SELECT string_agg(pd_code, ',') FROM bill_detail WHERE rpc_slno::text = @p0", loaded))
        site.Post("UpdatePanel1", "btnDelete")
        ' The delete posted after the save must leave the earlier loaded bill uncancelled, since
        ' the form no longer refers to it.
        Assert.Equal("", Value("SELECT rpc_cancel FROM bill_master WHERE rpc_slno::text = @p0", loaded))
    End Sub
End Class
