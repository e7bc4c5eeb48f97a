<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Drives the billing page over HTTP as the browser does: the form's fields come from the last response,
' and UpdatePanel postbacks are partial (delta) posts like the page's own ScriptManager makes.
Public Class BillingSite
    Public Shared ReadOnly SiteUrl As String = If(Environment.GetEnvironmentVariable("SITE_URL"), "http://127.0.0.1:8089")
    Public Const Page As String = "/Casualty/CAProcedureBilling.aspx"
    Private ReadOnly cookies As New CookieContainer
    Public Fields As New Dictionary(Of String, String)
    Private ReadOnly panelNames As New Dictionary(Of String, List(Of String))
    Public Html As String
    Public LastPath As String

    Public Function Request(path As String, Optional form As Dictionary(Of String, String) = Nothing, Optional delta As Boolean = False) As String
        Dim req = CType(WebRequest.Create(SiteUrl & path), HttpWebRequest)
        req.CookieContainer = cookies
        If form IsNot Nothing Then
            req.Method = "POST"
            req.ContentType = "application/x-www-form-urlencoded"
            If delta Then req.Headers("X-MicrosoftAjax") = "Delta=true"
            Dim body = Encoding.UTF8.GetBytes(String.Join("&", form.Select(Function(f) Uri.EscapeDataString(f.Key) & "=" & Uri.EscapeDataString(f.Value))))
            Using stream = req.GetRequestStream()
                stream.Write(body, 0, body.Length)
            End Using
        End If
        Using resp = CType(req.GetResponse(), HttpWebResponse), reader As New StreamReader(resp.GetResponseStream())
            LastPath = resp.ResponseUri.AbsolutePath
            Html = reader.ReadToEnd()
        End Using
        Return Html
    End Function

    ' Signs in through the stand-in, which opens the billing page.
    Public Shared Function SignIn(Optional counter As String = "CN01") As BillingSite
        Dim site As New BillingSite
        site.Request("/Login.aspx", New Dictionary(Of String, String) From {{"HoCode", "MH01"}, {"CACounterCode", counter}, {"UserCode", "U01"}})
        site.Fields = ReadFields(site.Html)
        Return site
    End Function

    ' A partial postback of the panel, caused by control (a button's name, or an __EVENTTARGET when eventTarget is set).
    ' values are what the clerk typed: they stay in the fields as in the browser.
    Public Sub Post(panel As String, control As String, Optional values As Dictionary(Of String, String) = Nothing, Optional eventTarget As Boolean = False)
        If values IsNot Nothing Then
            For Each v In values
                Fields(v.Key) = v.Value
            Next
        End If
        Dim form As New Dictionary(Of String, String)(Fields)
        form("__EVENTTARGET") = If(eventTarget, control, "")
        form("ScriptManager1") = panel & "|" & control
        form("__ASYNCPOST") = "true"
        If control.Contains("$img") OrElse control.Contains("$ImageButton") Then
            form(control & ".x") = "4"
            form(control & ".y") = "4"
        ElseIf Not eventTarget Then
            form(control) = "x"
        End If
        MergeDelta(Request(Page, form, True))
    End Sub

    Public Sub LoadPatient(ptNo As String)
        Post("UpdatePanel1", "btSearch", New Dictionary(Of String, String) From {{"txtPatientID", ptNo}}, True)
    End Sub

    ' Presses Save; answers what the page kept in hidPrintBill (the saved bill's serial).
    Public Function Save() As String
        Post("UpdatePanel1", "btSave", Nothing, True)
        Return Fields("hidPrintBill")
    End Function

    ' A new bill for the patient with one procedure row.
    Public Function SaveBill(ptNo As String) As String
        Post("UpdatePanel1", "btCancel")
        LoadPatient(ptNo)
        AddRow("SUTURING", "PR02", "DR. BEENA MATHEW", "D02", 1, 400)
        Return Save()
    End Function

    ' Lists the counter's bills of the day (dd/MM/yyyy) in the search panel.
    Public Sub ShowBills(day As String, Optional ptNo As String = "", Optional billNo As String = "")
        Post("Updatepanel2", "btnShow", New Dictionary(Of String, String) From {{"txtDate", day}, {"txtId", ptNo}, {"txtBillno", billNo}})
    End Sub

    ' Loads a bill as a click on its row does.
    Public Sub LoadBill(slno As String)
        Post("Updatepanel2", "btnLoad", New Dictionary(Of String, String) From {{"hidBillSlno", slno}, {"hidBillDate", Today}})
    End Sub

    Public Shared ReadOnly Property Today As String
        Get
            Return Date.Today.ToString("dd/MM/yyyy")
        End Get
    End Property

    ' Fills the grid's footer as the pickers and the amount script do, then presses OK.
    Public Sub AddRow(procedure As String, procedureCode As String, doctor As String, doctorCode As String, units As Decimal, rate As Decimal,
                      Optional discPercent As Decimal = 0, Optional authority As String = "", Optional authorityCode As String = "",
                      Optional coPercent As Decimal = 0, Optional insured As Boolean = False)
        Dim disc = units * rate * discPercent / 100
        Dim values = FooterValues(procedure, procedureCode, doctor, doctorCode, units, rate, discPercent, authority, authorityCode, coPercent, insured)
        values(Footer("txtDiscAmount")) = disc.ToString("0.00")
        values(Footer("txtNetAmount")) = (units * rate - disc).ToString("0.00")
        values(Footer("txtCopaymentAmount")) = ((units * rate - disc) * coPercent / 100).ToString("0.00")
        Post("UpdatePanel1", Footer("imgAdd"), values)
    End Sub

    Public Function FooterValues(procedure As String, procedureCode As String, doctor As String, doctorCode As String, units As Decimal, rate As Decimal,
                                 discPercent As Decimal, authority As String, authorityCode As String, coPercent As Decimal, insured As Boolean) As Dictionary(Of String, String)
        Dim values As New Dictionary(Of String, String) From {
            {Footer("TxtProcedurelist"), procedure}, {Footer("hidFootprocedureCode"), procedureCode},
            {Footer("txtDoctorlist"), doctor}, {Footer("hidFootDoctorCode"), doctorCode},
            {Footer("txtUnits"), units.ToString("0.00")}, {Footer("txtRate"), rate.ToString("0.00")},
            {Footer("txtDiscPercentage"), discPercent.ToString("0.00")}, {Footer("txtCoPaymentPerc"), coPercent.ToString("0.00")},
            {Footer("txtDiscAuthority"), authority}, {Footer("hidDiscAuthorityCode"), authorityCode}}
        If insured Then values(Footer("chkInsured")) = "on"
        Return values
    End Function

    ' The name of a control in the grid's footer row.
    Public Function Footer(name As String) As String
        Return Fields.Keys.First(Function(k) k.StartsWith("RptProcedReq$") AndAlso k.EndsWith("$txtUnits")).Replace("$txtUnits", "$" & name)
    End Function

    ' The name of a control in the grid row whose ItemSlno is itemSlno.
    Public Function RowControl(itemSlno As String, name As String) As String
        Return Fields.Keys.First(Function(k) k.EndsWith("$hidItemSlno") AndAlso Fields(k) = itemSlno).Replace("$hidItemSlno", "$" & name)
    End Function

    ' The values of one hidden field in every grid row, in order.
    Public Function Column(name As String) As List(Of String)
        Return Fields.Where(Function(f) f.Key.StartsWith("RptProcedReq$") AndAlso f.Key.EndsWith("$" & name)).OrderBy(Function(f) f.Key).Select(Function(f) f.Value).ToList()
    End Function

    ' The text inside the element with that id.
    Public Function Text(id As String) As String
        Dim m = Regex.Match(Html, "id=""" & id & """[^>]*>([^<]*)<")
        Return If(m.Success, WebUtility.HtmlDecode(m.Groups(1).Value).Trim(), Nothing)
    End Function

    ' The value of the input with that id, disabled ones included.
    Public Function InputValue(id As String) As String
        Dim m = Regex.Match(Html, "<input[^>]*id=""" & id & """[^>]*value=""([^""]*)""")
        Return If(m.Success, WebUtility.HtmlDecode(m.Groups(1).Value), Nothing)
    End Function

    ' What the page told the clerk (ShowError calls), as "Kind: text".
    Public Function Messages() As List(Of String)
        Return Regex.Matches(Html, "ShowError\('(\w+)',\s*'([^']*)'\)").Cast(Of Match)().Select(Function(m) m.Groups(1).Value & ": " & m.Groups(2).Value).ToList()
    End Function

    Public Shared Function ReadFields(html As String) As Dictionary(Of String, String)
        Dim fields As New Dictionary(Of String, String)
        For Each input As Match In Regex.Matches(html, "<input\b[^>]*>")
            Dim attrs As New Dictionary(Of String, String)
            For Each a As Match In Regex.Matches(input.Value, "(\w+)=""([^""]*)""")
                attrs(a.Groups(1).Value.ToLower()) = WebUtility.HtmlDecode(a.Groups(2).Value)
            Next
            Dim type = If(attrs.ContainsKey("type"), attrs("type"), "text")
            If Not attrs.ContainsKey("name") OrElse attrs.ContainsKey("disabled") OrElse {"submit", "image", "button"}.Contains(type) Then Continue For
            If type = "checkbox" AndAlso Not attrs.ContainsKey("checked") Then Continue For
            fields(attrs("name")) = If(attrs.ContainsKey("value"), attrs("value"), If(type = "checkbox", "on", ""))
        Next
        If html.Contains("id=""SelType""") Then fields("SelType") = "O"
        Return fields
    End Function

    ' Takes the hidden fields and the refreshed panels of a delta response; a panel's fields replace
    ' the panel's earlier fields and all of the same naming containers (grid rows come and go).
    Private Sub MergeDelta(delta As String)
        Dim i = 0
        While i < delta.Length
            Dim length = CInt(NextPart(delta, i))
            Dim kind = NextPart(delta, i)
            Dim id = NextPart(delta, i)
            Dim content = delta.Substring(i, length)
            i += length + 1
            If kind = "hiddenField" Then Fields(id) = content
            If kind = "updatePanel" Then
                Dim panelFields = ReadFields(content)
                Dim containers = panelFields.Keys.Where(Function(k) k.Contains("$")).Select(Function(k) k.Split("$"c)(0)).Distinct().ToList()
                For Each k In Fields.Keys.Where(Function(f) f.Contains("$") AndAlso containers.Contains(f.Split("$"c)(0)) OrElse
                                                    panelNames.ContainsKey(id) AndAlso panelNames(id).Contains(f)).ToList()
                    Fields.Remove(k)
                Next
                panelNames(id) = panelFields.Keys.ToList()
                For Each f In panelFields
                    Fields(f.Key) = f.Value
                Next
            End If
        End While
        ' What the page's startup scripts write into fields, as $('#id').val('value').
        For Each m As Match In Regex.Matches(delta, "\$\('#(\w+)'\)\.val\('([^']*)'\)")
            If Fields.ContainsKey(m.Groups(1).Value) Then Fields(m.Groups(1).Value) = m.Groups(2).Value
        Next
    End Sub

    Private Shared Function NextPart(delta As String, ByRef i As Integer) As String
        Dim bar = delta.IndexOf("|"c, i)
        Dim part = delta.Substring(i, bar - i)
        i = bar + 1
        Return part
    End Function
End Class

' The billing database, for setting up and checking what the page stored.
Public Module Db
    Public Function Value(sql As String, ParamArray values() As Object) As Object
        Return DataAccess.GetValue(sql, values)
    End Function

    Public Sub Execute(sql As String, ParamArray values() As Object)
        Using conn = DataAccess.Open()
            DataAccess.Command(conn, sql, values).ExecuteNonQuery()
        End Using
    End Sub

    Public Function NextBillNo() As String
        Return Value("SELECT bln_lastno + 1 FROM billing_code WHERE bl_code = 'CAS'").ToString()
    End Function
End Module
