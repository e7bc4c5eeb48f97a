Namespace ASP
    Partial Public Class casualty_caprocedurebilling_aspx
        Inherits Global.Casualty_CAProcedureBilling

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control114() As System.Web.UI.WebControls.Label
            Dim target As New System.Web.UI.WebControls.Label()
            target.TemplateControl = Me
            target.ApplyStyleSheetSkin(Me)
            target.ID = "Label1"
            AddHandler target.DataBinding, AddressOf __DataBinding__control114
            Return target
        End Function

        Public Sub __DataBinding__control114(sender As Object, e As EventArgs)
            Dim target As System.Web.UI.WebControls.Label = CType(sender, System.Web.UI.WebControls.Label)
            Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            target.Text = Convert.ToString(IIf(Container.DataItem("RPC_CACR") = "O", "Op-Credit", IIf(Container.DataItem("RPC_CACR") = "C", "Cash", IIf(Container.DataItem("RPC_CACR") = "M", "Complimentary", IIf(Container.DataItem("RPC_CACR") = "R", "Credit", "")))), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control115() As System.Web.UI.WebControls.Label
            Dim target As New System.Web.UI.WebControls.Label()
            target.TemplateControl = Me
            target.ApplyStyleSheetSkin(Me)
            target.ID = "Label2"
            AddHandler target.DataBinding, AddressOf __DataBinding__control115
            Return target
        End Function

        Public Sub __DataBinding__control115(sender As Object, e As EventArgs)
            Dim target As System.Web.UI.WebControls.Label = CType(sender, System.Web.UI.WebControls.Label)
            Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            target.Text = Convert.ToString(Container.DataItem("PT_NO"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control116() As System.Web.UI.WebControls.Label
            Dim target As New System.Web.UI.WebControls.Label()
            target.TemplateControl = Me
            target.ApplyStyleSheetSkin(Me)
            target.ID = "Label3"
            AddHandler target.DataBinding, AddressOf __DataBinding__control116
            Return target
        End Function

        Public Sub __DataBinding__control116(sender As Object, e As EventArgs)
            Dim target As System.Web.UI.WebControls.Label = CType(sender, System.Web.UI.WebControls.Label)
            Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            target.Text = Convert.ToString(Container.DataItem("PTC_PTNAME"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control117() As System.Web.UI.WebControls.Label
            Dim target As New System.Web.UI.WebControls.Label()
            target.TemplateControl = Me
            target.ApplyStyleSheetSkin(Me)
            target.ID = "Label4"
            AddHandler target.DataBinding, AddressOf __DataBinding__control117
            Return target
        End Function

        Public Sub __DataBinding__control117(sender As Object, e As EventArgs)
            Dim target As System.Web.UI.WebControls.Label = CType(sender, System.Web.UI.WebControls.Label)
            Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            target.Text = Convert.ToString(Container.DataItem("RPN_NETAMT"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control118() As System.Web.UI.WebControls.Label
            Dim target As New System.Web.UI.WebControls.Label()
            target.TemplateControl = Me
            target.ApplyStyleSheetSkin(Me)
            target.ID = "Label5"
            AddHandler target.DataBinding, AddressOf __DataBinding__control118
            Return target
        End Function

        Public Sub __DataBinding__control118(sender As Object, e As EventArgs)
            Dim target As System.Web.UI.WebControls.Label = CType(sender, System.Web.UI.WebControls.Label)
            Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            target.Text = Convert.ToString(Container.DataItem("usc_name"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control119() As System.Web.UI.HtmlControls.HtmlInputCheckBox
            Dim target As New System.Web.UI.HtmlControls.HtmlInputCheckBox()
            target.TemplateControl = Me
            CType(target, System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
            target.ID = "chkCancel"
            target.Disabled = True
            AddHandler target.DataBinding, AddressOf __DataBinding__control119
            Return target
        End Function

        Public Sub __DataBinding__control119(sender As Object, e As EventArgs)
            Dim target As System.Web.UI.HtmlControls.HtmlInputCheckBox = CType(sender, System.Web.UI.HtmlControls.HtmlInputCheckBox)
            Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            target.Checked = CBool(IIf(Container.DataItem("RPC_CANCEL") = "C", True, False))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control107(__ctrl As System.Web.UI.Control)
            Dim boundLiteral As System.Web.UI.DataBoundLiteralControl = __BuildControl__control108()
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(boundLiteral)
            Dim codeLabel As System.Web.UI.WebControls.Label = __BuildControl__control109()
            parser.AddParsedSubObject(codeLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))
            Dim billSlnoHidden As System.Web.UI.HtmlControls.HtmlInputHidden = __BuildControl__control110()
            parser.AddParsedSubObject(billSlnoHidden)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))
            Dim billNoLabel As System.Web.UI.WebControls.Label = __BuildControl__control111()
            parser.AddParsedSubObject(billNoLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))
            Dim billNoHidden As System.Web.UI.HtmlControls.HtmlInputHidden = __BuildControl__control112()
            parser.AddParsedSubObject(billNoHidden)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))
            Dim billDateLabel As System.Web.UI.WebControls.Label = __BuildControl__control113()
            parser.AddParsedSubObject(billDateLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))
            Dim billTypeLabel As System.Web.UI.WebControls.Label = __BuildControl__control114()
            parser.AddParsedSubObject(billTypeLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))
            Dim patientNoLabel As System.Web.UI.WebControls.Label = __BuildControl__control115()
            parser.AddParsedSubObject(patientNoLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))
            Dim patientNameLabel As System.Web.UI.WebControls.Label = __BuildControl__control116()
            parser.AddParsedSubObject(patientNameLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td align=""right"">" & vbCrLf & "                                        "))
            Dim netAmountLabel As System.Web.UI.WebControls.Label = __BuildControl__control117()
            parser.AddParsedSubObject(netAmountLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))
            Dim cashierLabel As System.Web.UI.WebControls.Label = __BuildControl__control118()
            parser.AddParsedSubObject(cashierLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))
            Dim cancelCheckBox As System.Web.UI.HtmlControls.HtmlInputCheckBox = __BuildControl__control119()
            parser.AddParsedSubObject(cancelCheckBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control120(__ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                </tbody> </table>" & vbCrLf & "                            "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlrptBills() As System.Web.UI.WebControls.Repeater
            Dim repeater As New System.Web.UI.WebControls.Repeater()
            rptBills = repeater
            repeater.TemplateControl = Me
            repeater.HeaderTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control106))
            repeater.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control107))
            repeater.FooterTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control120))
            repeater.ID = "rptBills"
            Return repeater
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control105(__ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    <table style=""float: left; width: 10%; margin-top: 25px;"">" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td style='font-weight: bold'>" & vbCrLf & "                                "))
            Dim showButton As System.Web.UI.WebControls.Button = __BuildControlbtnShow()
            parser.AddParsedSubObject(showButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                "))
            Dim loadButton As System.Web.UI.WebControls.Button = __BuildControlbtnLoad()
            parser.AddParsedSubObject(loadButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                "))
            Dim billSlnoHidden As System.Web.UI.HtmlControls.HtmlInputHidden = __BuildControlhidBillSlno()
            parser.AddParsedSubObject(billSlnoHidden)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                "))
            Dim billDateHidden As System.Web.UI.HtmlControls.HtmlInputHidden = __BuildControlhidBillDate()
            parser.AddParsedSubObject(billDateHidden)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                    </table>" & vbCrLf & "                    "))
            Dim rpNoHidden As System.Web.UI.HtmlControls.HtmlInputHidden = __BuildControlhidRPNO()
            parser.AddParsedSubObject(rpNoHidden)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim rpSlnoHidden As System.Web.UI.HtmlControls.HtmlInputHidden = __BuildControlhidRPSLNO()
            parser.AddParsedSubObject(rpSlnoHidden)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    <div id=""divRepeater"" style=""max-height: 350px; overflow: auto; padding: 0px; width: 100%;"">" & vbCrLf & "                        "))
            Dim billsRepeater As System.Web.UI.WebControls.Repeater = __BuildControlrptBills()
            parser.AddParsedSubObject(billsRepeater)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlUpdatepanel2() As System.Web.UI.UpdatePanel
            Dim panel As New System.Web.UI.UpdatePanel()
            Updatepanel2 = panel
            panel.ContentTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control105))
            panel.ID = "Updatepanel2"
            Return panel
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlform1() As System.Web.UI.HtmlControls.HtmlForm
            Dim form As New System.Web.UI.HtmlControls.HtmlForm()
            form1 = form
            form.ID = "form1"
            Dim parser As System.Web.UI.IParserAccessor = form
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        "))
            Dim scriptManagerControl As System.Web.UI.ScriptManager = __BuildControlScriptManager1()
            parser.AddParsedSubObject(scriptManagerControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        <div id=""SummaryDiv"">" & vbCrLf & "            "))
            Dim loadMessageControl As System.Web.UI.UpdateProgress = __BuildControldivLoadMessage()
            parser.AddParsedSubObject(loadMessageControl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9199, 402, True))
            Dim selTypeControl As System.Web.UI.HtmlControls.HtmlSelect = __BuildControlSelType()
            parser.AddParsedSubObject(selTypeControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Dim hdipnoControl As System.Web.UI.HtmlControls.HtmlInputHidden = __BuildControlhdipno()
            parser.AddParsedSubObject(hdipnoControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Dim hdptypeControl As System.Web.UI.HtmlControls.HtmlInputHidden = __BuildControlhdptype()
            parser.AddParsedSubObject(hdptypeControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Dim hdptnoControl As System.Web.UI.HtmlControls.HtmlInputHidden = __BuildControlhdptno()
            parser.AddParsedSubObject(hdptnoControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Dim patientIdControl As System.Web.UI.HtmlControls.HtmlInputText = __BuildControltxtPatientID()
            parser.AddParsedSubObject(patientIdControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Dim hdbmcslnoControl As System.Web.UI.HtmlControls.HtmlInputHidden = __BuildControlhdbmcslno()
            parser.AddParsedSubObject(hdbmcslnoControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Dim hdfromControl As System.Web.UI.HtmlControls.HtmlInputHidden = __BuildControlhdfrom()
            parser.AddParsedSubObject(hdfromControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Dim hdvisitslnoControl As System.Web.UI.HtmlControls.HtmlInputHidden = __BuildControlhdvisitslno()
            parser.AddParsedSubObject(hdvisitslnoControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Dim hdnopcslnoControl As System.Web.UI.HtmlControls.HtmlInputHidden = __BuildControlhdnopcslno()
            parser.AddParsedSubObject(hdnopcslnoControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Dim hdnopnoControl As System.Web.UI.HtmlControls.HtmlInputHidden = __BuildControlhdnopno()
            parser.AddParsedSubObject(hdnopnoControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Dim hdnconsoleeditControl As System.Web.UI.HtmlControls.HtmlInputHidden = __BuildControlhdnconsoleedit()
            parser.AddParsedSubObject(hdnconsoleeditControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Dim hdnupdatedControl As System.Web.UI.HtmlControls.HtmlInputHidden = __BuildControlhdnupdated()
            parser.AddParsedSubObject(hdnupdatedControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Dim hdnarcancelControl As System.Web.UI.HtmlControls.HtmlInputHidden = __BuildControlhdnarcancel()
            parser.AddParsedSubObject(hdnarcancelControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Dim hdnModeControl As System.Web.UI.HtmlControls.HtmlInputHidden = __BuildControlhdnMode()
            parser.AddParsedSubObject(hdnModeControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Dim hiddiscamtControl As System.Web.UI.HtmlControls.HtmlInputHidden = __BuildControlhiddiscamt()
            parser.AddParsedSubObject(hiddiscamtControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Dim hiddeductControl As System.Web.UI.HtmlControls.HtmlInputHidden = __BuildControlhiddeduct()
            parser.AddParsedSubObject(hiddeductControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Dim hidcopayamtControl As System.Web.UI.HtmlControls.HtmlInputHidden = __BuildControlhidcopayamt()
            parser.AddParsedSubObject(hidcopayamtControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Dim hidadvanceControl As System.Web.UI.HtmlControls.HtmlInputHidden = __BuildControlhidadvance()
            parser.AddParsedSubObject(hidadvanceControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Dim hidpatientpaymentControl As System.Web.UI.HtmlControls.HtmlInputHidden = __BuildControlhidpatientpayment()
            parser.AddParsedSubObject(hidpatientpaymentControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Dim hidcreditControl As System.Web.UI.HtmlControls.HtmlInputHidden = __BuildControlhidcredit()
            parser.AddParsedSubObject(hidcreditControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Dim hidgrossControl As System.Web.UI.HtmlControls.HtmlInputHidden = __BuildControlhidgross()
            parser.AddParsedSubObject(hidgrossControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Dim hidnoninsuredControl As System.Web.UI.HtmlControls.HtmlInputHidden = __BuildControlhidnoninsured()
            parser.AddParsedSubObject(hidnoninsuredControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Dim crLmtPntNoControl As System.Web.UI.HtmlControls.HtmlInputHidden = __BuildControlHidCrLmtPntNo()
            parser.AddParsedSubObject(crLmtPntNoControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                Billing Serial" & vbCrLf & "            "))
            Dim billingSerialControl As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControllblBillingSerial()
            parser.AddParsedSubObject(billingSerialControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                Bill #" & vbCrLf & "            "))
            Dim billNoControl As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControllblBillNo()
            parser.AddParsedSubObject(billNoControl)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                Date :" & vbCrLf & "            "))
            Dim billDateControl As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControllblBillDate()
            parser.AddParsedSubObject(billDateControl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9601, 335, True))
            Dim firstPanel As System.Web.UI.UpdatePanel = __BuildControlUpdatePanel1()
            parser.AddParsedSubObject(firstPanel)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9936, 872, True))
            Dim idTextBox As System.Web.UI.HtmlControls.HtmlInputText = __BuildControltxtId()
            parser.AddParsedSubObject(idTextBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td style='font-weight: bold'>Date" & vbCrLf & "                    </td>" & vbCrLf & "                    <td style='width: 1px;'>:" & vbCrLf & "                    </td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim dateTextBox As System.Web.UI.HtmlControls.HtmlInputText = __BuildControltxtDate()
            parser.AddParsedSubObject(dateTextBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td style='font-weight: bold'>Bill#" & vbCrLf & "                    </td>" & vbCrLf & "                    <td style='width: 1px;'>:" & vbCrLf & "                    </td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim billNoTextBox As System.Web.UI.HtmlControls.HtmlInputText = __BuildControltxtBillno()
            parser.AddParsedSubObject(billNoTextBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </table>" & vbCrLf & "            "))
            Dim secondPanel As System.Web.UI.UpdatePanel = __BuildControlUpdatepanel2()
            parser.AddParsedSubObject(secondPanel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "            <div id=""divconfirmation"" title=""Confirmation"" style=""width: 20%; text-align: center; padding-top: 6%; padding-bottom: 2%; font-size: 12px; font-weight: bold; margin-top: 9px; display: none;"">" & vbCrLf & "            </div>" & vbCrLf & vbCrLf & "        </div>" & vbCrLf & "    "))
            Return form
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(__ctrl As casualty_caprocedurebilling_aspx)
            InitializeCulture()
            Dim form As System.Web.UI.HtmlControls.HtmlForm = __BuildControlform1()
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(form)
            __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf __Render__control1))
        End Sub

        Private Sub __Render__control1(__w As System.Web.UI.HtmlTextWriter, parameterContainer As System.Web.UI.Control)
            Me.WriteUTF8ResourceString(__w, 10808, 6502, True)
            __w.Write(Session("HoCode").ToString())
            Me.WriteUTF8ResourceString(__w, 17310, 36877, True)
            parameterContainer.Controls(0).RenderControl(__w)
            __w.Write(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            AddWrappedFileDependencies(__fileDependencies)
            Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1792450737
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
