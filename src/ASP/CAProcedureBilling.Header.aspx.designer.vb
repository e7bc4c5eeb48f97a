Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Partial Public Class casualty_caprocedurebilling_aspx
        Inherits Global.Casualty_CAProcedureBilling

        Private Shared __initialized As Boolean

        Private Shared __stringResource As Object

        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Casualty/CAProcedureBilling.aspx"
            If Not casualty_caprocedurebilling_aspx.__initialized Then
                casualty_caprocedurebilling_aspx.__stringResource = Me.ReadStringResource()
                Dim dependencies(1) As String
                dependencies(0) = "~/Casualty/CAProcedureBilling.aspx"
                dependencies(1) = "~/Casualty/CAProcedureBilling.aspx.vb"
                casualty_caprocedurebilling_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                casualty_caprocedurebilling_aspx.__initialized = True
            End If
            Me.Server.ScriptTimeout = 30000000
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim ctrl As ScriptManager = New ScriptManager()
            Me.ScriptManager1 = ctrl
            ctrl.ID = "ScriptManager1"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div class=""divNormalMessage"">" & vbCrLf & "                        Processing.. Please Wait..." & vbCrLf & "                    </div>" & vbCrLf & "                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldivLoadMessage() As UpdateProgress
            Dim ctrl As UpdateProgress = New UpdateProgress()
            Me.divLoadMessage = ctrl
            ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control2))
            ctrl.ID = "divLoadMessage"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "O"
            item.Text = "OP"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "I"
            item.Text = "IP"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As ListItem
            Dim item As ListItem = New ListItem()
            item.Value = "T"
            item.Text = "OUT"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlSelType() As HtmlSelect
            Dim ctrl As HtmlSelect = New HtmlSelect()
            Me.SelType = ctrl
            ctrl.ID = "SelType"
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "display: none;")
            Dim optionOP As ListItem = Me.__BuildControl__control3()
            Dim optionIP, optionOut As ListItem
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(optionOP)
            optionIP = Me.__BuildControl__control4()
            parser.AddParsedSubObject(optionIP)
            optionOut = Me.__BuildControl__control5()
            parser.AddParsedSubObject(optionOut)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdipno() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hdipno = ctrl
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdipno"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdptype() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hdptype = ctrl
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdptype"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdptno() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hdptno = ctrl
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdptno"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPatientID() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            Me.txtPatientID = ctrl
            ctrl.Name = "txtPatientID"
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtPatientID"
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "width: 120px; height: 20px;")
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("autofocus", "")
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdbmcslno() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hdbmcslno = ctrl
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdbmcslno"
            ctrl.Value = ""
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdfrom() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hdfrom = ctrl
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdfrom"
            ctrl.Value = ""
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdvisitslno() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hdvisitslno = ctrl
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdvisitslno"
            ctrl.Value = ""
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnopcslno() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hdnopcslno = ctrl
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnopcslno"
            ctrl.Value = ""
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnopno() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hdnopno = ctrl
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnopno"
            ctrl.Value = ""
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnconsoleedit() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hdnconsoleedit = ctrl
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnconsoleedit"
            ctrl.Value = ""
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnupdated() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hdnupdated = ctrl
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnupdated"
            ctrl.Value = "0"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnarcancel() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hdnarcancel = ctrl
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnarcancel"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnMode() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hdnMode = ctrl
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnMode"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhiddiscamt() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hiddiscamt = ctrl
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hiddiscamt"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhiddeduct() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hiddeduct = ctrl
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hiddeduct"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidcopayamt() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidcopayamt = ctrl
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidcopayamt"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidadvance() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidadvance = ctrl
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidadvance"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidpatientpayment() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidpatientpayment = ctrl
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidpatientpayment"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidcredit() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidcredit = ctrl
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidcredit"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidgross() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidgross = ctrl
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidgross"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidnoninsured() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidnoninsured = ctrl
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidnoninsured"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlHidCrLmtPntNo() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.HidCrLmtPntNo = ctrl
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "HidCrLmtPntNo"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblBillingSerial() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
            Me.lblBillingSerial = ctrl
            ctrl.ID = "lblBillingSerial"
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "background-color: rgb(249, 241, 200);")
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "HValue")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblBillNo() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
            Me.lblBillNo = ctrl
            ctrl.ID = "lblBillNo"
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "HighlightValue")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblBillDate() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
            Me.lblBillDate = ctrl
            ctrl.ID = "lblBillDate"
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "HValue")
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "background-color: rgb(249, 241, 200);")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDivPat() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.DivPat = ctrl
            ctrl.ID = "DivPat"
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "display: none;")
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "LGShadow LGBorder")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtSalutation() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            Me.txtSalutation = ctrl
            ctrl.Name = "txtSalutation"
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtSalutation"
            ctrl.Disabled = True
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "width: 50px; height: 16px;")
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidSalutation() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidSalutation = ctrl
            ctrl.ID = "hidSalutation"
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPatientName() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            Me.txtPatientName = ctrl
            ctrl.Name = "txtPatientName"
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            ctrl.ID = "txtPatientName"
            ctrl.Disabled = True
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "width: 75%; height: 16px;")
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtType() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            Me.txtType = ctrl
            ctrl.Name = "txtType "
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtType"
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            ctrl.Disabled = True
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "width: 20.6%; height: 16px;")
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            ctrl.Value = "OP-Credit"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidNationality() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidNationality = ctrl
            ctrl.ID = "hidNationality"
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPatientType() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            Me.txtPatientType = ctrl
            ctrl.Name = "txtPatientType"
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtPatientType"
            ctrl.Disabled = True
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "width: 51%; height: 16px;")
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidPatientType() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidPatientType = ctrl
            ctrl.ID = "hidPatientType"
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidScheme() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidScheme = ctrl
            ctrl.ID = "hidScheme"
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidInsslno() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidInsslno = ctrl
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidInsslno"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtClient() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            Me.txtClient = ctrl
            ctrl.Name = "txtClient"
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtClient"
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "width: 88.5%; height: 16px;")
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            ctrl.Disabled = True
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidClient() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidClient = ctrl
            ctrl.ID = "hidClient"
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtDoctor() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            Me.txtDoctor = ctrl
            ctrl.Name = "txtDoctor"
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtDoctor"
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "width: 88%; height: 16px;")
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlHidDocCode() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.HidDocCode = ctrl
            ctrl.ID = "HidDocCode"
            ctrl.Name = "HidDocCode"
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            Return ctrl
        End Function

    End Class

End Namespace
