Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    Partial Public Class casualty_caprocedurebilling_aspx
        Inherits Global.Casualty_CAProcedureBilling

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnNetAmount() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hdnNetAmount = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnNetAmount"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidPrintBill() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidPrintBill = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidPrintBill"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtNew() As Button
            Dim ctrl As Button = New Button()
            Me.btNew = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btNew"
            ctrl.CssClass = "NewButton"
            ctrl.Text = " New "
            ctrl.ToolTip = "New Bill"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "margin-right: 5px")
            ctrl.Visible = False
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtEdit() As Button
            Dim ctrl As Button = New Button()
            Me.btEdit = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btEdit"
            ctrl.CssClass = "NewButton"
            ctrl.Text = " Edit "
            ctrl.ToolTip = "Edit Bill"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "margin-right: 5px")
            ctrl.Visible = False
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtCancel() As Button
            Dim ctrl As Button = New Button()
            Me.btCancel = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btCancel"
            ctrl.CssClass = "NewButton"
            ctrl.Text = " Clear "
            ctrl.ToolTip = "Clear"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "margin-right: 5px")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnDelete() As Button
            Dim ctrl As Button = New Button()
            Me.btnDelete = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnDelete"
            ctrl.CssClass = "NewButton"
            ctrl.Text = " Cancel "
            ctrl.ToolTip = "Cancel Bill"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtSave() As Button
            Dim ctrl As Button = New Button()
            Me.btSave = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btSave"
            ctrl.CssClass = "NewButton"
            ctrl.Text = " Save "
            ctrl.ToolTip = "Save [Alt+S]"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "margin-right: 5px; width: 100px;")
            ctrl.UseSubmitBehavior = False
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnPrint() As Button
            Dim ctrl As Button = New Button()
            Me.btnPrint = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnPrint"
            ctrl.CssClass = "NewButton"
            ctrl.Text = " Print "
            ctrl.ToolTip = "Print [Alt+P]"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "margin-right: 5px; display: none")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlCloseButton() As Button
            Dim ctrl As Button = New Button()
            Me.CloseButton = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "CloseButton"
            ctrl.CssClass = "NewButton"
            ctrl.Text = " Close "
            ctrl.ToolTip = "Close window"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "margin-right: 40px")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnisadv() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hdnisadv = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnisadv"
            ctrl.Value = ""
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldivadvance() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.divadvance = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "divadvance"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: none;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtSearch() As HtmlInputButton
            Dim ctrl As HtmlInputButton = New HtmlInputButton()
            Me.btSearch = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "btSearch"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: none;")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control6(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div class=""Clear"" style=""margin-top: 10px;"" />" & vbCrLf & "                    <!-- Custom Data Informations !--->" & vbCrLf & "                    <!-- Patient Informations !--->" & vbCrLf & "                    "))
            Dim patientDataDiv As HtmlGenericControl = Me.__BuildControlPatientDataDiv()
            parser.AddParsedSubObject(patientDataDiv)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4324, 277, True))
            Dim patientPayableLabel As HtmlGenericControl = Me.__BuildControllblPatientPayable()
            parser.AddParsedSubObject(patientPayableLabel)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4601, 267, True))
            Dim netAmtLabel As HtmlGenericControl = Me.__BuildControllblNetAmt()
            parser.AddParsedSubObject(netAmtLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>Credit Amount" & vbCrLf & "                                    "))
            Dim creditAmtLabel As HtmlGenericControl = Me.__BuildControllblCreditAmt()
            parser.AddParsedSubObject(creditAmtLabel)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4868, 504, True))
            Dim cancelledLabel As HtmlGenericControl = Me.__BuildControllblCancelled()
            parser.AddParsedSubObject(cancelledLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        </table>" & vbCrLf & vbCrLf & "                    </div>" & vbCrLf & vbCrLf & "                    "))
            Dim control7 As HtmlGenericControl = Me.__BuildControl__control7()
            parser.AddParsedSubObject(control7)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(5372, 1394, True))
            Dim grossLabel As HtmlGenericControl = Me.__BuildControllblGross()
            parser.AddParsedSubObject(grossLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            Dim discountLabel As HtmlGenericControl = Me.__BuildControllblDiscount()
            parser.AddParsedSubObject(discountLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            Dim netLabel As HtmlGenericControl = Me.__BuildControllblNet()
            parser.AddParsedSubObject(netLabel)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(6766, 314, False))
            Dim nonInsuredLabel As HtmlGenericControl = Me.__BuildControllblNonInsured()
            parser.AddParsedSubObject(nonInsuredLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            Dim coPaymentLabel As HtmlGenericControl = Me.__BuildControllblCoPayment()
            parser.AddParsedSubObject(coPaymentLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""display: none"">" & vbCrLf & "                                    "))
            Dim deductLabel As HtmlGenericControl = Me.__BuildControllblDuduct()
            parser.AddParsedSubObject(deductLabel)
            parser.AddParsedSubObject(New LiteralControl("<span style=""font-size: 18px; font-weight: bold; color: rgb(8, 169, 245);"">=</span>" & vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""display: none"">" & vbCrLf & "                                    "))
            Dim advanceLabel As HtmlGenericControl = Me.__BuildControllblAdvance()
            parser.AddParsedSubObject(advanceLabel)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7080, 313, True))
            Dim patientPayLabel As HtmlGenericControl = Me.__BuildControllblPatientPay()
            parser.AddParsedSubObject(patientPayLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            Dim creditAmountLabel As HtmlGenericControl = Me.__BuildControllblCreditAmount()
            parser.AddParsedSubObject(creditAmountLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        </table>" & vbCrLf & "                    </div>" & vbCrLf & "                    <!-- Billing Grid Information !--->" & vbCrLf & "                    "))
            Dim billingGridDiv As HtmlGenericControl = Me.__BuildControlBillingGridDiv()
            parser.AddParsedSubObject(billingGridDiv)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7393, 294, True))
            Dim changedHidden As HtmlInputHidden = Me.__BuildControlhdnChanged()
            parser.AddParsedSubObject(changedHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim netAmountHidden As HtmlInputHidden = Me.__BuildControlhdnNetAmount()
            parser.AddParsedSubObject(netAmountHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim printBillHidden As HtmlInputHidden = Me.__BuildControlhidPrintBill()
            parser.AddParsedSubObject(printBillHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim newButton As Button = Me.__BuildControlbtNew()
            parser.AddParsedSubObject(newButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim editButton As Button = Me.__BuildControlbtEdit()
            parser.AddParsedSubObject(editButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim clearButton As Button = Me.__BuildControlbtCancel()
            parser.AddParsedSubObject(clearButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim deleteButton As Button = Me.__BuildControlbtnDelete()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim saveButton As Button = Me.__BuildControlbtSave()
            parser.AddParsedSubObject(saveButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim printButton As Button = Me.__BuildControlbtnPrint()
            parser.AddParsedSubObject(printButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim closeBtn As Button = Me.__BuildControlCloseButton()
            parser.AddParsedSubObject(closeBtn)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        " & vbCrLf & "                    </div>" & vbCrLf & "                    "))
            Dim isAdvanceHidden As HtmlInputHidden = Me.__BuildControlhdnisadv()
            parser.AddParsedSubObject(isAdvanceHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim advanceDiv As HtmlGenericControl = Me.__BuildControldivadvance()
            parser.AddParsedSubObject(advanceDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim searchButton As HtmlInputButton = Me.__BuildControlbtSearch()
            parser.AddParsedSubObject(searchButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control104() As AsyncPostBackTrigger
            Dim trigger As AsyncPostBackTrigger = New AsyncPostBackTrigger()
            trigger.ControlID = "btSearch"
            trigger.EventName = "ServerClick"
            Return trigger
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control103(ByVal __ctrl As UpdatePanelTriggerCollection)
            Dim trigger As AsyncPostBackTrigger = Me.__BuildControl__control104()
            __ctrl.Add(trigger)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlUpdatePanel1() As UpdatePanel
            Dim ctrl As UpdatePanel = New UpdatePanel()
            Me.UpdatePanel1 = ctrl
            ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control6))
            ctrl.ID = "UpdatePanel1"
            Me.__BuildControl__control103(ctrl.Triggers)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtId() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            Me.txtId = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtId"
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            ctrl.Name = "txtId"
            ctrl.MaxLength = 10
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtDate() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            Me.txtDate = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtDate"
            ctrl.Name = "txtDate"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtBillno() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            Me.txtBillno = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtBillno"
            ctrl.Name = "txtBillno"
            ctrl.MaxLength = 10
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnShow() As Button
            Dim ctrl As Button = New Button()
            Me.btnShow = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnShow"
            ctrl.CssClass = "NewButton"
            ctrl.Text = " Show"
            ctrl.ToolTip = "Show"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnLoad() As Button
            Dim ctrl As Button = New Button()
            Me.btnLoad = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnLoad"
            ctrl.CssClass = "NewButton"
            ctrl.Text = " Load"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidBillSlno() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidBillSlno = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidBillSlno"
            ctrl.Name = "hidBillSlno"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidBillDate() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidBillDate = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidBillDate"
            ctrl.Name = "hidBillDate"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidRPNO() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidRPNO = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidRPNO"
            ctrl.Value = ""
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidRPSLNO() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidRPSLNO = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidRPSLNO"
            ctrl.Value = ""
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control106(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7687, 1512, True))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control108() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                <tr>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        ")
            ctrl.SetStaticString(1, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control108
            Return ctrl
        End Function

        Public Sub __DataBind__control108(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(Container.ItemIndex + 1, System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control109() As Label
            Dim ctrl As Label = New Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblDOCNAME"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control109
            Return ctrl
        End Function

        Public Sub __DataBinding__control109(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As Label = CType(sender, Label)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Text = System.Convert.ToString(Container.DataItem("BLC_ALIAS"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control110() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            ctrl.ID = "rptDoctorCode"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "BillSlno")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control110
            Return ctrl
        End Function

        Public Sub __DataBinding__control110(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("RPC_SLNO"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control111() As Label
            Dim ctrl As Label = New Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtPriority"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control111
            Return ctrl
        End Function

        Public Sub __DataBinding__control111(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As Label = CType(sender, Label)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Text = System.Convert.ToString(Container.DataItem("RP_NO"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control112() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            ctrl.ID = "hidtxtPriority"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "BillSlno")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control112
            Return ctrl
        End Function

        Public Sub __DataBinding__control112(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("RP_NO"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control113() As Label
            Dim ctrl As Label = New Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label6"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control113
            Return ctrl
        End Function

        Public Sub __DataBinding__control113(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As Label = CType(sender, Label)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Text = System.Convert.ToString(Format(Container.DataItem("RPD_DATE"), "dd/MM/yyyy"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub
    End Class
End Namespace
