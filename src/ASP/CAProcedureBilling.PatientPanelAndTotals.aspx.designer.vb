Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class casualty_caprocedurebilling_aspx
    Inherits Global.Casualty_CAProcedureBilling

    <DebuggerNonUserCode()>
    Private Function __BuildControlPatientDataDiv() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        Me.PatientDataDiv = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "PatientDataDiv"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "LGShadow LGBorder")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim divPatControl As HtmlGenericControl = __BuildControlDivPat()
        parser.AddParsedSubObject(divPatControl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 333, True))
        Dim salutationText As HtmlInputText = __BuildControltxtSalutation()
        parser.AddParsedSubObject(salutationText)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Dim salutationHidden As HtmlInputHidden = __BuildControlhidSalutation()
        parser.AddParsedSubObject(salutationHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Dim patientNameText As HtmlInputText = __BuildControltxtPatientName()
        parser.AddParsedSubObject(patientNameText)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(333, 299, True))
        Dim typeText As HtmlInputText = __BuildControltxtType()
        parser.AddParsedSubObject(typeText)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Dim nationalityHidden As HtmlInputHidden = __BuildControlhidNationality()
        parser.AddParsedSubObject(nationalityHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    Patient Type" & vbCrLf & "                                "))
        Dim patientTypeText As HtmlInputText = __BuildControltxtPatientType()
        parser.AddParsedSubObject(patientTypeText)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Dim patientTypeHidden As HtmlInputHidden = __BuildControlhidPatientType()
        parser.AddParsedSubObject(patientTypeHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Dim schemeHidden As HtmlInputHidden = __BuildControlhidScheme()
        parser.AddParsedSubObject(schemeHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Dim insSlnoHidden As HtmlInputHidden = __BuildControlhidInsslno()
        parser.AddParsedSubObject(insSlnoHidden)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(632, 325, True))
        Dim clientText As HtmlInputText = __BuildControltxtClient()
        parser.AddParsedSubObject(clientText)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Dim clientHidden As HtmlInputHidden = __BuildControlhidClient()
        parser.AddParsedSubObject(clientHidden)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(957, 296, True))
        Dim doctorText As HtmlInputText = __BuildControltxtDoctor()
        parser.AddParsedSubObject(doctorText)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Dim docCodeHidden As HtmlInputHidden = __BuildControlHidDocCode()
        parser.AddParsedSubObject(docCodeHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        </table>" & vbCrLf & "                    "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblPatientPayable() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("label")
        Me.lblPatientPayable = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "lblPatientPayable"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            0.00" & vbCrLf & "                        "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblNetAmt() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("label")
        Me.lblNetAmt = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "lblNetAmt"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "BGValue")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        0.00"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblCreditAmt() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("label")
        Me.lblCreditAmt = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "lblCreditAmt"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "BGValue")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        0.00"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblCancelled() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("label")
        Me.lblCancelled = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "lblCancelled"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "BGValue")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "color: red; font-size: 31px; display: none;")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        Cancelled    " & vbCrLf & "                                    "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblinsurname() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("label")
        Me.lblinsurname = ctrl
        ctrl.ID = "lblinsurname"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "InsValue")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-top: 200px; margin-left: 100px;")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidCreditAmount() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        Me.hidCreditAmount = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidCreditAmount"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCreditLimtMsg() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        Me.CreditLimtMsg = ctrl
        ctrl.ID = "CreditLimtMsg"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "font-weight: bold; float: right; width: auto; color: red; border: 1px solid black; margin-right: 10px; margin-top: 5px; padding: 3px;")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        Dim creditAmountHidden As HtmlInputHidden = __BuildControlhidCreditAmount()
        parser.AddParsedSubObject(creditAmountHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: auto; float: right; margin-top: 9%;")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        " & vbCrLf & "                        "))
        Dim insurNameLabel As HtmlGenericControl = __BuildControllblinsurname()
        parser.AddParsedSubObject(insurNameLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim creditLimitDiv As HtmlGenericControl = __BuildControlCreditLimtMsg()
        parser.AddParsedSubObject(creditLimitDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblGross() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("label")
        Me.lblGross = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "lblGross"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "BBValue")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        0.00"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblDiscount() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("label")
        Me.lblDiscount = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "lblDiscount"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "BBValue")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        0.00"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblNet() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("label")
        Me.lblNet = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "lblNet"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "BBValue")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        0.00"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblNonInsured() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("label")
        Me.lblNonInsured = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "lblNonInsured"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "BBValue")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        0.00"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblCoPayment() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("label")
        Me.lblCoPayment = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "lblCoPayment"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "BBValue")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        0.00"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblDuduct() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("label")
        Me.lblDuduct = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "lblDuduct"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "BBValue")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        0.00"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblAdvance() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("label")
        Me.lblAdvance = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "lblAdvance"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "BBValue")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        0.00"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblPatientPay() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("label")
        Me.lblPatientPay = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "lblPatientPay"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "BBValue")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        0.00"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblCreditAmount() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("label")
        Me.lblCreditAmount = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "lblCreditAmount"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "BBValue")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        0.00"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control8(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1253, 3071, True))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As DataBoundLiteralControl
        Dim ctrl As New DataBoundLiteralControl(2, 1)
        ctrl.SetStaticString(0, vbCrLf & "                                        ")
        ctrl.SetStaticString(1, vbCrLf & "                                    ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control13
        Return ctrl
    End Function

    Public Sub __DataBind__control13(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, System.Convert.ToString(container.DataItem("Slno"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("style", "width: 1%;")
        Dim literal As DataBoundLiteralControl = __BuildControl__control13()
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literal)
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As DataBoundLiteralControl
        Dim ctrl As New DataBoundLiteralControl(2, 1)
        ctrl.SetStaticString(0, vbCrLf & "                                        ")
        ctrl.SetStaticString(1, vbCrLf & "                                    ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control15
        Return ctrl
    End Function

    Public Sub __DataBind__control15(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, System.Convert.ToString(container.DataItem("Procedure"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("style", "width: 10%;")
        CType(cell, IAttributeAccessor).SetAttribute("class", "fixedtable")
        Dim literal As DataBoundLiteralControl = __BuildControl__control15()
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literal)
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As DataBoundLiteralControl
        Dim ctrl As New DataBoundLiteralControl(2, 1)
        ctrl.SetStaticString(0, vbCrLf & "                                        ")
        ctrl.SetStaticString(1, vbCrLf & "                                    ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control17
        Return ctrl
    End Function

    Public Sub __DataBind__control17(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, System.Convert.ToString(container.DataItem("Doctor"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("style", "width: 5%;")
        CType(cell, IAttributeAccessor).SetAttribute("class", "fixedtable")
        Dim literal As DataBoundLiteralControl = __BuildControl__control17()
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literal)
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As DataBoundLiteralControl
        Dim ctrl As New DataBoundLiteralControl(2, 1)
        ctrl.SetStaticString(0, vbCrLf & "                                        ")
        ctrl.SetStaticString(1, vbCrLf & "                                    ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control19
        Return ctrl
    End Function

    Public Sub __DataBind__control19(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, System.Convert.ToString(container.DataItem("Units"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("style", "width: 2%; text-align: right;")
        Dim literal As DataBoundLiteralControl = __BuildControl__control19()
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literal)
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As DataBoundLiteralControl
        Dim ctrl As New DataBoundLiteralControl(2, 1)
        ctrl.SetStaticString(0, vbCrLf & "                                        ")
        ctrl.SetStaticString(1, vbCrLf & "                                    ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control21
        Return ctrl
    End Function

    Public Sub __DataBind__control21(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, System.Convert.ToString(container.DataItem("Rate"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("style", "width: 2%; text-align: right;")
        Dim literal As DataBoundLiteralControl = __BuildControl__control21()
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literal)
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As DataBoundLiteralControl
        Dim ctrl As New DataBoundLiteralControl(2, 1)
        ctrl.SetStaticString(0, vbCrLf & "                                        ")
        ctrl.SetStaticString(1, vbCrLf & "                                    ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control23
        Return ctrl
    End Function

    Public Sub __DataBind__control23(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, System.Convert.ToString(container.DataItem("Disc%"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("style", "width: 2%; text-align: right;")
        Dim literal As DataBoundLiteralControl = __BuildControl__control23()
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literal)
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As DataBoundLiteralControl
        Dim ctrl As New DataBoundLiteralControl(2, 1)
        ctrl.SetStaticString(0, vbCrLf & "                                        ")
        ctrl.SetStaticString(1, vbCrLf & "                                    ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control25
        Return ctrl
    End Function

End Class
End Namespace
