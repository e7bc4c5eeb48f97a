' Opening the page: sign-in, the bill number shown, the page's own files.
Public Class PageTests
    <Fact>
    Public Sub Signed_in_clerk_sees_the_next_bill_number_of_the_counter_and_an_empty_grid()
        ' The number is read before sign-in, so the page is checked against the counter's stored
        ' next number and not against what it displays.
        Dim expected = NextBillNo()
        Dim site = BillingSite.SignIn()
        Assert.Equal(BillingSite.Page, site.LastPath)
        Assert.Equal(expected, site.Text("lblBillNo"))
        Assert.Equal("Casualty Procedures", site.Text("lblBillingSerial"))
        Assert.Equal(Date.Today.ToString("dd/MM/yyyy"), site.Text("lblBillDate"))
        ' The footer procedure box sits inside the grid's naming container, so only the end of its
        ' key is fixed.
        Assert.Contains(site.Fields.Keys, Function(k) k.EndsWith("$TxtProcedurelist"))
        Assert.Empty(site.Column("hidPrclist"))
        Assert.DoesNotContain("Server Error", site.Html)
    End Sub

    <Fact>
    Public Sub Request_without_sign_in_lands_on_the_sign_in_page()
        Dim site As New BillingSite
        site.Request(BillingSite.Page)
        ' Without a signed-in session the request ends on the sign-in page.
        Assert.Equal("/Login.aspx", site.LastPath)
    End Sub

    <Fact>
    Public Sub The_page_s_scripts_and_icons_load()
        Using client As New WebClient
            For Each path In {"/Scripts/casualty.js", "/javascript/jquery/jquery.min.js", "/javascript/jquery-ui/jquery-ui.min.js", "/Img/OK.png", "/Img/Clear.png", "/Img/Edit.png", "/Img/Umbrella.png"}
                ' DownloadData throws on an HTTP error, so a missing file fails the test as well
                ' as an empty one.
                Assert.NotEmpty(client.DownloadData(BillingSite.SiteUrl & path))
            Next
        End Using
    End Sub
End Class
