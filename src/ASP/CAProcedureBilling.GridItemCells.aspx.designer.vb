Option Explicit On

Namespace ASP
    Partial Public Class casualty_caprocedurebilling_aspx
        Inherits Global.Casualty_CAProcedureBilling

        '''<summary>
        '''__DataBind__control25 method.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        Public Sub __DataBind__control25(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.DataBoundLiteralControl
            target = CType(sender, System.Web.UI.DataBoundLiteralControl)
            container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(container.DataItem("DiscAmt"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        '''<summary>
        '''__BuildControl__control24 method.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control24() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

            __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            __ctrl.Attributes.Add("style", "width: 2%; text-align: right;")

            Dim __ctrl2 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control25
            __ctrl.Controls.Add(__ctrl2)

            Return __ctrl
        End Function

        '''<summary>
        '''__BuildControl__control27 method.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control27() As System.Web.UI.DataBoundLiteralControl
            Dim __ctrl As New System.Web.UI.DataBoundLiteralControl(2, 1)

            __ctrl.SetStaticString(0, Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        ")
            __ctrl.SetStaticString(1, Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    ")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control27
            Return __ctrl
        End Function

        '''<summary>
        '''__DataBind__control27 method.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        Public Sub __DataBind__control27(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.DataBoundLiteralControl
            target = CType(sender, System.Web.UI.DataBoundLiteralControl)
            container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(container.DataItem("NetAmt"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        '''<summary>
        '''__BuildControl__control26 method.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control26() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

            __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            __ctrl.Attributes.Add("style", "width: 2%; text-align: right;")

            Dim __ctrl2 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control27
            __ctrl.Controls.Add(__ctrl2)

            Return __ctrl
        End Function

        '''<summary>
        '''__BuildControl__control29 method.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control29() As System.Web.UI.DataBoundLiteralControl
            Dim __ctrl As New System.Web.UI.DataBoundLiteralControl(2, 1)

            __ctrl.SetStaticString(0, Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        ")
            __ctrl.SetStaticString(1, Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    ")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control29
            Return __ctrl
        End Function

        '''<summary>
        '''__DataBind__control29 method.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        Public Sub __DataBind__control29(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.DataBoundLiteralControl
            target = CType(sender, System.Web.UI.DataBoundLiteralControl)
            container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(container.DataItem("Co%"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        '''<summary>
        '''__BuildControl__control28 method.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control28() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

            __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            __ctrl.Attributes.Add("style", "width: 2%; text-align: right;")

            Dim __ctrl2 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control29
            __ctrl.Controls.Add(__ctrl2)

            Return __ctrl
        End Function

        '''<summary>
        '''__BuildControl__control31 method.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control31() As System.Web.UI.DataBoundLiteralControl
            Dim __ctrl As New System.Web.UI.DataBoundLiteralControl(2, 1)

            __ctrl.SetStaticString(0, Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        ")
            __ctrl.SetStaticString(1, Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    ")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control31
            Return __ctrl
        End Function

        '''<summary>
        '''__DataBind__control31 method.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        Public Sub __DataBind__control31(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.DataBoundLiteralControl
            target = CType(sender, System.Web.UI.DataBoundLiteralControl)
            container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(container.DataItem("CoPayAmt"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        '''<summary>
        '''__BuildControl__control30 method.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control30() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

            __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            __ctrl.Attributes.Add("style", "width: 2%; text-align: right;")

            Dim __ctrl2 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control31
            __ctrl.Controls.Add(__ctrl2)

            Return __ctrl
        End Function

        '''<summary>
        '''__BuildControl__control33 method.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control33() As System.Web.UI.DataBoundLiteralControl
            Dim __ctrl As New System.Web.UI.DataBoundLiteralControl(2, 1)

            __ctrl.SetStaticString(0, Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        ")
            __ctrl.SetStaticString(1, Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    ")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control33
            Return __ctrl
        End Function

        '''<summary>
        '''__DataBind__control33 method.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        Public Sub __DataBind__control33(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.DataBoundLiteralControl
            target = CType(sender, System.Web.UI.DataBoundLiteralControl)
            container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(container.DataItem("DiscAuth"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        '''<summary>
        '''__BuildControl__control32 method.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control32() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

            __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            __ctrl.Attributes.Add("style", "width: 5%;")
            __ctrl.Attributes.Add("class", "fixedtable")

            Dim __ctrl2 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control33
            __ctrl.Controls.Add(__ctrl2)

            Return __ctrl
        End Function

        '''<summary>
        '''__BuildControl__control35 method.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control35() As System.Web.UI.DataBoundLiteralControl
            Dim __ctrl As New System.Web.UI.DataBoundLiteralControl(2, 1)

            __ctrl.SetStaticString(0, Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        ")
            __ctrl.SetStaticString(1, Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    ")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control35
            Return __ctrl
        End Function

        '''<summary>
        '''__DataBind__control35 method.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        Public Sub __DataBind__control35(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.DataBoundLiteralControl
            target = CType(sender, System.Web.UI.DataBoundLiteralControl)
            container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(IIf(container.DataItem("Insured") = "N", "", "<img src='../Img/Umbrella.png' alt='' title='Insured' class='' style='padding: 0px;cursor: pointer;'>"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        '''<summary>
        '''__BuildControl__control34 method.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control34() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

            __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            __ctrl.Align = "left"
            __ctrl.Attributes.Add("class", "")
            __ctrl.Attributes.Add("style", "text-align: center;")

            Dim __ctrl2 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control35
            __ctrl.Controls.Add(__ctrl2)

            Return __ctrl
        End Function

        '''<summary>
        '''__BuildControl__control37 method.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control37() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

            __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

            __ctrl.Attributes.Add("type", "hidden")

            __ctrl.ID = "hidPrclist"

            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control37

            Return __ctrl
        End Function

        '''<summary>
        '''__DataBinding__control37 method.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        Public Sub __DataBinding__control37(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

            target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
            container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

            target.Value = System.Convert.ToString(container.DataItem("Procedure"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        '''<summary>
        '''__BuildControl__control38 method.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control38() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

            __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

            __ctrl.Attributes.Add("type", "hidden")

            __ctrl.ID = "hidProcdreCode"

            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control38

            Return __ctrl
        End Function

        '''<summary>
        '''__DataBinding__control38 method.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        Public Sub __DataBinding__control38(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

            target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
            container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

            target.Value = System.Convert.ToString(container.DataItem("ProcedureCode"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        '''<summary>
        '''__BuildControl__control39 method.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control39() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

            __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

            __ctrl.Attributes.Add("type", "hidden")

            __ctrl.ID = "hidDctor"

            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control39

            Return __ctrl
        End Function

        '''<summary>
        '''__DataBinding__control39 method.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        Public Sub __DataBinding__control39(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

            target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
            container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

            target.Value = System.Convert.ToString(container.DataItem("Doctor"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        '''<summary>
        '''__BuildControl__control40 method.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control40() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

            __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

            __ctrl.Attributes.Add("type", "hidden")

            __ctrl.ID = "hidDctrCode"

            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control40

            Return __ctrl
        End Function

        '''<summary>
        '''__DataBinding__control40 method.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        Public Sub __DataBinding__control40(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

            target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
            container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

            target.Value = System.Convert.ToString(container.DataItem("DoctorCode"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        '''<summary>
        '''__BuildControl__control41 method.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control41() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

            __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

            __ctrl.Attributes.Add("type", "hidden")

            __ctrl.ID = "hidUnt"

            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control41

            Return __ctrl
        End Function

        '''<summary>
        '''__DataBinding__control41 method.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        Public Sub __DataBinding__control41(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

            target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
            container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

            target.Value = System.Convert.ToString(container.DataItem("Units"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        '''<summary>
        '''__BuildControl__control42 method.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control42() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

            __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

            __ctrl.Attributes.Add("type", "hidden")

            __ctrl.ID = "hidrte"

            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control42

            Return __ctrl
        End Function

        '''<summary>
        '''__DataBinding__control42 method.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        Public Sub __DataBinding__control42(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

            target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
            container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

            target.Value = System.Convert.ToString(container.DataItem("Rate"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        '''<summary>
        '''__BuildControl__control43 method.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control43() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

            __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

            __ctrl.Attributes.Add("type", "hidden")

            __ctrl.ID = "hiddiscprc"

            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control43

            Return __ctrl
        End Function

        '''<summary>
        '''__DataBinding__control43 method.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        Public Sub __DataBinding__control43(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

            target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
            container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

            target.Value = System.Convert.ToString(container.DataItem("Disc%"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        '''<summary>
        '''__BuildControl__control44 method.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control44() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

            __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

            __ctrl.Attributes.Add("type", "hidden")

            __ctrl.ID = "hiddiscamt"

            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control44

            Return __ctrl
        End Function

        '''<summary>
        '''__DataBinding__control44 method.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        Public Sub __DataBinding__control44(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

            target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
            container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

            target.Value = System.Convert.ToString(container.DataItem("DiscAmt"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        '''<summary>
        '''__BuildControl__control45 method.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control45() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

            __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

            __ctrl.Attributes.Add("type", "hidden")

            __ctrl.ID = "hidNtAmt"

            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control45

            Return __ctrl
        End Function

        '''<summary>
        '''__DataBinding__control45 method.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        Public Sub __DataBinding__control45(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

            target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
            container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

            target.Value = System.Convert.ToString(container.DataItem("NetAmt"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        '''<summary>
        '''__BuildControl__control46 method.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control46() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

            __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

            __ctrl.Attributes.Add("type", "hidden")

            __ctrl.ID = "hidCo"

            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control46

            Return __ctrl
        End Function

        '''<summary>
        '''__DataBinding__control46 method.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        Public Sub __DataBinding__control46(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

            target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
            container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

            target.Value = System.Convert.ToString(container.DataItem("Co%"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        '''<summary>
        '''__BuildControl__control47 method.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control47() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

            __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

            __ctrl.Attributes.Add("type", "hidden")

            __ctrl.ID = "hidCoPAmt"

            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control47

            Return __ctrl
        End Function

        '''<summary>
        '''__DataBinding__control47 method.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        Public Sub __DataBinding__control47(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

            target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
            container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

            target.Value = System.Convert.ToString(container.DataItem("CoPayAmt"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        '''<summary>
        '''__BuildControl__control48 method.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control48() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

            __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

            __ctrl.Attributes.Add("type", "hidden")

            __ctrl.ID = "hidDcAuth"

            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control48

            Return __ctrl
        End Function

        '''<summary>
        '''__DataBinding__control48 method.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        Public Sub __DataBinding__control48(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

            target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
            container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

            target.Value = System.Convert.ToString(container.DataItem("DiscAuth"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        '''<summary>
        '''__BuildControl__control49 method.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control49() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

            __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

            __ctrl.Attributes.Add("type", "hidden")

            __ctrl.ID = "hidDcAuthCode"

            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control49

            Return __ctrl
        End Function

        '''<summary>
        '''__DataBinding__control49 method.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        Public Sub __DataBinding__control49(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

            target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
            container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

            target.Value = System.Convert.ToString(container.DataItem("DiscAuthCode"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        '''<summary>
        '''__BuildControl__control50 method.
        '''</summary>
        '''<remarks>
        '''Auto-generated method.
        '''</remarks>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control50() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

            __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

            __ctrl.Attributes.Add("type", "hidden")

            __ctrl.ID = "hidInsur"

            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control50

            Return __ctrl
        End Function

    End Class
End Namespace
