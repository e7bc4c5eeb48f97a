Namespace ASP
Partial Public Class casualty_caprocedurebilling_aspx
    Inherits Global.Casualty_CAProcedureBilling

    '''<summary>
    '''__BuildControl__control50 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control50(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim targetControl As System.Web.UI.HtmlControls.HtmlInputHidden
        targetControl = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        container = CType(targetControl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        targetControl.Value = Convert.ToString(container.DataItem("Insured"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control51 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control51() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidSavd"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control51
        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control51 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control51(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim targetControl As System.Web.UI.HtmlControls.HtmlInputHidden
        targetControl = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        container = CType(targetControl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        targetControl.Value = Convert.ToString(container.DataItem("Saved"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control52 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control52() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidRemovd"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control52
        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control52 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control52(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim targetControl As System.Web.UI.HtmlControls.HtmlInputHidden
        targetControl = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        container = CType(targetControl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        targetControl.Value = Convert.ToString(container.DataItem("Removed"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control53 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control53() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidEditd"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control53
        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control53 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control53(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim targetControl As System.Web.UI.HtmlControls.HtmlInputHidden
        targetControl = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        container = CType(targetControl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        targetControl.Value = Convert.ToString(container.DataItem("Edited"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control54 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control54() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidPrevDiscAmount"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control54
        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control54 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control54(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim targetControl As System.Web.UI.HtmlControls.HtmlInputHidden
        targetControl = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        container = CType(targetControl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        targetControl.Value = Convert.ToString(container.DataItem("PrevDiscAmount"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control55 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control55() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidItemSlno"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control55
        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control55 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control55(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim targetControl As System.Web.UI.HtmlControls.HtmlInputHidden
        targetControl = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        container = CType(targetControl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        targetControl.Value = Convert.ToString(container.DataItem("ItemSlno"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control56 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control56() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidProMastSlNo"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control56
        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control56 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control56(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim targetControl As System.Web.UI.HtmlControls.HtmlInputHidden
        targetControl = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        container = CType(targetControl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        targetControl.Value = Convert.ToString(container.DataItem("ProMastSlNo"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control57 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control57() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidBMCCNT"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control57
        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control57 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control57(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim targetControl As System.Web.UI.HtmlControls.HtmlInputHidden
        targetControl = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        container = CType(targetControl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        targetControl.Value = Convert.ToString(container.DataItem("BMC_CNT"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control36 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control36() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 5%; display: none;")
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        Dim child As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control37
        parser.AddParsedSubObject(child)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        Dim child1 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control38
        parser.AddParsedSubObject(child1)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        Dim child2 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control39
        parser.AddParsedSubObject(child2)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        Dim child3 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control40
        parser.AddParsedSubObject(child3)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        Dim child4 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control41
        parser.AddParsedSubObject(child4)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        Dim child5 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control42
        parser.AddParsedSubObject(child5)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        Dim child6 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control43
        parser.AddParsedSubObject(child6)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        Dim child7 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control44
        parser.AddParsedSubObject(child7)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        Dim child8 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control45
        parser.AddParsedSubObject(child8)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        Dim child9 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control46
        parser.AddParsedSubObject(child9)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        Dim child10 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control47
        parser.AddParsedSubObject(child10)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        Dim child11 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control48
        parser.AddParsedSubObject(child11)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        Dim child12 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control49
        parser.AddParsedSubObject(child12)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        Dim child13 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control50
        parser.AddParsedSubObject(child13)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        Dim child14 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control51
        parser.AddParsedSubObject(child14)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        Dim child15 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control52
        parser.AddParsedSubObject(child15)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        Dim child16 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control53
        parser.AddParsedSubObject(child16)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        Dim child17 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control54
        parser.AddParsedSubObject(child17)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        Dim child18 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control55
        parser.AddParsedSubObject(child18)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        Dim child19 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control56
        parser.AddParsedSubObject(child19)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        Dim child20 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control57
        parser.AddParsedSubObject(child20)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    "))
        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control59 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control59() As System.Web.UI.WebControls.ImageButton
        Dim ctrl As New System.Web.UI.WebControls.ImageButton
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ImageButton1"
        ctrl.ImageUrl = "../Img/Edit.png"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "padding: 1px")
        ctrl.CommandName = "EditRow"
        ctrl.CssClass = "NewButton"
        ctrl.ToolTip = "Edit Item"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control59
        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control59 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control59(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim targetControl As System.Web.UI.WebControls.ImageButton
        targetControl = CType(sender, System.Web.UI.WebControls.ImageButton)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        container = CType(targetControl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        targetControl.CommandArgument = Convert.ToString(container.DataItem("ItemSlno"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control58 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control58() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 1%; text-align: center;")
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        Dim child As System.Web.UI.WebControls.ImageButton = Me.__BuildControl__control59
        parser.AddParsedSubObject(child)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    "))
        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control61 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control61() As System.Web.UI.WebControls.ImageButton
        Dim ctrl As New System.Web.UI.WebControls.ImageButton
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "imgDelete"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("title", "Clear")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "padding: 1px; cursor: pointer;")
        ctrl.CssClass = "NewButton"
        ctrl.ImageUrl = "../Img/Clear.png"
        ctrl.ToolTip = "Delete Row"
        ctrl.CommandName = "DeleteRow"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control61
        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control61 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control61(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim targetControl As System.Web.UI.WebControls.ImageButton
        targetControl = CType(sender, System.Web.UI.WebControls.ImageButton)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        container = CType(targetControl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        targetControl.CommandArgument = Convert.ToString(container.DataItem("ItemSlno"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control60 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control60() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 1%; text-align: center;")
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
        Dim child As System.Web.UI.WebControls.ImageButton = Me.__BuildControl__control61
        parser.AddParsedSubObject(child)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    "))
        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control11 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control11(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim child As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control12
        __ctrl.Add(child)
        Dim child1 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control14
        __ctrl.Add(child1)
        Dim child2 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control16
        __ctrl.Add(child2)
        Dim child3 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control18
        __ctrl.Add(child3)
        Dim child4 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control20
        __ctrl.Add(child4)
        Dim child5 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control22
        __ctrl.Add(child5)
        Dim child6 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control24
        __ctrl.Add(child6)
        Dim child7 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control26
        __ctrl.Add(child7)
        Dim child8 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control28
        __ctrl.Add(child8)
        Dim child9 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control30
        __ctrl.Add(child9)
        Dim child10 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control32
        __ctrl.Add(child10)
        Dim child11 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control34
        __ctrl.Add(child11)
        Dim child12 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control36
        __ctrl.Add(child12)
        Dim child13 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control58
        __ctrl.Add(child13)
        Dim child14 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control60
        __ctrl.Add(child14)
    End Sub

    '''<summary>
    '''__BuildControl__control10 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control10() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlTableRow
        ctrl.TemplateControl = Me
        ctrl.ID = "rwSeleceted"
        Me.__BuildControl__control11(ctrl.Cells)
        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control9 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control9(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                "))
        Dim child As System.Web.UI.HtmlControls.HtmlTableRow = Me.__BuildControl__control10
        parser.AddParsedSubObject(child)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            "))
    End Sub

    '''<summary>
    '''__BuildControl__control63 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control63() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputText
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "TxtProcedurelist"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "input_allocate4" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                Mandatory")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 100%;")
        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control64 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control64() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "TxtFootProcedurelist"
        ctrl.Value = ""
        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control65 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control65() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidProcedurelist"
        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control66 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control66() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidFootprocedureCode"
        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control67 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control67() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputText
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtDoctorlist"
        ctrl.Value = ""
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "input_allocate4")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 100%;")
        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control68 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control68() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidtxtFootDoctor"
        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control69 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control69() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidFootDoctorCode"
        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control70 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control70() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidDoctor"
        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control71 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control71() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputText
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtUnits"
        ctrl.Value = "1"
        ctrl.MaxLength = 3
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return numericOnly(event);")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "input_allocate3 Mandatory")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 100%; text-align: right;")
        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control72 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control72() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidFootUnits"
        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control73 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control73() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidUnits"
        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control74 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control74() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputText
        ctrl.TemplateControl = Me
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtRate"
        ctrl.Value = "0.00"
        ctrl.MaxLength = 10
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return numericOnly(event);")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "input_allocate3 Mandatory")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 100%; text-align: right;")
        Return ctrl
    End Function

End Class
End Namespace
