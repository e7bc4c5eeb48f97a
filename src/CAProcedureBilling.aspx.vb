Imports System.Data
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports Cylaza.Mediware.CAS
Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core

''' <summary>
''' Operator page for an outpatient procedure bill of type "O". A patient is looked up, procedure
''' lines are entered one at a time through the footer of RptProcedReq, and totals are recomputed
''' into labels and hidden inputs. The bill is then inserted or updated through
''' CAProcedureBillingBLL. An earlier bill can be found through rptBills, loaded back into the grid
''' and cancelled. The grid keeps its rows only in per-item hidden inputs, so commands rebuild a
''' DataTable from them and rebind. hidRPNO and hidRPSLNO decide whether a save inserts or updates.
''' </summary>
Public Class Casualty_CAProcedureBilling
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    Protected WithEvents ScriptManager1 As Global.System.Web.UI.ScriptManager
    Protected WithEvents divLoadMessage As Global.System.Web.UI.UpdateProgress
    Protected WithEvents SelType As Global.System.Web.UI.HtmlControls.HtmlSelect
    Protected WithEvents hdipno As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hdptype As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hdptno As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents txtPatientID As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents hdbmcslno As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hdfrom As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hdvisitslno As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hdnopcslno As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hdnopno As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hdnconsoleedit As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hdnupdated As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hdnarcancel As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hdnMode As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hiddiscamt As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hiddeduct As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidcopayamt As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidadvance As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidpatientpayment As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidcredit As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidgross As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidnoninsured As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents HidCrLmtPntNo As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents lblBillingSerial As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents lblBillNo As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents lblBillDate As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents DivPat As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents txtSalutation As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents hidSalutation As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents txtPatientName As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtType As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents hidNationality As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents txtPatientType As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents hidPatientType As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidScheme As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidInsslno As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents txtClient As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents hidClient As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents txtDoctor As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents HidDocCode As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents PatientDataDiv As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents lblPatientPayable As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents lblNetAmt As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents lblCreditAmt As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents lblCancelled As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents lblinsurname As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents hidCreditAmount As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents CreditLimtMsg As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents lblGross As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents lblDiscount As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents lblNet As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents lblNonInsured As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents lblCoPayment As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents lblDuduct As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents lblAdvance As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents lblPatientPay As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents lblCreditAmount As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents RptProcedReq As Global.System.Web.UI.WebControls.Repeater
    Protected WithEvents BillingGridDiv As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents hdnChanged As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hdnNetAmount As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidPrintBill As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents btNew As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btEdit As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btCancel As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnDelete As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btSave As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnPrint As Global.System.Web.UI.WebControls.Button
    Protected WithEvents CloseButton As Global.System.Web.UI.WebControls.Button
    Protected WithEvents hdnisadv As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents divadvance As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents btSearch As Global.System.Web.UI.HtmlControls.HtmlInputButton
    Protected WithEvents UpdatePanel1 As Global.System.Web.UI.UpdatePanel
    Protected WithEvents txtId As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtDate As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtBillno As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents btnShow As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnLoad As Global.System.Web.UI.WebControls.Button
    Protected WithEvents hidBillSlno As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidBillDate As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidRPNO As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidRPSLNO As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents rptBills As Global.System.Web.UI.WebControls.Repeater
    Protected WithEvents Updatepanel2 As Global.System.Web.UI.UpdatePanel
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm

    Dim oucode As String
    Dim mhCode As String
    Dim counterCode As String
    Dim userCode As String
    Dim billDate As Date
    Dim isUpdated As Boolean = "False"
    Dim updtdcount As Integer = 0
    ''' <summary>
    ''' Number of decimal places passed to FormatNumber when grid values are zero-filled and
    ''' formatted. Page_Load sets it only on postbacks, so on the first request it stays 0. The
    ''' methods that read it all run from postback handlers.
    ''' </summary>
    Dim decimalCount As Decimal
    Dim _genfun As New GenFunction
    ''' <summary>
    ''' Set only on the first request, from GetFinancialYear. A page field does not survive to a
    ''' later postback, so SaveBilling takes its year from GetFinYear.
    ''' </summary>
    Dim FinYr As String

    Public Event ItemCommand As RepeaterCommandEventHandler

    ''' <summary>
    ''' Runs on every request after GenFunction.CheckSession. The first request prepares a blank
    ''' bill: an empty grid so the footer entry row exists, today's date as the bill date, a bill
    ''' number, and the credit-limit message hidden. Postbacks only reload the hospital decimal
    ''' setting into decimalCount, which the repeater commands and GetAmount need before they format
    ''' numbers.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim GenFun As New GenFunction
        Dim objsettingsbll As New Domain.SettingsBLL
        GenFun.CheckSession()

        If Not IsPostBack Then
            Dim Settings As New HospitalSettingsDto
            Settings = objsettingsbll.GetHospitalSettings
            FinYr = objsettingsbll.GetFinancialYear(DateTime.Now)
            ' Must come before any command handler runs. The footer entry row, which every command
            ' reads as the last control of RptProcedReq, is created by binding.
            Me.FillRepeater()
            ' Stored as dd/MM/yyyy text. Loadpatient and SaveBilling parse this label back with
            ' the same format string, so the two must stay in step.
            lblBillDate.InnerText = DateTime.Now.ToString("dd/MM/yyyy")
            ' On the first request txtPatientID is still empty, so GenerateBillNo resolves the
            ' patient value from an empty id. btSearch_ServerClick calls it again once a patient
            ' is loaded.
            Me.GenerateBillNo()
            ' With CentralHospital set, the SelType dropdown is disabled in the browser through
            ' jQuery. The server-side control is not changed.
            If Settings.CentralHospital = True Then
                _genfun.RunScript(Me, "$('#SelType').attr('disabled', 'true');", True)
            End If

            ' The credit-limit message starts hidden and empty on both server and client.
            ' Loadpatient fills it only for patients without a scheme.
            CreditLimtMsg.Visible = False
            _genfun.RunScript(Me, "$('#CreditLimtMsg').html('');", False)
        Else
            Dim SettingsPageLoad As New HospitalSettingsDto
            Dim settingsBll_pl As New Domain.SettingsBLL
            SettingsPageLoad = settingsBll_pl.GetHospitalSettings
            ' HospitalDecimal goes through Convert.ToDecimal. Later Convert.ToInt32(decimalCount)
            ' calls turn it into the digit count FormatNumber expects; for example, a setting of 3
            ' formats zero as 0.000.
            decimalCount = Convert.ToDecimal(SettingsPageLoad.HospitalDecimal)
        End If
    End Sub

    ''' <summary>
    ''' Computes and shows the next bill number. The counter in Session("CACounterCode") selects the
    ''' first GetCollPrint row, whose BL_CODE and BLC_DESC give the billing code and the serial
    ''' label. The patient id is resolved through GetRPCPatient, and both values go with type "O" to
    ''' GetProcedurBillno. With no GetCollPrint row, the code and label are empty strings. Any
    ''' exception is only logged, which leaves the previous number on screen.
    ''' </summary>
    Private Sub GenerateBillNo()
        Dim collBillPrint As System.String = ""
        Dim procbl As New Domain.CAProceduresBLL
        Dim dtCollPrint As New System.Data.DataTable
        Dim BLCode As System.String = ""
        Dim blc_Desc As System.String = ""
        Dim preFix As System.String = ""
        Dim genNo As Integer = 0
        Dim REGN As System.String = ""
        Dim blInfo As New CAProcedureBillingBLL
        Try
            REGN = procbl.GetRPCPatient(txtPatientID.Value)
            dtCollPrint = procbl.GetCollPrint(Session("CACounterCode"))
            If dtCollPrint.Rows.Count > 0 Then
                BLCode = dtCollPrint.Rows(0)("BL_CODE").ToString()
                blc_Desc = dtCollPrint.Rows(0)("BLC_DESC").ToString()
            End If
            ' Type "O" is the same value SaveBilling writes to RPCCACR and RPC_CACR for every bill
            ' saved from this page.
            lblBillNo.InnerText = blInfo.GetProcedurBillno(BLCode, "O", REGN)
            _genfun.RunScript(Me, "SetBillNo('" & lblBillNo.InnerText & "');", True)
            lblBillingSerial.InnerText = blc_Desc
        Catch ex As Exception
            _genfun.AddToLogFile("Method : " & Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & _
                                                   " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Binds RptProcedReq to a table with columns but no rows. This clears every item and leaves
    ''' only the header and footer. It is the reset used on first load and by btnCancel_ServerClick.
    ''' Its column set differs from the tables built in RptProcedReq_ItemCommand and
    ''' Load_PatientsBills, but no row is ever bound from it.
    ''' </summary>
    Private Sub FillRepeater(Optional ByVal ReqNo As String = "")
        Try
            Dim prc_bll As New Domain.IPProcRequestBLL
            Dim prctbl As DataTable

            prctbl = New DataTable
            prctbl.Columns.Add("Slno")
            prctbl.Columns.Add("Category")
            prctbl.Columns.Add("Procedure")
            prctbl.Columns.Add("Doctor")
            prctbl.Columns.Add("Units")
            prctbl.Columns.Add("Rate")
            prctbl.Columns.Add("Disc%")
            prctbl.Columns.Add("DiscAmt")
            prctbl.Columns.Add("NetAmt")
            prctbl.Columns.Add("Ded%")
            prctbl.Columns.Add("Deduct")
            prctbl.Columns.Add("Co%")
            prctbl.Columns.Add("CoPayAmt")
            prctbl.Columns.Add("DiscAuth")
            prctbl.Columns.Add("Insured")
            prctbl.Columns.Add("PK")
            prctbl.Columns.Add("ProMastSlNo")
            prctbl.Columns.Add("PrevDiscAmount")
            RptProcedReq.DataSource = prctbl
            RptProcedReq.DataBind()
        Catch ex As Exception
            _genfun.AddToLogFile("Method : " & Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & _
                                                   " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Fills the patient header for ptno and decides how the bill is covered. Patientinfo supplies
    ''' salutation, name, patient type, the credit-limit patient number and a default doctor, and an
    ''' HTML summary goes into DivPat. PatientScheme, queried with the bill date, then either sets
    ''' hidScheme, hidInsslno and the insurer label, or handles a patient without a scheme. In that
    ''' case it disables co-payment on the client and, if there is a credit-limit number, shows the
    ''' available discount balance. SaveBilling reads that message later to decide on the
    ''' discount-limit check.
    ''' </summary>
    Private Sub Loadpatient(ByVal ptno As String)
        Dim procbl As New Domain.CAProcedureBillingBLL
        Dim ptinfo As New Core.BillingDto
        Dim dtPatientInfo As New DataTable
        Dim dtSchemeInfo As New DataTable
        Dim str As String = ""
        Dim dt As Date
        Dim genfun As New GenFunction
        Dim DiscountLimitInfo As String
        Dim PatientData As String = ""
        Try
            ' Cleared first so that a patient without a scheme does not inherit the previous
            ' patient's scheme, insurance number or message.
            hidScheme.Value = ""
            hidInsslno.Value = ""
            lblinsurname.InnerText = ""
            CreditLimtMsg.InnerHtml = ""
            ' The scheme lookup below is dated by the bill date on screen, not by the server
            ' clock. The date is therefore parsed back from lblBillDate with the format Page_Load
            ' wrote.
            genfun.ConvertToDate(lblBillDate.InnerText, dt, "dd/MM/yyyy")

            Dim DocCode As String = "00"
            ' Only the first Patientinfo row is used.
            dtPatientInfo = procbl.Patientinfo(ptno)
            If dtPatientInfo.Rows.Count > 0 Then
                txtSalutation.Value = dtPatientInfo.Rows(0)("SAC_ALIAS").ToString()
                hidSalutation.Value = dtPatientInfo.Rows(0)("sa_code").ToString()
                txtPatientName.Value = dtPatientInfo.Rows(0)("ptc_ptname").ToString()
                txtPatientType.Value = dtPatientInfo.Rows(0)("PTC_DESC").ToString()
                hidPatientType.Value = dtPatientInfo.Rows(0)("pt_code").ToString()
                ' A DBNull cannot be converted to the string Value, so a null column becomes an
                ' empty string. Later code treats an empty value as no credit-limit patient.
                If Not IsDBNull(dtPatientInfo.Rows(0)("PTC_CRLIMITPTNO")) Then
                    Me.HidCrLmtPntNo.Value = dtPatientInfo.Rows(0)("PTC_CRLIMITPTNO")
                Else
                    Me.HidCrLmtPntNo.Value = ""
                End If

                _genfun.RunScript(Me, "$('#txtDoctor').focus();", True)
                ' A doctor already on screen, whether typed or set by Load_PatientsBills, is kept.
                ' Only an empty box takes the patient's default doctor. btnCancel_ServerClick
                ' empties txtDoctor so that the next search fills it again.
                If txtDoctor.Value = "" Then
                    txtDoctor.Value = dtPatientInfo.Rows(0)("doc_name").ToString()
                    HidDocCode.Value = dtPatientInfo.Rows(0)("do_code").ToString()
                End If

                ' The summary always shows the bill type as OP-Credit and repeats salutation, name
                ' and patient type from the same row.
                PatientData &= "<div width='100%' style='border: 1px solid rgb(255, 219, 219);'>"
                PatientData &= "<table width='100%' class='CommonTable  TableData' style='background-color: rgb(219, 219, 219);margin-top: 0px;'>"
                PatientData &= "<tbody><tr>"
                PatientData &= "<td bgcolor='#F5F5F5' class='style1'>Name</td><td colspan='3'><strong> " & dtPatientInfo.Rows(0)("SAC_ALIAS").ToString() & " " & dtPatientInfo.Rows(0)("ptc_ptname").ToString() & "</strong></td>"
                PatientData &= "</tr>"

                PatientData &= "<tr>"
                PatientData &= "<td bgcolor='#F5F5F5'>Bill Type</td><td bgcolor='#F5F5F5'><strong>OP-Credit</strong></td><td bgcolor='#F5F5F5'>Patient Type</td><td bgcolor='#F5F5F5'><strong>" & dtPatientInfo.Rows(0)("PTC_DESC").ToString() & "</strong></td>"
                PatientData &= "</tr></tbody>"

                PatientData &= "</table></div>"
                DivPat.InnerHtml = PatientData.ToString()
            Else
                ' With no patient row, the fields above keep their old values and only a warning
                ' is shown. The scheme lookup below still runs for ptno.
                _genfun.RunScript(Me, "ShowError('Warning', 'Patient id not valid');", True)
            End If
            ' Runs whether or not the patient was found. It copies the server value, which may be
            ' empty, into the client's hidden field.
            _genfun.RunScript(Me, "$('#HidCrLmtPntNo').val('" & Me.HidCrLmtPntNo.Value & "');", False)

            dtSchemeInfo = procbl.PatientScheme(ptno, dt)
            If dtSchemeInfo.Rows.Count > 0 Then
                hidScheme.Value = dtSchemeInfo.Rows(0)("SC_CODE").ToString()
                hidInsslno.Value = dtSchemeInfo.Rows(0)("INS_SLNO").ToString()
                lblinsurname.InnerText = dtSchemeInfo.Rows(0)("SCC_DESC").ToString()

                CreditLimtMsg.Visible = False
                _genfun.RunScript(Me, "$('#CreditLimtMsg').html('');", False)
            Else
                ' Without a scheme the bill has no insurer share. hidInsslno is emptied, and
                ' disable_coper switches off the co-payment inputs in the browser.
                hidInsslno.Value = ""
                _genfun.RunScript(Me, "disable_coper();", True)
                If (Me.HidCrLmtPntNo.Value <> "") Then
                    Dim NSPatientBLL As New NSPatientSearchBLL
                    Dim NewPatientAddedStatus As String = ""
                    CreditLimtMsg.Visible = False
                    CreditLimtMsg.InnerHtml = ""
                    _genfun.RunScript(Me, "$('#CreditLimtMsg').html('');", False)
                    ' The balance text is fetched by the credit-limit patient number and, when
                    ' shown, is put into the message as it is returned.
                    DiscountLimitInfo = NSPatientBLL.GetAvailableDIscountBalance(Me.HidCrLmtPntNo.Value)
                    ' In VB a string compared with Nothing is compared as the empty string. The
                    ' balance is therefore shown only when the result is text other than "",
                    ' Nothing or "0". In every other case the message is emptied and hidden.
                    If (DiscountLimitInfo <> Nothing) AndAlso (DiscountLimitInfo <> "0") Then
                        CreditLimtMsg.Visible = True
                        CreditLimtMsg.InnerHtml = ""
                        CreditLimtMsg.InnerHtml = DiscountLimitInfo
                        _genfun.RunScript(Me, "$('#CreditLimtMsg').html('" & DiscountLimitInfo & "');", False)
                    Else
                        CreditLimtMsg.InnerHtml = ""
                        CreditLimtMsg.Visible = False
                        _genfun.RunScript(Me, "$('#CreditLimtMsg').html('');", False)
                    End If
                End If
            End If
        Catch ex As Exception
            _genfun.AddToLogFile("Method : " & Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & _
                                                   " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' The bill number depends on the patient through GetRPCPatient, so it is regenerated after
    ''' each patient search.
    ''' </summary>
    Protected Sub btSearch_ServerClick(sender As Object, e As EventArgs) Handles btSearch.ServerClick
        Loadpatient(txtPatientID.Value)
        Me.GenerateBillNo()
    End Sub

    ''' <summary>
    ''' Handles the four commands raised from RptProcedReq. AddRow validates the footer entry and
    ''' either appends a line or overwrites the line being edited. EditRow copies a line into the
    ''' footer, DeleteRow drops or marks a line, and ClearTxt empties the footer. AddRow and
    ''' DeleteRow rebuild a DataTable from each item's hidden inputs and rebind. GetAmount runs at
    ''' the end, except on validation paths that return early, where the totals stay as they were.
    ''' </summary>
    Protected Sub RptProcedReq_ItemCommand(ByVal source As Object, ByVal e As System.Web.UI.WebControls.RepeaterCommandEventArgs) Handles RptProcedReq.ItemCommand
        Try
            Dim newprosrow As DataRow
            Dim prctbl As New DataTable
            Dim CheckProcedure As Boolean = False
            Dim Updated As String
            Dim Saved As String
            Dim Removed As String
            Dim remarks As String
            Dim Edited As Integer = 0
            Dim totalRecordsLessOne As Integer
            Dim genFun As New GenFunction
            Dim slno As Integer = 0
            Dim Insured As String
            Dim dcr_bll As New Domain.CADoctorBLL
            Dim dct_table As New DataTable
            Dim docsql As String = ""
            Dim doctor As String = ""
            Dim procedureName As String = ""
            Dim catCode As String
            Dim procedureBll As New Domain.CAProceduresBLL
            Dim RptDataTable As New DataTable
            Dim PrevDiscAmount As String
            Dim CommandName As String = e.CommandName
            Dim i As Integer = 0
            Dim j As Integer = 0
            Dim ProMastSlNo As Integer
            Dim totaldiscountclear As Boolean
            Dim itemslno As String
            Dim formRow As HtmlTableRow
            Dim Counter As Integer

            ' Kept in step with the columns built in Load_PatientsBills, since both tables feed
            ' the same item template of RptProcedReq.
            prctbl.Columns.Add("Slno")
            prctbl.Columns.Add("Procedure")
            prctbl.Columns.Add("ProcedureCode")
            prctbl.Columns.Add("Doctor")
            prctbl.Columns.Add("DoctorCode")
            prctbl.Columns.Add("Units")
            prctbl.Columns.Add("Rate")
            prctbl.Columns.Add("Disc%")
            prctbl.Columns.Add("DiscAmt")
            prctbl.Columns.Add("NetAmt")
            prctbl.Columns.Add("Co%")
            prctbl.Columns.Add("CoPayAmt")
            prctbl.Columns.Add("DiscAuth")
            prctbl.Columns.Add("DiscAuthCode")
            prctbl.Columns.Add("Insured")
            prctbl.Columns.Add("ProMastSlNo")
            prctbl.Columns.Add("Removed")
            prctbl.Columns.Add("Saved")
            prctbl.Columns.Add("Edited")
            prctbl.Columns.Add("ItemSlno")
            prctbl.Columns.Add("BMC_CNT")
            prctbl.Columns.Add("PrevDiscAmount")

            ' DrawPicker is re-run on every command, whatever the outcome.
            genFun.RunScript(Me, "DrawPicker();", False)

            If (CommandName = "AddRow") Then
                'Control to Add
                Dim FooterContainer As Control = RptProcedReq.Controls(RptProcedReq.Controls.Count - 1).Controls(0)
                ' Validation runs in order: procedure text, procedure lookup, doctor text, doctor
                ' lookup, units, rate, then discount authority. Each failure shows a warning and
                ' leaves before the grid is rebuilt. Because the repeater is not rebound, the
                ' footer keeps what was typed.
                If (CType(FooterContainer.FindControl("TxtProcedurelist"), HtmlInputText).Value = "") Then
                    genFun.RunScript(Me, "ShowError('Warning','Procedure name cannot be blank');", False)
                    CType(FooterContainer.FindControl("TxtProcedurelist"), HtmlInputText).Focus()
                    Return
                End If
                procedureName = CType(FooterContainer.FindControl("TxtProcedurelist"), HtmlInputText).Value
                ' The procedure must exist for the hospital in Session("HoCode") under the scheme
                ' in hidScheme. An empty result clears the footer box on the client, focuses it
                ' and fires its keyup handler again.
                RptDataTable = procedureBll.CA_GetProcedure(HttpContext.Current.Session("HoCode").ToString, Me.hidScheme.Value, procedureName)
                If RptDataTable.Rows.Count <= 0 Then
                    genFun.RunScript(Me, "ShowError('Warning', 'Please select valid procedure');", True)
                    genFun.RunScript(Me, "$('#RptProcedReq_TxtProcedurelist').val('');", True)
                    genFun.RunScript(Me, "$('#RptProcedReq_TxtProcedurelist').focus();", True)
                    genFun.RunScript(Me, "$('#RptProcedReq_TxtProcedurelist').keyup();", True)
                    Exit Sub
                End If

                If (CType(FooterContainer.FindControl("txtDoctorlist"), HtmlInputText).Value = "") Then
                    genFun.RunScript(Me, "ShowError('Warning','Doctor name cannot be blank');", False)
                    CType(FooterContainer.FindControl("txtDoctorlist"), HtmlInputText).Focus()
                    Return
                End If
                doctor = CType(FooterContainer.FindControl("txtDoctorlist"), HtmlInputText).Value


                ' Builds a filter fragment for GetDoctors. With a DoCode request value, the name
                ' must match a doctor with the same SP_CODE as that doctor. Otherwise an optional
                ' dpcode value narrows the match by department. Both forms require doc_status 'Y',
                ' and every inserted value has its apostrophes doubled. The name is upper-cased
                ' and matched as a substring, so "abc" matches any active doctor whose name
                ' contains ABC.
                If Request("DoCode") <> "" Then
                    docsql = " DOC_NAME like '%" + doctor.ToUpper().Replace("'", "''") + "%'" + " AND A.SP_CODE=(select SP_CODE from DOCTOR where DOCTOR.DO_CODE='" + Request("DoCode").Trim().Replace("'", "''") + "')"
                    docsql = docsql + " AND A.doc_status='Y'"
                Else
                    docsql = " DOC_NAME like '%" + doctor.ToUpper().Replace("'", "''") + "%' "
                    Dim deptcode = Request("dpcode")
                    If Not String.IsNullOrEmpty(Request("dpcode")) Then
                        docsql = docsql + " AND d.dp_code='" & deptcode.Replace("'", "''") & "' "
                    End If
                    docsql = docsql + " AND A.doc_status='Y'"
                End If
                ' GetDoctors only confirms that some active doctor matches the text. The doctor
                ' code stored on the line comes from the footer's hidFootDoctorCode.
                dct_table = dcr_bll.GetDoctors(docsql)
                If dct_table.Rows.Count <= 0 Then
                    genFun.RunScript(Me, "ShowError('Warning', 'Please select valid Doctor');", True)
                    genFun.RunScript(Me, "$('#RptProcedReq_txtDoctorlist').val('');", True)
                    genFun.RunScript(Me, "$('#RptProcedReq_txtDoctorlist').focus();", True)
                    genFun.RunScript(Me, "$('#RptProcedReq_txtDoctorlist').keyup();", True)
                    Exit Sub
                End If

                ' Only the exact text "0.00" is refused. Other spellings of zero, such as "0" or
                ' "0.000", pass this check; the rate check below works the same way.
                If (CType(FooterContainer.FindControl("txtUnits"), HtmlInputText).Value = "0.00") Then
                    genFun.RunScript(Me, "ShowError('Warning','Unit cannot be 0.00');", False)
                    genFun.RunScript(Me, "$('#RptProcedReq_txtUnits').focus();", True)
                    Return
                End If
                If (CType(FooterContainer.FindControl("txtRate"), HtmlInputText).Value = "0.00") Then
                    genFun.RunScript(Me, "ShowError('Warning','Rate cannot be 0.00');", False)
                    genFun.RunScript(Me, "$('#RptProcedReq_txtRate').focus();", True)
                    Return
                End If

                If (Convert.ToDouble(CType(FooterContainer.FindControl("txtDiscPercentage"), HtmlInputText).Value) <> 0) And (Convert.ToDouble(CType(FooterContainer.FindControl("txtDiscAmount"), HtmlInputText).Value) <> 0) Then
                    If (CType(FooterContainer.FindControl("txtDiscAuthority"), HtmlInputText).Value = "") Then
                        genFun.RunScript(Me, "ShowError('Warning','Please select discount authority');", False)
                        CType(FooterContainer.FindControl("txtDiscAuthority"), HtmlInputText).Focus()
                        Exit Sub
                    Else
                        Dim DiscAuthority As String = CType(FooterContainer.FindControl("txtDiscAuthority"), HtmlInputText).Value
                        RptDataTable = procedureBll.GetDiscAuthorityList(DiscAuthority)
                        If RptDataTable.Rows.Count <= 0 Then
                            genFun.RunScript(Me, "ShowError('Warning','Invalid discount authority');", False)
                            genFun.RunScript(Me, "$('#RptProcedReq_txtUnits').focus();", True)
                            Exit Sub
                        End If
                    End If
                End If

                ' The footer reference is dropped here and fetched again below as
                ' FooterContainernew once the items have been read.
                FooterContainer = Nothing

                With RptProcedReq
                    prctbl.Clear()
                    ' Rebuilds one row per repeater item from its hidden inputs. Slno is
                    ' renumbered 1..n, while ItemSlno, Saved, Removed and Edited are carried over
                    ' unchanged. slno ends holding the last item's ItemSlno, which seeds the
                    ' ItemSlno of a new line.
                    For i = 0 To RptProcedReq.Items.Count - 1

                        newprosrow = prctbl.NewRow
                        totalRecordsLessOne = totalRecordsLessOne + 1
                        newprosrow("Slno") = totalRecordsLessOne

                        newprosrow("Procedure") = CType(.Items(i).FindControl("hidPrclist"), HtmlInputHidden).Value
                        newprosrow("ProcedureCode") = CType(.Items(i).FindControl("hidProcdreCode"), HtmlInputHidden).Value

                        newprosrow("Doctor") = CType(.Items(i).FindControl("hidDctor"), HtmlInputHidden).Value
                        newprosrow("DoctorCode") = CType(.Items(i).FindControl("hidDctrCode"), HtmlInputHidden).Value

                        newprosrow("Units") = CType(.Items(i).FindControl("hidUnt"), HtmlInputHidden).Value
                        newprosrow("Rate") = CType(.Items(i).FindControl("hidrte"), HtmlInputHidden).Value
                        newprosrow("Disc%") = CType(.Items(i).FindControl("hiddiscprc"), HtmlInputHidden).Value
                        newprosrow("DiscAmt") = CType(.Items(i).FindControl("hiddiscamt"), HtmlInputHidden).Value
                        newprosrow("NetAmt") = CType(.Items(i).FindControl("hidNtAmt"), HtmlInputHidden).Value
                        newprosrow("Co%") = CType(.Items(i).FindControl("hidCo"), HtmlInputHidden).Value
                        ' Only CoPayAmt is reformatted to decimalCount places as it is copied.
                        newprosrow("CoPayAmt") = FormatNumber(CType(.Items(i).FindControl("hidCoPAmt"), HtmlInputHidden).Value, Convert.ToInt32(decimalCount)) 'copayamt
                        newprosrow("DiscAuth") = CType(.Items(i).FindControl("hidDcAuth"), HtmlInputHidden).Value
                        newprosrow("DiscAuthCode") = CType(.Items(i).FindControl("hidDcAuthCode"), HtmlInputHidden).Value

                        newprosrow("Insured") = CType(.Items(i).FindControl("hidInsur"), HtmlInputHidden).Value
                        newprosrow("Saved") = CType(.Items(i).FindControl("hidSavd"), HtmlInputHidden).Value
                        newprosrow("Removed") = CType(.Items(i).FindControl("hidRemovd"), HtmlInputHidden).Value
                        newprosrow("Edited") = CType(.Items(i).FindControl("hidEditd"), HtmlInputHidden).Value
                        newprosrow("ItemSlno") = CType(.Items(i).FindControl("hidItemSlno"), HtmlInputHidden).Value
                        newprosrow("ProMastSlNo") = CType(.Items(i).FindControl("hidProMastSlNo"), HtmlInputHidden).Value
                        newprosrow("BMC_CNT") = CType(.Items(i).FindControl("hidBMCCNT"), HtmlInputHidden).Value
                        newprosrow("PrevDiscAmount") = CType(RptProcedReq.Items(i).FindControl("hidPrevDiscAmount"), HtmlInputHidden).Value

                        slno = newprosrow("ItemSlno")

                        prctbl.Rows.Add(newprosrow)
                    Next

                End With
                Dim FooternewItemSlno As String
                Dim FooterContainernew As Control = RptProcedReq.Controls(RptProcedReq.Controls.Count - 1).Controls(0)

                ' When hdnconsoleedit is "E", a procedure code that is not already in the grid
                ' cannot be added. CheckProcedure stops the rebind below, and the "Already Billed"
                ' warning is shown instead. The row is still built in prctbl but never reaches the
                ' repeater.
                If hdnconsoleedit.Value = "E" And prctbl.Select("ProcedureCode='" + DirectCast(FooterContainernew.FindControl("hidFootprocedureCode"), HtmlInputHidden).Value + "'").Count() = 0 Then
                    CheckProcedure = True
                Else
                    CheckProcedure = False
                End If

                ' Three cases, keyed by the footer's hidden fields. If hidFootItemSlno names an
                ' existing line (set by EditRow), that line is overwritten and marked Edited.
                ' Otherwise, a new procedure code gets a fresh line: ItemSlno is one past the last
                ' item's (items 0,1,2 give 3), and BMC_CNT is the zero-padded count (a fourth line
                ' gives "004"). A code already present without a matching ItemSlno is refused as a
                ' duplicate.
                If (prctbl.Select("ItemSlno='" + DirectCast(FooterContainernew.FindControl("hidFootItemSlno"), HtmlInputHidden).Value + "'").Count() <> 0) Then
                    remarks = ""
                    newprosrow = prctbl.Select("ItemSlno='" + DirectCast(FooterContainernew.FindControl("hidFootItemSlno"), HtmlInputHidden).Value + "'").FirstOrDefault()
                    newprosrow("Edited") = 1
                ElseIf (prctbl.Select("ProcedureCode='" + DirectCast(FooterContainernew.FindControl("hidFootprocedureCode"), HtmlInputHidden).Value + "'").Count() = 0) Then
                    newprosrow = prctbl.NewRow
                    totalRecordsLessOne = totalRecordsLessOne + 1
                    newprosrow("SlNo") = totalRecordsLessOne
                    newprosrow("Saved") = 0
                    newprosrow("Removed") = 0
                    newprosrow("Edited") = 0
                    newprosrow("ItemSlno") = slno + 1
                    newprosrow("BMC_CNT") = (totalRecordsLessOne).ToString().PadLeft(3, "0"c)

                Else
                    genFun.RunScript(Me, "ShowError('Warning','Procedure Already added');", False)
                    CType(FooterContainernew.FindControl("TxtProcedurelist"), HtmlInputText).Focus()
                    Return
                End If

                ' The same assignments serve both cases. On an edit they write into the row
                ' already in prctbl; on an add they write into the detached new row.
                newprosrow("Procedure") = CType(FooterContainernew.FindControl("TxtProcedurelist"), HtmlInputText).Value
                newprosrow("ProcedureCode") = CType(FooterContainernew.FindControl("hidFootprocedureCode"), HtmlInputHidden).Value

                newprosrow("Doctor") = CType(FooterContainernew.FindControl("txtDoctorlist"), HtmlInputText).Value
                newprosrow("DoctorCode") = CType(FooterContainernew.FindControl("hidFootDoctorCode"), HtmlInputHidden).Value

                newprosrow("Units") = CType(FooterContainernew.FindControl("txtUnits"), HtmlInputText).Value
                newprosrow("Rate") = CType(FooterContainernew.FindControl("txtRate"), HtmlInputText).Value
                newprosrow("Disc%") = CType(FooterContainernew.FindControl("txtDiscPercentage"), HtmlInputText).Value
                newprosrow("DiscAmt") = CType(FooterContainernew.FindControl("txtDiscAmount"), HtmlInputText).Value
                newprosrow("NetAmt") = CType(FooterContainernew.FindControl("txtNetAmount"), HtmlInputText).Value
                newprosrow("Co%") = CType(FooterContainernew.FindControl("txtCoPaymentPerc"), HtmlInputText).Value
                newprosrow("CoPayAmt") = CType(FooterContainernew.FindControl("txtCopaymentAmount"), HtmlInputText).Value
                newprosrow("DiscAuth") = CType(FooterContainernew.FindControl("txtDiscAuthority"), HtmlInputText).Value
                newprosrow("DiscAuthCode") = CType(FooterContainernew.FindControl("hidDiscAuthorityCode"), HtmlInputHidden).Value

                ' The insured flag is stored as "Y" or "N". GetAmount and SaveBilling branch on
                ' exactly these letters.
                If (CType(FooterContainernew.FindControl("chkInsured"), CheckBox).Checked = True) Then
                    Insured = "Y"
                Else
                    Insured = "N"
                End If

                newprosrow("Insured") = Insured.ToString

                ' Only a row whose procedure code is not yet present is added. An edited row
                ' already belongs to prctbl.
                If prctbl.Select("ProcedureCode='" + DirectCast(FooterContainernew.FindControl("hidFootprocedureCode"), HtmlInputHidden).Value + "'").Count() = 0 Then
                    prctbl.Rows.Add(newprosrow)
                End If

                FooterContainernew = Nothing

                prctbl.AcceptChanges()
                ' hdnupdated and ViewState("Added") record that the grid changed. After DataBind
                ' the footer is a new control, so it is looked up again before its procedure box
                ' is focused.
                If CheckProcedure = False Then
                    hdnupdated.Value = "1"
                    RptProcedReq.DataSource = prctbl
                    RptProcedReq.DataBind()
                    RptProcedReq.Controls(RptProcedReq.Controls.Count - 1).Controls(0).FindControl("TxtProcedurelist").Focus()
                    ViewState("Added") = "Y"
                Else
                    genFun.RunScript(Me, "ShowError('Warning','Cannot Add new item Because Its Already Billed');", False)
                End If

            ElseIf (CommandName = "EditRow") Then

                ' Loads the clicked line into the footer inputs so it can be changed and
                ' resubmitted with AddRow. hidFootItemSlno carries the line's ItemSlno, so AddRow
                ' overwrites the line rather than appending one. The grid itself is not rebound
                ' here.
                hdnMode.Value = "E"
                With RptProcedReq
                    prctbl.Clear()
                    For Counter = 0 To RptProcedReq.Items.Count - 1
                        ' CommandArgument is compared with each item's hidItemSlno, so it has to
                        ' carry the line's ItemSlno.
                        If (e.CommandArgument = CType(.Items(Counter).FindControl("hidItemSlno"), HtmlInputHidden).Value) Then
                            Dim FooterContainerEditrow As Control = RptProcedReq.Controls(RptProcedReq.Controls.Count - 1).Controls(0)
                            CType(FooterContainerEditrow.FindControl("TxtProcedurelist"), HtmlInputText).Value = DirectCast(RptProcedReq.Items(Counter).FindControl("hidPrclist"), HtmlInputHidden).Value
                            CType(FooterContainerEditrow.FindControl("hidFootprocedureCode"), HtmlInputHidden).Value = DirectCast(RptProcedReq.Items(Counter).FindControl("hidProcdreCode"), HtmlInputHidden).Value

                            CType(FooterContainerEditrow.FindControl("txtDoctorlist"), HtmlInputText).Value = DirectCast(RptProcedReq.Items(Counter).FindControl("hidDctor"), HtmlInputHidden).Value
                            CType(FooterContainerEditrow.FindControl("hidFootDoctorCode"), HtmlInputHidden).Value = DirectCast(RptProcedReq.Items(Counter).FindControl("hidDctrCode"), HtmlInputHidden).Value

                            ' Blank numeric hidden values are replaced in the item itself with a
                            ' zero formatted to decimalCount places. Both the footer and the
                            ' closing GetAmount call then see numbers; with decimalCount 3, a
                            ' blank rate becomes 0.000.
                            If String.IsNullOrEmpty(DirectCast(RptProcedReq.Items(Counter).FindControl("hidUnt"), HtmlInputHidden).Value) Then
                                DirectCast(RptProcedReq.Items(Counter).FindControl("hidUnt"), HtmlInputHidden).Value = FormatNumber(0, Convert.ToInt32(decimalCount))
                            End If
                            CType(FooterContainerEditrow.FindControl("txtUnits"), HtmlInputText).Value = DirectCast(RptProcedReq.Items(Counter).FindControl("hidUnt"), HtmlInputHidden).Value

                            If String.IsNullOrEmpty(DirectCast(RptProcedReq.Items(Counter).FindControl("hidrte"), HtmlInputHidden).Value) Then
                                DirectCast(RptProcedReq.Items(Counter).FindControl("hidrte"), HtmlInputHidden).Value = FormatNumber(0, Convert.ToInt32(decimalCount))
                            End If
                            CType(FooterContainerEditrow.FindControl("txtRate"), HtmlInputText).Value = FormatNumber(DirectCast(RptProcedReq.Items(Counter).FindControl("hidrte"), HtmlInputHidden).Value, Convert.ToInt32(decimalCount))

                            If String.IsNullOrEmpty(DirectCast(RptProcedReq.Items(Counter).FindControl("hiddiscprc"), HtmlInputHidden).Value) Then
                                DirectCast(RptProcedReq.Items(Counter).FindControl("hiddiscprc"), HtmlInputHidden).Value = FormatNumber(0, Convert.ToInt32(decimalCount))
                            End If
                            CType(FooterContainerEditrow.FindControl("txtDiscPercentage"), HtmlInputText).Value = FormatNumber(DirectCast(RptProcedReq.Items(Counter).FindControl("hiddiscprc"), HtmlInputHidden).Value, Convert.ToInt32(decimalCount))

                            If String.IsNullOrEmpty(DirectCast(RptProcedReq.Items(Counter).FindControl("hiddiscamt"), HtmlInputHidden).Value) Then
                                DirectCast(RptProcedReq.Items(Counter).FindControl("hiddiscamt"), HtmlInputHidden).Value = FormatNumber(0, Convert.ToInt32(decimalCount))
                            End If
                            CType(FooterContainerEditrow.FindControl("txtDiscAmount"), HtmlInputText).Value = FormatNumber(DirectCast(RptProcedReq.Items(Counter).FindControl("hiddiscamt"), HtmlInputHidden).Value, Convert.ToInt32(decimalCount))

                            If String.IsNullOrEmpty(DirectCast(RptProcedReq.Items(Counter).FindControl("hidNtAmt"), HtmlInputHidden).Value) Then
                                DirectCast(RptProcedReq.Items(Counter).FindControl("hidNtAmt"), HtmlInputHidden).Value = FormatNumber(0, Convert.ToInt32(decimalCount))
                            End If
                            CType(FooterContainerEditrow.FindControl("txtNetAmount"), HtmlInputText).Value = FormatNumber(DirectCast(RptProcedReq.Items(Counter).FindControl("hidNtAmt"), HtmlInputHidden).Value, Convert.ToInt32(decimalCount))

                            CType(FooterContainerEditrow.FindControl("txtCoPaymentPerc"), HtmlInputText).Value = FormatNumber(DirectCast(RptProcedReq.Items(Counter).FindControl("hidCo"), HtmlInputHidden).Value, Convert.ToInt32(decimalCount))
                            If String.IsNullOrEmpty(DirectCast(RptProcedReq.Items(Counter).FindControl("hidCoPAmt"), HtmlInputHidden).Value) Then
                                DirectCast(RptProcedReq.Items(Counter).FindControl("hidCoPAmt"), HtmlInputHidden).Value = FormatNumber(0, Convert.ToInt32(decimalCount))
                            End If
                            CType(FooterContainerEditrow.FindControl("txtCopaymentAmount"), HtmlInputText).Value = FormatNumber(DirectCast(RptProcedReq.Items(Counter).FindControl("hidCoPAmt"), HtmlInputHidden).Value, Convert.ToInt32(decimalCount))

                            CType(FooterContainerEditrow.FindControl("txtDiscAuthority"), HtmlInputText).Value = DirectCast(RptProcedReq.Items(Counter).FindControl("hidDcAuth"), HtmlInputHidden).Value
                            CType(FooterContainerEditrow.FindControl("hidDiscAuthorityCode"), HtmlInputHidden).Value = DirectCast(RptProcedReq.Items(Counter).FindControl("hidDcAuthCode"), HtmlInputHidden).Value

                            itemslno = DirectCast(RptProcedReq.Items(Counter).FindControl("hidInsur"), HtmlInputHidden).Value.ToString
                            ' Lines not marked "Y" also switch off the co-payment inputs on the
                            ' client, as Loadpatient does for a patient without a scheme.
                            If DirectCast(RptProcedReq.Items(Counter).FindControl("hidInsur"), HtmlInputHidden).Value.Trim.ToUpper = "Y" Then
                                CType(FooterContainerEditrow.FindControl("chkInsured"), CheckBox).Checked = True
                            Else
                                CType(FooterContainerEditrow.FindControl("chkInsured"), CheckBox).Checked = False
                                genFun.RunScript(Me, "disable_coper();", True)
                            End If
                            CType(FooterContainerEditrow.FindControl("hidFootItemSlno"), HtmlInputHidden).Value = DirectCast(RptProcedReq.Items(Counter).FindControl("hidItemSlno"), HtmlInputHidden).Value

                            formRow = e.Item.FindControl("rwSeleceted")
                            FooterContainerEditrow = Nothing

                        End If

                    Next

                End With

            ElseIf (CommandName = "DeleteRow") Then

                With RptProcedReq
                    prctbl.Clear()

                    For j = 0 To RptProcedReq.Items.Count - 1
                        If ((e.CommandArgument <> CType(.Items(j).FindControl("hidItemSlno"), HtmlInputHidden).Value) Or (CType(.Items(j).FindControl("hidSavd"), HtmlInputHidden).Value = 1)) Then

                            newprosrow = prctbl.NewRow
                            totalRecordsLessOne = totalRecordsLessOne + 1
                            newprosrow("Slno") = totalRecordsLessOne

                            newprosrow("Procedure") = CType(.Items(j).FindControl("hidPrclist"), HtmlInputHidden).Value
                            newprosrow("ProcedureCode") = CType(.Items(j).FindControl("hidProcdreCode"), HtmlInputHidden).Value

                            newprosrow("Doctor") = CType(.Items(j).FindControl("hidDctor"), HtmlInputHidden).Value
                            newprosrow("DoctorCode") = CType(.Items(j).FindControl("hidDctrCode"), HtmlInputHidden).Value

                            newprosrow("Units") = CType(.Items(j).FindControl("hidUnt"), HtmlInputHidden).Value
                            newprosrow("Rate") = CType(.Items(j).FindControl("hidrte"), HtmlInputHidden).Value
                            newprosrow("Disc%") = CType(.Items(j).FindControl("hiddiscprc"), HtmlInputHidden).Value
                            newprosrow("DiscAmt") = CType(.Items(j).FindControl("hiddiscamt"), HtmlInputHidden).Value
                            newprosrow("NetAmt") = CType(.Items(j).FindControl("hidNtAmt"), HtmlInputHidden).Value
                            newprosrow("Co%") = CType(.Items(j).FindControl("hidCo"), HtmlInputHidden).Value
                            newprosrow("CoPayAmt") = CType(.Items(j).FindControl("hidCoPAmt"), HtmlInputHidden).Value
                            newprosrow("DiscAuth") = CType(.Items(j).FindControl("hidDcAuth"), HtmlInputHidden).Value
                            newprosrow("DiscAuthCode") = CType(.Items(j).FindControl("hidDcAuthCode"), HtmlInputHidden).Value

                            newprosrow("Insured") = CType(.Items(j).FindControl("hidInsur"), HtmlInputHidden).Value
                            newprosrow("Saved") = CType(.Items(j).FindControl("hidSavd"), HtmlInputHidden).Value
                            newprosrow("Edited") = CType(.Items(j).FindControl("hidEditd"), HtmlInputHidden).Value
                            itemslno = CType(.Items(j).FindControl("hidItemSlno"), HtmlInputHidden).Value
                            Saved = CType(.Items(j).FindControl("hidSavd"), HtmlInputHidden).Value

                            ' Removed is forced to 1 only for the clicked saved line. Every other
                            ' kept line keeps its own flag.
                            If ((e.CommandArgument = CType(.Items(j).FindControl("hidItemSlno"), HtmlInputHidden).Value) And CType(.Items(j).FindControl("hidSavd"), HtmlInputHidden).Value = 1) Then
                                newprosrow("Removed") = 1
                            Else
                                newprosrow("Removed") = CType(.Items(j).FindControl("hidRemovd"), HtmlInputHidden).Value
                            End If

                            newprosrow("ItemSlno") = CType(.Items(j).FindControl("hidItemSlno"), HtmlInputHidden).Value
                            newprosrow("BMC_CNT") = CType(.Items(j).FindControl("hidBMCCNT"), HtmlInputHidden).Value

                            slno = newprosrow("ItemSlno")
                            newprosrow("PrevDiscAmount") = CType(RptProcedReq.Items(j).FindControl("hidPrevDiscAmount"), HtmlInputHidden).Value

                            prctbl.Rows.Add(newprosrow)
                        End If
                    Next
                End With

                prctbl.AcceptChanges()
                RptProcedReq.DataSource = prctbl
                RptProcedReq.DataBind()

                ' The footer is fetched after the rebind because DataBind replaces it.
                Dim FooterContainerDeleterow As Control = RptProcedReq.Controls(RptProcedReq.Controls.Count - 1).Controls(0)
                FooterContainerDeleterow.FindControl("TxtProcedurelist").Focus()

            ElseIf (CommandName = "ClearTxt") Then

                ' Only the visible footer inputs and the insured checkbox are reset, with numbers
                ' set to a zero formatted to decimalCount places. The footer's hidden code and
                ' ItemSlno fields keep their values.
                Dim FooterContainer As Control = RptProcedReq.Controls(RptProcedReq.Controls.Count - 1).Controls(0)

                CType(FooterContainer.FindControl("TxtProcedurelist"), HtmlInputText).Value = ""
                CType(FooterContainer.FindControl("txtDoctorlist"), HtmlInputText).Value = ""
                CType(FooterContainer.FindControl("txtUnits"), HtmlInputText).Value = FormatNumber(0, Convert.ToInt32(decimalCount))
                CType(FooterContainer.FindControl("txtRate"), HtmlInputText).Value = FormatNumber(0, Convert.ToInt32(decimalCount))
                CType(FooterContainer.FindControl("txtDiscPercentage"), HtmlInputText).Value = FormatNumber(0, Convert.ToInt32(decimalCount))
                CType(FooterContainer.FindControl("txtDiscAmount"), HtmlInputText).Value = FormatNumber(0, Convert.ToInt32(decimalCount))
                CType(FooterContainer.FindControl("txtNetAmount"), HtmlInputText).Value = FormatNumber(0, Convert.ToInt32(decimalCount))
                CType(FooterContainer.FindControl("txtCoPaymentPerc"), HtmlInputText).Value = FormatNumber(0, Convert.ToInt32(decimalCount))
                CType(FooterContainer.FindControl("txtCopaymentAmount"), HtmlInputText).Value = FormatNumber(0, Convert.ToInt32(decimalCount)) 'copayamt(copayamount textbox)
                CType(FooterContainer.FindControl("txtDiscAuthority"), HtmlInputText).Value = ""
                CType(FooterContainer.FindControl("chkInsured"), CheckBox).Checked = "False"
                FooterContainer = Nothing
            End If
            ' When the grid is empty after the command, patientinfo() is run on the client.
            If RptProcedReq.Items.Count = 0 Then
                genFun.RunScript(Me, "patientinfo();", False)

            End If
            Me.GetAmount()
        Catch ex As Exception
            _genfun.AddToLogFile("Method : " & Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & _
                                                   " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes the bill totals from the repeater's hidden inputs and writes them to the summary
    ''' labels and matching hidden fields. Gross, net, discount and co-payment count only lines
    ''' whose hidRemovd is "0". Non-insured lines add their net to the non-insured total, and
    ''' insured lines add net minus co-payment to the credit amount. SaveBilling later reads these
    ''' labels back as the bill header amounts.
    ''' </summary>
    Private Sub GetAmount()
        Dim totalRecords As Integer
        Dim totalnetAmount As Double
        Dim totaldiscAmount As Double
        Dim grossAmount As Double
        Dim coPayAmount As Double
        Dim nonInsuredAmount As Double
        Dim patientPayment As Double
        Dim creditAmount As Double = 0
        Dim netAmountLessOne As Double = 0
        With RptProcedReq
            nonInsuredAmount = 0
            Try
                ' Items are visited in grid order. Blank net, discount and co-payment values are
                ' replaced in the item itself with a zero formatted to decimalCount places, so
                ' they stay numeric on the next postback.
                For totalRecords = 0 To RptProcedReq.Items.Count - 1
                    If (CType(.Items(totalRecords).FindControl("hidNtAmt"), HtmlInputHidden).Value = "") Then
                        CType(.Items(totalRecords).FindControl("hidNtAmt"), HtmlInputHidden).Value = FormatNumber(0, Convert.ToInt32(decimalCount))
                    End If

                    If String.IsNullOrEmpty(CType(.Items(totalRecords).FindControl("hiddiscamt"), HtmlInputHidden).Value) Then
                        CType(.Items(totalRecords).FindControl("hiddiscamt"), HtmlInputHidden).Value = FormatNumber(0, Convert.ToInt32(decimalCount))
                    End If

                    If String.IsNullOrEmpty(CType(.Items(totalRecords).FindControl("hidCoPAmt"), HtmlInputHidden).Value) Then
                        CType(.Items(totalRecords).FindControl("hidCoPAmt"), HtmlInputHidden).Value = FormatNumber(0, Convert.ToInt32(decimalCount))
                    End If
                    ' Only the exact text "0" counts as not removed. New lines and lines from
                    ' Load_PatientsBills start with "0", and DeleteRow sets 1 on a removed saved
                    ' line.
                    If (CType(.Items(totalRecords).FindControl("hidRemovd"), HtmlInputHidden).Value = "0") Then
                        grossAmount = grossAmount + (Convert.ToDouble(CType(.Items(totalRecords).FindControl("hidUnt"), HtmlInputHidden).Value) * Convert.ToDouble(CType(.Items(totalRecords).FindControl("hidrte"), HtmlInputHidden).Value))
                        totalnetAmount = totalnetAmount + Convert.ToDouble(CType(.Items(totalRecords).FindControl("hidNtAmt"), HtmlInputHidden).Value)
                        totaldiscAmount = totaldiscAmount + Convert.ToDouble(CType(.Items(totalRecords).FindControl("hiddiscamt"), HtmlInputHidden).Value)
                        coPayAmount = coPayAmount + Convert.ToDouble(CType(.Items(totalRecords).FindControl("hidCoPAmt"), HtmlInputHidden).Value)
                    End If
                    If CType(.Items(totalRecords).FindControl("hidInsur"), HtmlInputHidden).Value = "N" Then
                        nonInsuredAmount = nonInsuredAmount + Convert.ToDouble(CType(.Items(totalRecords).FindControl("hidNtAmt"), HtmlInputHidden).Value)
                    End If
                    If CType(.Items(totalRecords).FindControl("hidInsur"), HtmlInputHidden).Value = "Y" Then
                        ' Worked example with two lines. Line A has 2 units at 100, discount 20,
                        ' net 180, insured, co-payment 18. Line B has 1 unit at 50, no discount,
                        ' net 50, not insured. Totals: gross 250, discount 20, co-payment 18,
                        ' non-insured 50, credit 180 minus 18 = 162, patient payable 18 plus 50 =
                        ' 68.
                        creditAmount = creditAmount + Convert.ToDouble(CType(.Items(totalRecords).FindControl("hidNtAmt"), HtmlInputHidden).Value) - Convert.ToDouble(CType(.Items(totalRecords).FindControl("hidCoPAmt"), HtmlInputHidden).Value)
                    End If
                Next
                ' lblNet is gross minus discount, not the sum of the lines' net amounts (230 in
                ' the example above). FormatNumber calls that omit the digit count use its
                ' default, which follows the regional settings.
                lblNet.InnerText = FormatNumber(grossAmount - totaldiscAmount, , , , TriState.UseDefault)
                lblGross.InnerText = FormatNumber(grossAmount, , , , TriState.UseDefault)
                lblDiscount.InnerText = FormatNumber(totaldiscAmount, , , , TriState.UseDefault)
                lblCoPayment.InnerText = FormatNumber(coPayAmount, , , , TriState.UseDefault)
                lblAdvance.InnerText = FormatNumber(0, Convert.ToInt32(decimalCount), , , TriState.UseDefault)
                lblNonInsured.InnerText = 0
                lblCreditAmt.InnerText = FormatNumber(creditAmount, , , , TriState.UseDefault)
                lblNonInsured.InnerText = FormatNumber(nonInsuredAmount, , , , TriState.UseDefault)
                patientPayment = Convert.ToDouble(lblCoPayment.InnerText) + Convert.ToDouble(lblNonInsured.InnerText)

                ' Like the zero advance, patient payable is formatted to decimalCount places; 68
                ' shows as 68.00 when decimalCount is 2.
                lblPatientPay.InnerText = FormatNumber(patientPayment, Convert.ToInt32(decimalCount), , , TriState.UseDefault)
                lblPatientPayable.InnerText = lblPatientPay.InnerText
                lblNetAmt.InnerText = lblNet.InnerText 'Patient Net Amount
                lblCreditAmount.InnerText = lblCreditAmt.InnerText

                ' The hidden copies carry the same formatted text to the browser.
                hidgross.Value = lblGross.InnerText
                hiddiscamt.Value = lblDiscount.InnerText
                hidcredit.Value = lblCreditAmt.InnerText
                hidpatientpayment.Value = lblPatientPay.InnerText
                hidcopayamt.Value = lblCoPayment.InnerText
                hidnoninsured.Value = lblNonInsured.InnerText
                hidadvance.Value = lblAdvance.InnerText
                netAmountLessOne = 0
                ' Computed after every label and hidden field has been written. If lblDuduct's
                ' text does not parse, the exception is logged and the totals above stay in place.
                netAmountLessOne = Convert.ToDouble(lblNonInsured.InnerText) + Convert.ToDouble(lblCoPayment.InnerText) + Convert.ToDouble(lblDuduct.InnerText)
            Catch ex As Exception
                _genfun.AddToLogFile("Method : " & Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & _
                                                   " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Validates the header and builds a CAProcedureBillingDto from the fields and the totals
    ''' GetAmount left in the labels. Every grid line becomes a CAProcedureBillDetlsDto. For
    ''' credit-limit patients with discounts, the discount is checked against PatientWiseDiscCheck
    ''' before saving. hidRPNO and hidRPSLNO both empty means a new bill via SaveProcedureBill; both
    ''' set means UpdateProcedureBill on the loaded bill, after which they are cleared.
    ''' </summary>
    Private Sub SaveBilling()
        Dim Procedurebill As New Cylaza.Mediware.CAS.Core.CAProcedureBillingDto
        Dim itembill As CAProcedureBillDetlsDto
        Dim genFun As New GenFunction
        Dim proced As New Cylaza.Mediware.CAS.Domain.CAProceduresBLL
        Dim CA_bll As New Cylaza.Mediware.CAS.Domain.CAProcedureBillingBLL
        Dim formDate As Date
        Dim collBillprint As System.String
        Dim collBill As System.String = ""
        Dim BLCode As System.String = ""
        Dim REGN As System.String = ""
        Dim dt As New System.Data.DataTable
        Dim slNo As Integer
        Dim RpbNo As System.String = ""
        Dim totalAmount As Decimal = 0
        Dim Msg As System.String = ""
        Dim ChkVal As Integer = 0
        Dim doctorsql As String = ""
        Dim dcr_bll As New Cylaza.Mediware.CAS.Domain.CADoctorBLL
        Dim dct_table As New DataTable
        Dim noseqno As String = ""
        Try
            With genFun

                ' Each check shows its own warning and leaves before anything is written.
                If (txtPatientID.Value = "") Then
                    .RunScript(Me, "ShowError('Warning', 'Please enter Patient ID');", True)
                    .RunScript(Me, "$('#txtPatientID').focus();", True)
                    Exit Sub
                End If
                If (txtSalutation.Value = "") Then
                    .RunScript(Me, "ShowError('Warning', 'Salutation is not valid');", True)
                    Exit Sub
                End If
                If (txtPatientName.Value = "") Then
                    .RunScript(Me, "ShowError('Warning', 'Patient name is not valid');", True)
                    Exit Sub
                End If
                If (txtDoctor.Value = "") Then
                    .RunScript(Me, "ShowError('Warning', 'Please select atleast one Doctor');", True)
                    .RunScript(Me, "$('#txtDoctor').focus();", True)
                    Exit Sub
                End If


                ' The doctor filter is built the same way as in AddRow, here from the header
                ' doctor box. No match empties that box on the client.
                If Request("DoCode") <> "" Then
                    doctorsql = " DOC_NAME like '%" + txtDoctor.Value.ToUpper().Replace("'", "''") + "%'" + " AND A.SP_CODE=(select SP_CODE from DOCTOR where DOCTOR.DO_CODE='" + Request("DoCode").Trim().Replace("'", "''") + "')"
                    doctorsql = doctorsql + " AND A.doc_status='Y'"

                Else
                    doctorsql = " DOC_NAME like '%" + txtDoctor.Value.ToUpper().Replace("'", "''") + "%' "
                    Dim deptcode = Request("dpcode")
                    If Not String.IsNullOrEmpty(Request("dpcode")) Then
                        doctorsql = doctorsql + " AND d.dp_code='" & deptcode.Replace("'", "''") & "' "
                    End If
                    doctorsql = doctorsql + " AND A.doc_status='Y'"
                End If
                dct_table = dcr_bll.GetDoctors(doctorsql)
                If dct_table.Rows.Count <= 0 Then
                    .RunScript(Me, "ShowError('Warning', 'Please select valid Doctor');", True)
                    .RunScript(Me, "$('#txtDoctor').val('');", True)
                    .RunScript(Me, "$('#txtDoctor').focus();", True)
                    .RunScript(Me, "$('#txtDoctor').keyup();", True)
                    Exit Sub
                End If

                ' formDate comes from the bill date label. The header and every line store it
                ' joined to the current time of day.
                .ConvertToDate(lblBillDate.InnerText, formDate, "dd/MM/yyyy")

                ' The counter's collection row supplies CollBill and the BL_CODE written to the
                ' header and to every line. With no row, both stay empty strings.
                dt = proced.GetCollPrint(Session("CACounterCode"))

                If dt.Rows.Count > 0 Then
                    collBill = dt.Rows(0)("CollBill").ToString()
                    BLCode = dt.Rows(0)("BL_CODE").ToString()
                End If
                REGN = proced.GetRPCPatient(txtPatientID.Value)
                With Procedurebill
                    .SaCode = hidSalutation.Value
                    .PtcName = txtPatientName.Value
                    .PtNo = txtPatientID.Value
                    .RpcType = SelType.Value
                    .RPCCACR = "O"
                    .DO_CODE = HidDocCode.Value
                    ' The amounts are parsed from the label text with CType to Decimal. They
                    ' reflect the last GetAmount run, not a fresh calculation.
                    .RPN_NETAMT = CType(lblNet.InnerText, System.Decimal)
                    .RPD_DATE = formDate & " " & TimeOfDay.ToString("h:mm:ss tt")
                    .RPC_ENT = "B"
                    .CN_CODE = CType(HttpContext.Current.Session("CACounterCode"), System.String)
                    .RPN_GROAMT = CType(lblGross.InnerText, System.Decimal)
                    .RPN_DISAMT = CType(lblDiscount.InnerText, System.Decimal)
                    ' The year comes from the server clock through GetFinYear, not from the bill
                    ' date.
                    .RPC_FINYEAR = Me.GetFinYear().ToString
                    .RPN_REFUND = "0.000"
                    .RPN_COLLECTED = "0.000"
                    .RPN_ADJPAID = "0.000"
                    .RPN_ADJRECV = "0.000"
                    .RPN_BALANCE = "0.000"
                    .RPN_OUTSTAND = "0.000"
                    .RPC_PATIENT = REGN

                    ' Both CollBill values give RPC_COLLPRINT "N". Any other value leaves the
                    ' property as the Dto set it.
                    If collBill = "Y" Then
                        .RPC_COLLPRINT = "N"
                    ElseIf collBill = "N" Then
                        .RPC_COLLPRINT = "N"
                    End If

                    ' A result of "N" is stored as an empty VSC_SLNO. Any other result is stored
                    ' as the visit number.
                    noseqno = proced.CA_GetVisitNo(txtPatientID.Value, formDate)


                    If noseqno <> "N" Then
                        .VSC_SLNO = noseqno
                    Else
                        .VSC_SLNO = ""
                    End If


                    .RPN_TOTDEDUCT = CType(lblDuduct.InnerText, System.Decimal)
                    .RPN_TOTCOPAYMENT = CType(lblCoPayment.InnerText, System.Decimal)
                    .RPN_PTPAYABLE = CType(lblPatientPay.InnerText, System.Decimal)
                    .RPN_CREDIT = CType(lblCreditAmount.InnerText, System.Decimal)
                    .RPN_CASH = "0.000"
                    .RPN_CARD = "0.000"
                    .RPN_CHEQUE = "0.000"
                    .INS_SLNO = hidInsslno.Value
                    .SC_CODE = hidScheme.Value
                    .MH_CODE = CType(HttpContext.Current.Session("hoCode"), String)

                    .BL_CODE = BLCode

                End With


                ' The empty-grid check comes after the header has been built, so the lookups above
                ' run even when nothing is saved.
                If RptProcedReq.Items.Count = 0 Then
                    .RunScript(Me, "ShowError('Warning', 'Incomplete entry');", True)
                    Exit Sub
                End If

                Dim TotalRecords As Integer = 0
                Dim PreviousDiscountAmount As Double = 0
                Dim NewDiscountAmount As Double = 0
                Dim NewDiscountAmountTemp As Double = 0
                Dim PrevDiscountAmountTemp As Double = 0

                itembill = Nothing
                ' Lines are collected first and then sent together with the header in a single
                ' save or update call.
                Dim AllItems As List(Of CAProcedureBillDetlsDto) = New List(Of CAProcedureBillDetlsDto)


                With RptProcedReq
                    For i As Integer = 0 To RptProcedReq.Items.Count - 1
                        TotalRecords = TotalRecords + 1
                        itembill = New CAProcedureBillDetlsDto()
                        itembill.PD_CODE = CType(.Items(i).FindControl("hidProcdreCode"), HtmlInputHidden).Value
                        itembill.DO_CODE = CType(.Items(i).FindControl("hidDctrCode"), HtmlInputHidden).Value
                        itembill.RPN_QTY = CType(.Items(i).FindControl("hidUnt"), HtmlInputHidden).Value
                        itembill.RPN_RATE = CType(.Items(i).FindControl("hidrte"), HtmlInputHidden).Value
                        itembill.RPN_DISPER = CType(.Items(i).FindControl("hiddiscprc"), HtmlInputHidden).Value
                        itembill.RPN_DISAMT = CType(.Items(i).FindControl("hiddiscamt"), HtmlInputHidden).Value
                        itembill.DA_CODE = CType(.Items(i).FindControl("hidDcAuthCode"), HtmlInputHidden).Value
                        itembill.RPN_NETAMT = CType(.Items(i).FindControl("hidNtAmt"), HtmlInputHidden).Value 'netamount
                        ' Gross and actual amounts are units times rate, multiplied from the
                        ' hidden text by implicit conversion; "2" and "100" give 200. RPC_CNT is
                        ' the one-based position padded to three digits, such as "001".
                        itembill.RPN_GROAMT = itembill.RPN_QTY * itembill.RPN_RATE
                        itembill.RPD_DATE = formDate & " " & TimeOfDay.ToString("h:mm:ss tt")
                        itembill.RPC_CNT = TotalRecords.ToString().PadLeft(3, "0"c)
                        itembill.RPC_CACR = "O"
                        itembill.RPC_CODE = "OT" 'Procedure
                        itembill.RPN_REFUND = "0.000"
                        itembill.RPC_CANCEL = ""
                        itembill.BL_CODE = BLCode
                        itembill.RPC_PATIENT = REGN

                        itembill.RPN_ACTUAL = itembill.RPN_QTY * itembill.RPN_RATE
                        ' RPC_SCHEME takes the line's Y/N insured flag, which the discount tally
                        ' below tests.
                        itembill.RPC_SCHEME = CType(.Items(i).FindControl("hidInsur"), HtmlInputHidden).Value
                        itembill.RPN_COPAYMENT = CType(.Items(i).FindControl("hidCoPAmt"), HtmlInputHidden).Value
                        itembill.RPN_COPAYMENTPER = CType(.Items(i).FindControl("hidCo"), HtmlInputHidden).Value
                        itembill.MH_CODE = CType(HttpContext.Current.Session("hoCode"), String)

                        ' Discounts are tallied only for non-insured lines, and only while
                        ' CreditLimtMsg shows a balance. Lines with a hidPrevDiscAmount (those
                        ' loaded from a saved bill) add that earlier discount to
                        ' PreviousDiscountAmount and their current one to PrevDiscountAmountTemp.
                        ' Other lines add to NewDiscountAmountTemp when removed, and to
                        ' NewDiscountAmount otherwise.
                        If ((itembill.RPC_SCHEME = "N") And (CreditLimtMsg.InnerHtml <> "")) Then
                            If CType(.Items(i).FindControl("hidPrevDiscAmount"), HtmlInputHidden).Value <> "" Then
                                PreviousDiscountAmount = PreviousDiscountAmount + CType(.Items(i).FindControl("hidPrevDiscAmount"), HtmlInputHidden).Value
                                PrevDiscountAmountTemp = PrevDiscountAmountTemp + CType(.Items(i).FindControl("hiddiscamt"), HtmlInputHidden).Value
                            Else
                                If CType(.Items(i).FindControl("hidRemovd"), HtmlInputHidden).Value = "1" Then
                                    NewDiscountAmountTemp = NewDiscountAmountTemp + CType(.Items(i).FindControl("hiddiscamt"), HtmlInputHidden).Value
                                Else
                                    NewDiscountAmount = NewDiscountAmount + itembill.RPN_DISAMT
                                End If
                            End If
                        End If
                        AllItems.Add(itembill)
                    Next
                End With
                ' PatientWiseDiscCheck receives the earlier plus removed discounts as one figure
                ' and the current discounts as the other. "-1" and "-2" abort with their warnings;
                ' any other result must equal the requested figure. Example: a loaded line once
                ' discounted 30 and now 40, plus a new line discounted 20, sends 30 and 60. A
                ' reply of "60" lets the save continue, while "50" aborts and shows 50 as the
                ' maximum.
                If (HidCrLmtPntNo.Value <> "") AndAlso (NewDiscountAmount <> 0 Or NewDiscountAmountTemp <> 0 Or PrevDiscountAmountTemp <> 0 Or PreviousDiscountAmount <> 0) AndAlso (CreditLimtMsg.InnerHtml.Trim() <> "") Then
                    Dim DiscountResult As String = ""
                    Dim CurrentDate As String = ""
                    Dim NsPatientDAL As New Cylaza.Mediware.CAS.SqlDataLayer.NSPatientSearchDAL
                    DiscountResult = NsPatientDAL.PatientWiseDiscCheck(HidCrLmtPntNo.Value, PreviousDiscountAmount + NewDiscountAmountTemp, NewDiscountAmount + PrevDiscountAmountTemp)
                    If DiscountResult = "-1" Then
                        .RunScript(Me, "ShowError('Warning', 'Discount Limit has Already Reached for the Patient');", True)
                        Exit Sub
                    ElseIf DiscountResult = "-2" Then
                        .RunScript(Me, "ShowError('Warning', 'Discount Limit Date is less than Current Date');", True)
                        Exit Sub
                    Else
                        ' DiscountResult is a string. Comparing it with a Double makes VB convert
                        ' it to a number, so "60.00" equals 60.
                        If (DiscountResult <> NewDiscountAmount + PrevDiscountAmountTemp) Then
                            .RunScript(Me, "ShowError('Warning', 'Given discount is not within the limit, Maximum Discount Limit is:" & DiscountResult & "');", True)
                            Exit Sub
                        End If
                    End If

                    ' These calls differ from the branches below only by passing the credit-limit
                    ' number. The branches below run when the limit check does not apply and pass
                    ' an empty string instead.
                    If (hidRPNO.Value = "" And hidRPSLNO.Value = "") Then
                        Msg = CA_bll.SaveProcedureBill(Procedurebill, AllItems, Me.HidCrLmtPntNo.Value)
                    ElseIf (hidRPNO.Value <> "" And hidRPSLNO.Value <> "") Then 'update procedure bill here hidRPNO,hidRPSLNO

                        Msg = CA_bll.UpdateProcedureBill(Procedurebill, AllItems, hidRPNO.Value, hidRPSLNO.Value, Me.HidCrLmtPntNo.Value)
                        hidRPNO.Value = ""
                        hidRPSLNO.Value = ""
                    End If
                ElseIf (hidRPNO.Value = "" And hidRPSLNO.Value = "") Then
                    Msg = CA_bll.SaveProcedureBill(Procedurebill, AllItems, "")
                ElseIf (hidRPNO.Value <> "" And hidRPSLNO.Value <> "") Then 'update procedure bill here hidRPNO,hidRPSLNO

                    Msg = CA_bll.UpdateProcedureBill(Procedurebill, AllItems, hidRPNO.Value, hidRPSLNO.Value, "")
                    hidRPNO.Value = ""
                    hidRPSLNO.Value = ""
                End If

                ' Whatever SaveProcedureBill or UpdateProcedureBill returned goes into
                ' hidPrintBill for the print dialog.
                hidPrintBill.Value = Msg

                .RunScript(Me, "ShowError('Info','Data saved successfully');", False)
                ' The prompt shows the number in lblBillNo, which was generated or loaded before
                ' the save.
                .RunScript(Me, " $('#divconfirmation').text('Bill #: " & lblBillNo.InnerText & ". Do you want to print?'); ShowPrintDialog();", False)
                btnDelete.Enabled = True
                ' After a save, a patient without a scheme but with a credit-limit number gets the
                ' refreshed discount balance. The same show-or-hide rule as Loadpatient applies.
                If hidScheme.Value = "" Then
                    If (Me.HidCrLmtPntNo.Value <> "") Then
                        Dim NSPatientBLL As New NSPatientSearchBLL
                        Dim DiscountLimitInfo As String = ""
                        Dim NewPatientAddedStatus As String = ""
                        CreditLimtMsg.Visible = False
                        CreditLimtMsg.InnerHtml = ""
                        .RunScript(Me, "$('#CreditLimtMsg').html('');", False)
                        DiscountLimitInfo = NSPatientBLL.GetAvailableDIscountBalance(Me.HidCrLmtPntNo.Value)

                        If (DiscountLimitInfo <> Nothing) AndAlso (DiscountLimitInfo <> "0") Then
                            CreditLimtMsg.Visible = True
                            CreditLimtMsg.InnerHtml = ""
                            CreditLimtMsg.InnerHtml = DiscountLimitInfo
                            .RunScript(Me, "$('#CreditLimtMsg').html('" & DiscountLimitInfo & "');", False)
                        Else
                            CreditLimtMsg.InnerHtml = ""
                            .RunScript(Me, "$('#CreditLimtMsg').html('');", False)
                            CreditLimtMsg.Visible = False
                        End If
                    End If
                End If

            End With
        Catch ex As Exception
            ' Any exception, whether from parsing during validation or from the save itself, is
            ' logged and reported with one generic warning.
            genFun.AddToLogFile("Method : " & Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & _
                                                   " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            genFun.RunScript(Me, "ShowError('Warning','Error while saving the bill');", False)
        End Try
    End Sub

    ''' <summary>
    ''' Before SaveBilling runs, the typed patient number is passed through PatientNumberConvert and
    ''' checked with CheckValidOpNumber. A result of "False" or "0" stops the save. An empty box is
    ''' refused without any lookup.
    ''' </summary>
    Protected Sub btSave_ServerClick(sender As Object, e As EventArgs) Handles btSave.Click


        Dim patblBLL As New Cylaza.Mediware.CAS.Domain.PatientBLL
        Dim regno As String = ""
        Dim regBLL As New Domain.RegistrationBLL
        Dim exist As String = ""

        If (txtPatientID.Value <> "") Then
            exist = regBLL.CheckValidOpNumber(New Cylaza.Mediware.CAS.Domain.PatientBLL().PatientNumberConvert(txtPatientID.Value.Trim()))
            If exist = "False" Or exist = "0" Then
                _genfun.RunScript(Me, "ShowError('Warning','No such patient.');", False)
                _genfun.RunScript(Me, "$('#txtPatientID').focus();", True)
                txtPatientID.Focus()
                Exit Sub
            End If
        Else
            _genfun.RunScript(Me, "ShowError('Warning', 'Patient # should not be blank');", True)
            Exit Sub
        End If

        SaveBilling()

    End Sub

    Protected Sub btShow_ServerClick(sender As Object, e As EventArgs) Handles btnShow.Click
        Show_PatientsBills()
    End Sub

    Protected Sub btnLoad_ServerClick(sender As Object, e As EventArgs) Handles btnLoad.Click
        Load_PatientsBills()
    End Sub

    ''' <summary>
    ''' Starts a fresh bill without reloading the patient. The grid is emptied, totals are
    ''' recomputed to zero, a new bill number is generated, and the loaded-bill keys are cleared so
    ''' the next save inserts. The buttons return to their new-bill state.
    ''' </summary>
    Protected Sub btnCancel_ServerClick(sender As Object, e As EventArgs) Handles btCancel.Click
        Try
            lblinsurname.InnerText = ""
            txtDoctor.Value = ""
            FillRepeater()
            Me.GetAmount()
            Me.GenerateBillNo()
            _genfun.RunScript(Me, "$('#lblCancelled').hide();", False)
            btnDelete.Enabled = False
            btSave.Enabled = True
            hidRPNO.Value = ""
            hidRPSLNO.Value = ""
            hidBillSlno.Value = ""
        Catch ex As Exception
            _genfun.AddToLogFile("Method : " & Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & _
                                                   " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Returns a four-digit financial year code from the server clock, with years starting in
    ''' April. The code is the last two digits of the starting year followed by those of the ending
    ''' year. Right returns strings, so + joins them before the conversion to Integer. For example,
    ''' in March of a year ending 31 the result is 3031; from April it becomes 3132.
    ''' </summary>
    Public Function GetFinYear() As Integer
        Dim ThisYear As Integer
        Dim CurrentMonth As Integer
        Dim SecondYear As Integer
        Dim LastYear As Integer
        Dim NewFinYear As Integer
        ThisYear = DateTime.Now.Year
        CurrentMonth = DateTime.Now.Month
        SecondYear = ThisYear + 1
        LastYear = ThisYear - 1
        If CurrentMonth < 4 Then
            NewFinYear = CType(Microsoft.VisualBasic.Right(LastYear, 2) + Microsoft.VisualBasic.Right(ThisYear, 2), Integer)
        Else
            NewFinYear = CType(Microsoft.VisualBasic.Right(ThisYear, 2) + Microsoft.VisualBasic.Right(SecondYear, 2), Integer)
        End If
        Return NewFinYear
    End Function

    ''' <summary>
    ''' Searches saved bills for the current counter by patient id, date and bill number. The date
    ''' is required and parsed as dd/MM/yyyy. A non-empty result is bound to rptBills and enables
    ''' the delete button. An empty result shows a warning and binds Nothing, which clears the list.
    ''' </summary>
    Private Sub Show_PatientsBills()
        Dim billsBll As New Cylaza.Mediware.CAS.Domain.CAProceduresBLL
        Dim dtblist As New DataTable
        Dim _genfun As New GenFunction
        Dim billDate As Date
        If txtDate.Value <> "" Then
            Try
                _genfun.ConvertToDate(txtDate.Value, billDate, "dd/MM/yyyy")
                ' The counter code comes from the session. The id and bill number text are passed
                ' as typed, including when empty.
                dtblist = billsBll.GetPatientsBills(Session("CACounterCode"), txtId.Value, billDate, txtBillno.Value)
                If dtblist.Rows.Count > 0 Then
                    rptBills.DataSource = dtblist
                    btnDelete.Enabled = True
                Else
                    _genfun.RunScript(Me, "ShowError('Warning','No data found');", False)
                    rptBills.DataSource = Nothing
                End If
                rptBills.DataBind()
            Catch ex As Exception
                _genfun.AddToLogFile("Method : " & Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & _
                                                      " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            End Try
        Else
            _genfun.RunScript(Me, "ShowError('Warning','Enter bill date');", False)
        End If
    End Sub

    ''' <summary>
    ''' Reopens the bill whose key is in hidBillSlno. The master row fills the scheme, the doctor,
    ''' the bill number and the hidRPNO/hidRPSLNO pair that turns the next save into an update. A
    ''' cancelled bill shows the cancelled mark and disables saving and deleting. The detail rows
    ''' are rebuilt into the grid, and GetAmount refreshes the totals.
    ''' </summary>
    Private Sub Load_PatientsBills()
        Dim billsBll As New Cylaza.Mediware.CAS.Domain.CAProceduresBLL
        Dim dtPatBillMaster As New DataTable
        Dim dtPatbillDetails As New DataTable
        Dim dtHistory As New DataTable
        Dim _genfun As New GenFunction
        Dim itRow As DataRow
        Dim i As Integer
        Dim itemSlno As Integer
        Dim totalRecords As Integer = 0
        itemSlno = 0

        Try
            ' Master and details are both keyed by hidBillSlno, which must already hold the chosen
            ' bill's key when btnLoad posts back.
            dtPatBillMaster = billsBll.GetPatientBillMaster(hidBillSlno.Value)
            dtPatbillDetails = billsBll.GetPatientBillDetails(hidBillSlno.Value)

            If dtPatBillMaster.Rows.Count > 0 Then
                hidScheme.Value = dtPatBillMaster.Rows(0)("sc_code").ToString()
                txtDoctor.Value = dtPatBillMaster.Rows(0)("DOC_NAME").ToString()
                HidDocCode.Value = dtPatBillMaster.Rows(0)("DO_CODE").ToString()
                hidRPNO.Value = dtPatBillMaster.Rows(0)("RP_NO").ToString()
                lblBillNo.InnerText = hidRPNO.Value
                _genfun.RunScript(Me, "SetBillNo('" & lblBillNo.InnerText & "');", True)
                hidRPSLNO.Value = dtPatBillMaster.Rows(0)("RPC_SLNO").ToString()
                _genfun.RunScript(Me, " $('#divBillSearh').css('display','none');", False)
                ' RPC_CANCEL may be null. Only the exact value "C" marks a cancelled bill.
                If Not IsDBNull(dtPatBillMaster.Rows(0)("RPC_CANCEL")) Then
                    If dtPatBillMaster.Rows(0)("RPC_CANCEL") = "C" Then
                        _genfun.RunScript(Me, "$('#lblCancelled').show();", False)
                        btnDelete.Enabled = False
                        btSave.Enabled = False
                    End If
                End If
            Else

                ' An empty master row only triggers a warning. The detail rows are still bound
                ' below.
                _genfun.RunScript(Me, "ShowError('Warning', 'Patient id not valid');", True)
            End If

            dtHistory.Columns.Add("Slno")
            dtHistory.Columns.Add("Procedure")
            dtHistory.Columns.Add("ProcedureCode")
            dtHistory.Columns.Add("Doctor")
            dtHistory.Columns.Add("DoctorCode")
            dtHistory.Columns.Add("Units")
            dtHistory.Columns.Add("Rate")
            dtHistory.Columns.Add("Disc%")
            dtHistory.Columns.Add("DiscAmt")
            dtHistory.Columns.Add("NetAmt")
            dtHistory.Columns.Add("Co%")
            dtHistory.Columns.Add("CoPayAmt")
            dtHistory.Columns.Add("DiscAuth")
            dtHistory.Columns.Add("DiscAuthCode")
            dtHistory.Columns.Add("Insured")
            dtHistory.Columns.Add("ProMastSlNo")
            dtHistory.Columns.Add("Removed")
            dtHistory.Columns.Add("Saved")
            dtHistory.Columns.Add("Edited")
            dtHistory.Columns.Add("ItemSlno")
            dtHistory.Columns.Add("BMC_CNT")
            dtHistory.Columns.Add("PrevDiscAmount")
            With RptProcedReq
                dtHistory.Clear()
                ' Rows are added in the order GetPatientBillDetails returns them, with Slno
                ' numbered from 1.
                For i = 0 To dtPatbillDetails.Rows.Count - 1
                    itRow = dtHistory.NewRow
                    totalRecords = totalRecords + 1
                    itRow("Slno") = totalRecords

                    itRow("Procedure") = dtPatbillDetails.Rows(i)("PDC_DESC")
                    itRow("ProcedureCode") = dtPatbillDetails.Rows(i)("PD_CODE")

                    itRow("Doctor") = dtPatbillDetails.Rows(i)("DOC_NAME")
                    itRow("DoctorCode") = dtPatbillDetails.Rows(i)("DO_CODE")

                    itRow("Units") = dtPatbillDetails.Rows(i)("rpn_qty") 'cqty
                    itRow("Rate") = dtPatbillDetails.Rows(i)("rpn_rate") 'rate
                    itRow("Disc%") = dtPatbillDetails.Rows(i)("RPN_DISPER")
                    itRow("DiscAmt") = dtPatbillDetails.Rows(i)("RPN_DISAMT")
                    ' PrevDiscAmount records the discount as stored. SaveBilling uses it to tell
                    ' loaded lines from new ones in the discount-limit check.
                    itRow("PrevDiscAmount") = dtPatbillDetails.Rows(i)("RPN_DISAMT")
                    itRow("NetAmt") = dtPatbillDetails.Rows(i)("RPN_NETAMT")
                    itRow("Co%") = dtPatbillDetails.Rows(i)("RPN_COPAYMENTPER")
                    itRow("CoPayAmt") = dtPatbillDetails.Rows(i)("RPN_COPAYMENT")
                    itRow("DiscAuth") = dtPatbillDetails.Rows(i)("DAC_DESC") 'DiscAuthority
                    itRow("DiscAuthCode") = dtPatbillDetails.Rows(i)("DA_CODE")
                    itRow("Insured") = dtPatbillDetails.Rows(i)("RPC_SCHEME")
                    ' Loaded lines start as not saved, not removed and not edited, with ItemSlno
                    ' 0..n-1. DeleteRow therefore drops them outright, and AddRow numbers new
                    ' lines from n.
                    itRow("ProMastSlNo") = "0"
                    itRow("Removed") = "0"
                    itRow("Saved") = "0"
                    itRow("Edited") = "0"
                    itRow("ItemSlno") = i
                    itRow("BMC_CNT") = "0"

                    itemSlno = itRow("ItemSlno")
                    dtHistory.Rows.Add(itRow)
                Next
            End With
            ' Binding replaces every grid line with the loaded ones. GetAmount must follow the
            ' bind because it reads the new items.
            RptProcedReq.DataSource = dtHistory
            RptProcedReq.DataBind()
            GetAmount()
        Catch ex As Exception
            _genfun.AddToLogFile("Method : " & Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & _
                                                   " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Cancels the loaded bill after a chain of checks, each ending with a warning. The bill must
    ''' be loaded, entered as "B" (what SaveBilling writes), not cancelled, and on this counter's
    ''' BL_CODE. An "O" bill's visit must not be billed, and the day close must not be done. Every
    ''' detail must be Billed "N" with no refund. With FA posting on, the bill date must fall after
    ''' the last posted date.
    ''' </summary>
    Private Sub CancelBills()
        Dim billBll As New Cylaza.Mediware.CAS.Domain.CAProcedureBillingBLL
        Dim billDetDt As New DataTable
        Dim billList As New DataTable
        Dim genFun As New GenFunction
        Dim BLCode As System.String = ""
        Dim dt As DataTable
        Dim procedureBill As Cylaza.Mediware.CAS.Core.CAProcedureBillingDto
        Dim proced As New Cylaza.Mediware.CAS.Domain.CAProceduresBLL
        Dim proceBL As New Cylaza.Mediware.CAS.Domain.CAProceduresBLL
        Dim lastBookingDate As Date
        Dim isFAPosted As Boolean
        Dim curSysdate As Date
        Dim preparedDate As Date
        Dim formDate As Date
        Dim isBilled As Boolean
        Dim pstDate As Date
        Dim preparedString As String
        Dim strPostedDate As String
        Dim isDayCloseDone As Boolean
        Dim AdvFound As Boolean
        Dim Msg As String
        Dim noseqno As String
        Dim dtpaydetails As DataTable

        'bill CHECKS'
        Dim dtAdvanceDetails As DataTable
        Dim IseditDiscpermitted As Boolean = False
        Dim drAdvanceDetails As DataRow
        Dim dtBmcDeatils As DataTable
        Dim IsAllItemRefund As Boolean
        Dim msg1 As String = ""
        Dim remarks As String = ""
        dtpaydetails = New DataTable
        procedureBill = New Cylaza.Mediware.CAS.Core.CAProcedureBillingDto
        Try
            billDetDt = proceBL.GetPatientBillMaster(hidBillSlno.Value)
            dtBmcDeatils = proceBL.GetPatientBillDetails(hidBillSlno.Value)

            ' An empty master table means no bill is loaded. The entry and cancel flags are
            ' checked only when present.
            If Not billDetDt Is Nothing Then
                If billDetDt.Rows.Count > 0 Then
                    If Not (IsDBNull(billDetDt.Rows(0)("RPC_ENT"))) Then
                        If billDetDt.Rows(0)("RPC_ENT") <> "B" Then
                            genFun.RunScript(Me, "ShowError('Warning','Deletion not possible!.');", False)
                            Exit Sub
                        End If
                    End If
                    If Not (IsDBNull(billDetDt.Rows(0)("RPC_CANCEL"))) Then
                        If billDetDt.Rows(0)("RPC_CANCEL") = "C" Then
                            genFun.RunScript(Me, "ShowError('Warning','Bill already cancelled!.');", False)
                            Exit Sub
                        End If
                    End If
                Else
                    genFun.RunScript(Me, "ShowError('Warning','Please load the bill to cancel');", False)
                    Exit Sub
                End If
            End If
            dt = proced.GetCollPrint(Session("CACounterCode"))
            If Not dt Is Nothing Then
                If dt.Rows.Count > 0 Then
                    BLCode = dt.Rows(0)("BL_CODE").ToString()
                End If
            End If
            ' The bill can be cancelled only from a counter whose collection row carries the same
            ' BL_CODE as the bill.
            If Not IsDBNull(billDetDt.Rows(0)("BL_CODE")) Then
                If billDetDt.Rows(0)("BL_CODE") <> BLCode Then
                    genFun.RunScript(Me, "ShowError('Warning','Cannot delete!.');", False)
                    Exit Sub
                End If
            End If

            ' For "O" bills, the visit for the patient on hidBillDate is looked up, and
            ' GetVisitDetail decides whether it is already billed.
            If Not IsDBNull(billDetDt.Rows(0)("RPC_CACR")) Then
                If billDetDt.Rows(0)("RPC_CACR") = "O" Then
                    genFun.ConvertToDate(hidBillDate.Value, formDate, "dd/MM/yyyy")
                    noseqno = proced.CA_GetVisitNo(txtPatientID.Value, formDate)
                    isBilled = billBll.GetVisitDetail(noseqno)
                    If isBilled Then
                        genFun.RunScript(Me, "ShowError('Warning','Already Billed!.');", False)
                        Exit Sub
                    End If
                End If
            End If

            ' The day-close check runs only when the session holds a non-empty counter code.
            If Session("CACounterCode") <> "" Then
                isDayCloseDone = billBll.CheckDayClose(Session("CACounterCode"), hidBillSlno.Value)
                If isDayCloseDone Then
                    genFun.RunScript(Me, "ShowError('Warning','Deletion not possible!. Dayclose done.');", False)
                    Exit Sub
                End If
            End If

            If Not dtBmcDeatils Is Nothing Then
                ' The first detail line not marked Billed "N", or with a refund above zero, stops
                ' the cancellation.
                For Each drAdvanceDetails In dtBmcDeatils.Rows
                    If (drAdvanceDetails("Billed") = "N") Then
                    Else
                        genFun.RunScript(Me, "ShowError('Warning','Cannot delete!.Consolidate bill already made.');", False)
                        Exit Sub
                    End If
                    If Not (IsDBNull(drAdvanceDetails("RPN_REFUND"))) Then
                        If drAdvanceDetails("RPN_REFUND") > 0 Then
                            genFun.RunScript(Me, "ShowError('Warning','Cannot delete,Refund already  given.');", True)
                            Exit Sub
                        End If
                    End If
                Next
            End If

            ' GetPostedDate gives the last posted date, converted into curSysdate. When
            ' GetFAParamValue is true, a bill whose RPD_DATE falls on or before that day cannot be
            ' cancelled. For example, with the last posted day 10, a bill on day 10 is refused and
            ' one on day 11 goes ahead.
            lastBookingDate = billBll.GetPostedDate()
            isFAPosted = billBll.GetFAParamValue()
            genFun.ConvertToDate(lastBookingDate, curSysdate, "dd/MM/yyyy")
            'Check whether posted to FA or not the value of FA Prm and date
            If isFAPosted = True Then
                If Not IsDBNull(billDetDt.Rows(0)("RPD_DATE")) Then
                    preparedString = genFun.GetDateString(billDetDt.Rows(0)("RPD_DATE"), "dd/MM/yyyy hh:mm:ss tt")
                    genFun.ConvertToDate(preparedString, preparedDate, "dd/MM/yyyy hh:mm:ss tt")
                    If preparedDate.Date <= curSysdate Then
                        genFun.RunScript(Me, "ShowError('Warning','Cannot Delete Bill ,Already Posted into FA');", False)
                        Exit Sub
                    End If
                End If
            End If
            If Not IsDBNull(billDetDt.Rows(0)("RPN_NETAMT")) Then
                ' Net amount, date and user come from the stored master row, each only when not
                ' null.
                procedureBill.RPN_NETAMT = billDetDt.Rows(0)("RPN_NETAMT") 'netamount
            End If
            If Not IsDBNull(billDetDt.Rows(0)("RPD_DATE")) Then
                procedureBill.RPD_DATE = billDetDt.Rows(0)("RPD_DATE") 'date
            End If
            If Not IsDBNull(billDetDt.Rows(0)("US_CODE")) Then
                procedureBill.RPC_OSUSER = billDetDt.Rows(0)("US_CODE") 'Canceled user
            End If
            'For bill master
            procedureBill.CN_CODE = CType(HttpContext.Current.Session("CACounterCode"), System.String)
            ' The patient number comes from the search box txtId, and RPC_SLNO from hidBillSlno.
            procedureBill.PtNo = txtId.Value
            procedureBill.RPC_SLNO = hidBillSlno.Value
            If Not IsDBNull(billDetDt.Rows(0)("RP_NO")) Then
                procedureBill.RP_NO = billDetDt.Rows(0)("RP_NO")
            End If
            ' RPN_GROAMT takes the figure GetAmount put into lblNetAmt when the bill was loaded.
            If lblNetAmt.InnerText <> "" Then
                procedureBill.RPN_GROAMT = CType(lblNetAmt.InnerText, System.Decimal) 'Gross In Bill master Before refund
            End If

            ' On success the page switches to the cancelled state, as Load_PatientsBills does for
            ' a bill already marked "C".
            If billBll.CancelBills(procedureBill) = True Then

                genFun.RunScript(Me, "ShowError('Info','Bill Cancelled');", False)
                genFun.RunScript(Me, "$('#lblCancelled').show();", False)
                btnDelete.Enabled = False
                btSave.Enabled = False
            Else
                genFun.RunScript(Me, "ShowError('Warning','Bill Cancellation Failed.');", False)
            End If
        Catch ex As Exception
            genFun.AddToLogFile("Method : " & Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & _
                                                   " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try

    End Sub

    ''' <summary>
    ''' Cancellation is attempted only when the grid has lines, which a loaded bill provides.
    ''' </summary>
    Protected Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If Me.RptProcedReq.Items.Count > 0 Then
            Me.CancelBills()
        End If
    End Sub
End Class
