Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class casualty_caprocedurebilling_aspx
    Inherits Global.Casualty_CAProcedureBilling

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control75() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidFootRate"
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control76() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidRate"
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control77() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtDiscPercentage"
        ctrl.Value = "0.00"
        ctrl.MaxLength = 6
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numericOnly(event);")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_allocate4")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 100%; text-align: right;")
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control78() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidFootDiscPercentage"
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control79() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidDiscPercentage"
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control80() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtDiscAmount"
        ctrl.Value = "0.00"
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_allocate4")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 100%; text-align: right;")
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control81() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidFootDiscAmount"
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control82() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidDiscAmount"
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control83() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtNetAmount"
        ctrl.Value = "0.00"
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 100%; text-align: right;")
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control84() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidFootNetAmount"
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control85() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidNetAmount"
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control86() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtCoPaymentPerc"
        ctrl.Value = "0.00"
        ctrl.MaxLength = 6
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_allocate4")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numericOnly(event);")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 100%; text-align: right;")
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control87() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidFootCoPaymentPerc"
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control88() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidCoPaymentPerc"
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control89() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtCopaymentAmount"
        ctrl.Value = "0.00"
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 100%; text-align: right;")
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control90() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidFootCopaymentAmount"
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control91() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidCopaymentAmount"
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control92() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtDiscAuthority"
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return checkvalid()")
        ctrl.Value = ""
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_allocate4")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 100%;")
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control93() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidtxtFootDiscAuthority"
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control94() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidFootDiscAuthority"
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control95() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidDiscAuthorityCode"
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control96() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidFootDiscAuthorityCode"
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control97() As CheckBox
        Dim ctrl As New CheckBox()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkInsured"
        ctrl.Checked = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control98() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidFootInsured"
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control99() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidInsured"
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control100() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidFootItemSlno"
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control101() As ImageButton
        Dim ctrl As New ImageButton()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ImageUrl = "../Img/OK.png"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 1px")
        ctrl.CommandName = "AddRow"
        ctrl.CssClass = "NewButton"
        ctrl.ID = "imgAdd"
        ctrl.ToolTip = "Add Item"
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control102() As ImageButton
        Dim ctrl As New ImageButton()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ImageUrl = "../Img/Clear.png"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 1px")
        ctrl.CommandName = "ClearTxt"
        ctrl.CssClass = "NewButton"
        ctrl.ID = "ImageButton4"
        ctrl.ToolTip = "Clear"
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control62(ByVal __ctrl As Control)
        Dim control63 As HtmlInputText
        Dim control72, control73 As HtmlInputHidden
        Dim control74 As HtmlInputText
        Dim control75, control76 As HtmlInputHidden
        Dim control77 As HtmlInputText
        Dim control78, control79 As HtmlInputHidden
        Dim control80 As HtmlInputText
        Dim control81, control64, control82 As HtmlInputHidden
        Dim control83 As HtmlInputText
        Dim control84, control85 As HtmlInputHidden
        Dim control86 As HtmlInputText
        Dim control87, control88 As HtmlInputHidden
        Dim control89 As HtmlInputText
        Dim control90, control91, control65 As HtmlInputHidden
        Dim control92 As HtmlInputText
        Dim control93, control94, control95, control96 As HtmlInputHidden
        Dim control97 As CheckBox
        Dim control98, control99, control100 As HtmlInputHidden
        Dim control101 As ImageButton
        Dim control66 As HtmlInputHidden
        Dim control102 As ImageButton
        Dim control67 As HtmlInputText
        Dim control68, control69, control70 As HtmlInputHidden
        Dim control71 As HtmlInputText
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                <tr bgcolor=""#f0efef"">" & vbCrLf & "                                    <td style=""width: 1%;""></td>" & vbCrLf & "                                    <td style=""width: 10%;"">" & vbCrLf & "                                        "))
        control63 = __BuildControl__control63()
        parser.AddParsedSubObject(control63)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        control64 = __BuildControl__control64()
        parser.AddParsedSubObject(control64)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        control65 = __BuildControl__control65()
        parser.AddParsedSubObject(control65)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        control66 = __BuildControl__control66()
        parser.AddParsedSubObject(control66)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 5%;"">" & vbCrLf & "                                        "))
        control67 = __BuildControl__control67()
        parser.AddParsedSubObject(control67)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        control68 = __BuildControl__control68()
        parser.AddParsedSubObject(control68)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        control69 = __BuildControl__control69()
        parser.AddParsedSubObject(control69)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        control70 = __BuildControl__control70()
        parser.AddParsedSubObject(control70)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 2%;"">" & vbCrLf & "                                        "))
        control71 = __BuildControl__control71()
        parser.AddParsedSubObject(control71)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        control72 = __BuildControl__control72()
        parser.AddParsedSubObject(control72)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        control73 = __BuildControl__control73()
        parser.AddParsedSubObject(control73)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 2%;"">" & vbCrLf & "                                        "))
        control74 = __BuildControl__control74()
        parser.AddParsedSubObject(control74)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        control75 = __BuildControl__control75()
        parser.AddParsedSubObject(control75)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        control76 = __BuildControl__control76()
        parser.AddParsedSubObject(control76)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 2%;"">" & vbCrLf & "                                        "))
        control77 = __BuildControl__control77()
        parser.AddParsedSubObject(control77)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        control78 = __BuildControl__control78()
        parser.AddParsedSubObject(control78)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        control79 = __BuildControl__control79()
        parser.AddParsedSubObject(control79)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 2%;"">" & vbCrLf & "                                        "))
        control80 = __BuildControl__control80()
        parser.AddParsedSubObject(control80)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        control81 = __BuildControl__control81()
        parser.AddParsedSubObject(control81)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        control82 = __BuildControl__control82()
        parser.AddParsedSubObject(control82)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 2%;"">" & vbCrLf & "                                        "))
        control83 = __BuildControl__control83()
        parser.AddParsedSubObject(control83)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        control84 = __BuildControl__control84()
        parser.AddParsedSubObject(control84)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        control85 = __BuildControl__control85()
        parser.AddParsedSubObject(control85)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 2%;"">" & vbCrLf & "                                        "))
        control86 = __BuildControl__control86()
        parser.AddParsedSubObject(control86)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        control87 = __BuildControl__control87()
        parser.AddParsedSubObject(control87)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        control88 = __BuildControl__control88()
        parser.AddParsedSubObject(control88)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 2%;"">" & vbCrLf & "                                        "))
        control89 = __BuildControl__control89()
        parser.AddParsedSubObject(control89)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        control90 = __BuildControl__control90()
        parser.AddParsedSubObject(control90)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        control91 = __BuildControl__control91()
        parser.AddParsedSubObject(control91)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 5%;"">" & vbCrLf & "                                        "))
        control92 = __BuildControl__control92()
        parser.AddParsedSubObject(control92)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        control93 = __BuildControl__control93()
        parser.AddParsedSubObject(control93)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        control94 = __BuildControl__control94()
        parser.AddParsedSubObject(control94)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        control95 = __BuildControl__control95()
        parser.AddParsedSubObject(control95)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        control96 = __BuildControl__control96()
        parser.AddParsedSubObject(control96)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""text-align: center;"">" & vbCrLf & "                                        "))
        control97 = __BuildControl__control97()
        parser.AddParsedSubObject(control97)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        control98 = __BuildControl__control98()
        parser.AddParsedSubObject(control98)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        control99 = __BuildControl__control99()
        parser.AddParsedSubObject(control99)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td class='' style=""width: 1%; text-align: center;"">" & vbCrLf & "                                        "))
        control100 = __BuildControl__control100()
        parser.AddParsedSubObject(control100)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        control101 = __BuildControl__control101()
        parser.AddParsedSubObject(control101)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td class='' style=""width: 1%; text-align: center;"">" & vbCrLf & "                                        "))
        control102 = __BuildControl__control102()
        parser.AddParsedSubObject(control102)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                                </tbody> </table>" & vbCrLf & "                            "))
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControlRptProcedReq() As Repeater
        Dim ctrl As New Repeater()
        RptProcedReq = ctrl
        ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control8))
        ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control9))
        ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control62))
        ctrl.ID = "RptProcedReq"
        ctrl.Visible = True
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlBillingGridDiv() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        BillingGridDiv = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "BillingGridDiv"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "LGShadow LGBorder")
        Dim repeater As Repeater
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        repeater = __BuildControlRptProcedReq()
        parser.AddParsedSubObject(repeater)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlhdnChanged() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hdnChanged = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnChanged"
        Return ctrl
    End Function
End Class
End Namespace
