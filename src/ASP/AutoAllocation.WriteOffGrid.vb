Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace ASP
Partial Public Class insurance_autoallocation_aspx
    Inherits Global.Insurance_AutoAllocation

    ' The write-off grid with its div, and the save and export buttons, built from the markup in
    ' AutoAllocation.aspx; the grid's styles and hidden customer-code column are in
    ' AutoAllocation.RemittanceGrid.vb.
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control173() As TextBox
        Dim __ctrl As New TextBox
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "heading"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control174(ByVal __ctrl As System.Web.UI.Control)
        ' The control passed in is the per-row container the template is instantiated into, and
        ' adding through IParserAccessor places the text box there just as parsed markup children
        ' would be placed.
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(Me.__BuildControl__control173)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control175() As Label
        ' Static text with no data binding, so every row's first cell shows the same "WAF"
        ' regardless of the data item.
        Dim __ctrl As New Label
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "Label2"
        __ctrl.Text = "WAF"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control176(ByVal __ctrl As System.Web.UI.Control)
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(Me.__BuildControl__control175)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control171() As TemplateField
        ' No HeaderText is set, so this first column has an empty header. Passing Nothing as the
        ' extract method means no two-way bound values are collected from these templates when a
        ' row is updated; the edit template shows the "heading" text box and the normal template
        ' shows the "WAF" label.
        Dim __ctrl As New TemplateField
        __ctrl.EditItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control174), Nothing)
        __ctrl.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control176), Nothing)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control177(ByVal __ctrl As TableItemStyle)
        ' Applied to the Sl# header only, giving it the "left" CSS class; its item style comes
        ' from control172.
        __ctrl.CssClass = "left"
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control178() As BoundField
        ' Reads the Slno column of each row's data item, so the bound source must expose a column
        ' with that name or binding throws.
        Dim __ctrl As New BoundField
        __ctrl.DataField = "Slno"
        __ctrl.HeaderText = "Sl#"
        Me.__BuildControl__control172(__ctrl.ItemStyle)
        Me.__BuildControl__control177(__ctrl.HeaderStyle)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control179() As TextBox
        ' The edit-mode counterpart of lblModule, showing the same MODULE value in an editable
        ' box.
        Dim __ctrl As New TextBox
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "TextBox2"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control179
        Return __ctrl
    End Function

    Public Sub __DataBinding__control179(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As TextBox = CType(sender, TextBox)
        ' The text box's BindingContainer is the grid row, which implements IDataItemContainer;
        ' "DataItem.MODULE" then reads the MODULE column of that row's data item. Convert.ToString
        ' turns a DBNull or Nothing value into an empty string rather than throwing.
        Dim Container As System.Web.UI.IDataItemContainer = CType(target.BindingContainer, System.Web.UI.IDataItemContainer)
        target.Text = Convert.ToString(DataBinder.Eval(Container, "DataItem.MODULE"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control180(ByVal __ctrl As System.Web.UI.Control)
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(Me.__BuildControl__control179)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control181() As Label
        Dim __ctrl As New Label
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lblModule"
        __ctrl.CssClass = "NewButton"
        ' Fixed at 27 pixels, while the MODULE column's item style asks for 5% of the grid width;
        ' the label keeps its own width inside that cell.
        __ctrl.Width = New System.Web.UI.WebControls.Unit(27, System.Web.UI.WebControls.UnitType.Pixel)
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control181
        Return __ctrl
    End Function

    Public Sub __DataBinding__control181(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As Label = CType(sender, Label)
        Dim Container As System.Web.UI.IDataItemContainer = CType(target.BindingContainer, System.Web.UI.IDataItemContainer)
        target.Text = Convert.ToString(DataBinder.Eval(Container, "DataItem.MODULE"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control182() As HiddenField
        ' The four hidden fields built here travel in the form post, so each row carries its
        ' customer code, pay date, module and customer name back to the server alongside the
        ' visible cells.
        Dim __ctrl As New HiddenField
        __ctrl.TemplateControl = Me
        __ctrl.ID = "hCusCode"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control182
        Return __ctrl
    End Function

    Public Sub __DataBinding__control182(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As HiddenField = CType(sender, HiddenField)
        Dim Container As System.Web.UI.IDataItemContainer = CType(target.BindingContainer, System.Web.UI.IDataItemContainer)
        ' CU_CODE is not shown in any visible column of this grid; this hidden field is the only
        ' place in this template where the row's customer code is kept.
        target.Value = Convert.ToString(DataBinder.Eval(Container, "DataItem.CU_CODE"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control183() As HiddenField
        Dim __ctrl As New HiddenField
        __ctrl.TemplateControl = Me
        __ctrl.ID = "hPayDate"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control183
        Return __ctrl
    End Function

    Public Sub __DataBinding__control183(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As HiddenField = CType(sender, HiddenField)
        Dim Container As System.Web.UI.IDataItemContainer = CType(target.BindingContainer, System.Web.UI.IDataItemContainer)
        ' Convert.ToString with CurrentCulture means a date value is written in the server's
        ' current culture format. Anything parsing this field back must use the same culture, or a
        ' different thread culture can change the text.
        target.Value = Convert.ToString(DataBinder.Eval(Container, "DataItem.PayDate"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control184() As HiddenField
        Dim __ctrl As New HiddenField
        __ctrl.TemplateControl = Me
        __ctrl.ID = "hModule"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control184
        Return __ctrl
    End Function

    Public Sub __DataBinding__control184(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As HiddenField = CType(sender, HiddenField)
        Dim Container As System.Web.UI.IDataItemContainer = CType(target.BindingContainer, System.Web.UI.IDataItemContainer)
        target.Value = Convert.ToString(DataBinder.Eval(Container, "DataItem.MODULE"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control185() As HiddenField
        Dim __ctrl As New HiddenField
        __ctrl.TemplateControl = Me
        __ctrl.ID = "hCusName"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control185
        Return __ctrl
    End Function

    Public Sub __DataBinding__control185(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As HiddenField = CType(sender, HiddenField)
        Dim Container As System.Web.UI.IDataItemContainer = CType(target.BindingContainer, System.Web.UI.IDataItemContainer)
        target.Value = Convert.ToString(DataBinder.Eval(Container, "DataItem.custname"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control186(ByVal __ctrl As System.Web.UI.Control)
        ' Order of these calls is render order within the cell: the visible module label first,
        ' then the four hidden fields.
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(Me.__BuildControl__control181)
        __parser.AddParsedSubObject(Me.__BuildControl__control182)
        __parser.AddParsedSubObject(Me.__BuildControl__control183)
        __parser.AddParsedSubObject(Me.__BuildControl__control184)
        __parser.AddParsedSubObject(Me.__BuildControl__control185)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control187(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control188(ByVal __ctrl As TableItemStyle)
        ' Item cells of the MODULE column take 5% of the grid width and align left; the header
        ' gets only the left alignment from control187.
        __ctrl.Width = New System.Web.UI.WebControls.Unit(5, System.Web.UI.WebControls.UnitType.Percentage)
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control189() As TemplateField
        ' In edit mode the cell shows TextBox2; otherwise it shows lblModule plus the hidden
        ' per-row fields from control186.
        Dim __ctrl As New TemplateField
        __ctrl.EditItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control180), Nothing)
        __ctrl.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control186), Nothing)
        __ctrl.HeaderText = "MODULE"
        Me.__BuildControl__control187(__ctrl.HeaderStyle)
        Me.__BuildControl__control188(__ctrl.ItemStyle)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control190() As TextBox
        Dim __ctrl As New TextBox
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "TextBox1"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control190
        Return __ctrl
    End Function

    Public Sub __DataBinding__control190(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As TextBox = CType(sender, TextBox)
        ' Same binding pattern as the module text box, reading custname; an empty or null name
        ' yields an empty box.
        Dim Container As System.Web.UI.IDataItemContainer = CType(target.BindingContainer, System.Web.UI.IDataItemContainer)
        target.Text = Convert.ToString(DataBinder.Eval(Container, "DataItem.custname"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control191(ByVal __ctrl As System.Web.UI.Control)
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(Me.__BuildControl__control190)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control192() As Label
        Dim __ctrl As New Label
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "Label1"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control192
        Return __ctrl
    End Function

    Public Sub __DataBinding__control192(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As Label = CType(sender, Label)
        Dim Container As System.Web.UI.IDataItemContainer = CType(target.BindingContainer, System.Web.UI.IDataItemContainer)
        target.Text = Convert.ToString(DataBinder.Eval(Container, "DataItem.custname"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control193(ByVal __ctrl As System.Web.UI.Control)
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(Me.__BuildControl__control192)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control194(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control195() As TemplateField
        ' control194 is used for both header and item style; each call writes into a separate
        ' TableItemStyle, so the two styles share settings but not state.
        Dim __ctrl As New TemplateField
        __ctrl.EditItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control191), Nothing)
        __ctrl.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control193), Nothing)
        __ctrl.HeaderText = "Customer"
        Me.__BuildControl__control194(__ctrl.HeaderStyle)
        Me.__BuildControl__control194(__ctrl.ItemStyle)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control196(ByVal __ctrl As TableItemStyle)
        ' Pay Date item cells take 18% of the grid width, the widest explicit width among these
        ' columns.
        __ctrl.Width = New System.Web.UI.WebControls.Unit(18, System.Web.UI.WebControls.UnitType.Percentage)
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control197() As BoundField
        ' No DataFormatString is set, so the pay date appears in the value's default text form,
        ' unlike the hidden hPayDate copy, which is converted with the current culture.
        Dim __ctrl As New BoundField
        __ctrl.DataField = "PayDate"
        __ctrl.HeaderText = "Pay Date"
        Me.__BuildControl__control196(__ctrl.ItemStyle)
        Me.__BuildControl__control194(__ctrl.HeaderStyle)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control198(ByVal __ctrl As TableItemStyle)
        __ctrl.Width = New System.Web.UI.WebControls.Unit(10, System.Web.UI.WebControls.UnitType.Percentage)
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Right
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control199(ByVal __ctrl As TableItemStyle)
        __ctrl.CssClass = "RightAlign"
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control200() As BoundField
        Dim __ctrl As New BoundField
        __ctrl.DataField = "Writeoffamt"
        __ctrl.HeaderText = "WriteOff Amt"
        ' The custom format groups thousands and forces two decimals and at least one integer
        ' digit: 1234.5 renders as "1,234.50" and 0 as "0.00". The format only applies to numeric
        ' values; a text column would pass through unchanged.
        __ctrl.DataFormatString = "{0:##,##0.00}"
        Me.__BuildControl__control198(__ctrl.ItemStyle)
        Me.__BuildControl__control199(__ctrl.HeaderStyle)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control201() As CheckBox
        ' One check box per row; because no Checked value is bound, a freshly bound row starts
        ' unchecked.
        Dim __ctrl As New CheckBox
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "chkCancel"
        ' AutoPostBack makes every tick or untick post the page at once and raise
        ' chkCancel_CheckedChanged for that row's check box.
        __ctrl.AutoPostBack = True
        AddHandler __ctrl.CheckedChanged, AddressOf Me.chkCancel_CheckedChanged
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control201
        Return __ctrl
    End Function

    Public Sub __DataBinding__control201(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As CheckBox = CType(sender, CheckBox)
        Dim Container As System.Web.UI.IDataItemContainer = CType(target.BindingContainer, System.Web.UI.IDataItemContainer)
        ' The tooltip carries the raw write-off amount without the grouping and fixed decimals of
        ' the WriteOff Amt column, so the row's amount is reachable from the check box itself.
        target.ToolTip = Convert.ToString(DataBinder.Eval(Container, "DataItem.Writeoffamt"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control202(ByVal __ctrl As System.Web.UI.Control)
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(Me.__BuildControl__control201)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control203(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control204(ByVal __ctrl As TableItemStyle)
        ' Header cell of the check box column: centred by both the AlignCenter class and
        ' HorizontalAlign, and sized to 10% of the grid width.
        __ctrl.CssClass = "AlignCenter"
        __ctrl.Width = New System.Web.UI.WebControls.Unit(10, System.Web.UI.WebControls.UnitType.Percentage)
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control205() As TemplateField
        ' Only an item template is given; in edit mode a TemplateField with no edit template falls
        ' back to this one, so the check box still shows.
        Dim __ctrl As New TemplateField
        __ctrl.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control202), Nothing)
        __ctrl.HeaderText = "Update to Collection"
        Me.__BuildControl__control204(__ctrl.HeaderStyle)
        Me.__BuildControl__control203(__ctrl.ItemStyle)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control165(ByVal __ctrl As DataControlFieldCollection)
        ' Columns appear in the order added here, and any cell reached by index follows it: the
        ' WAF/heading column, Sl#, MODULE, Customer, Pay Date, WriteOff Amt, Update to Collection,
        ' then control166.
        __ctrl.Add(Me.__BuildControl__control171)
        __ctrl.Add(Me.__BuildControl__control178)
        __ctrl.Add(Me.__BuildControl__control189)
        __ctrl.Add(Me.__BuildControl__control195)
        __ctrl.Add(Me.__BuildControl__control197)
        __ctrl.Add(Me.__BuildControl__control200)
        __ctrl.Add(Me.__BuildControl__control205)
        __ctrl.Add(Me.__BuildControl__control166)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlgrdWriteOff() As GridView
        Dim __ctrl As New GridView
        ' The page field is set to this same instance before it is configured, so code using
        ' grdWriteOff works with the grid that is placed inside divWritoff.
        Me.grdWriteOff = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "grdWriteOff"
        __ctrl.Width = New System.Web.UI.WebControls.Unit(100, System.Web.UI.WebControls.UnitType.Percentage)
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "box-sizing:border-box; margin-top: 0px;")
        __ctrl.BorderStyle = System.Web.UI.WebControls.BorderStyle.None
        ' With auto-generation off, only the columns added by control165 appear, and data columns
        ' not listed there are reachable only through the hidden fields in the MODULE column.
        __ctrl.AutoGenerateColumns = False
        __ctrl.CellPadding = 10
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "CommonTable dataTable")
        __ctrl.GridLines = System.Web.UI.WebControls.GridLines.None
        Me.__BuildControl__control160(__ctrl.RowStyle)
        Me.__BuildControl__control161(__ctrl.AlternatingRowStyle)
        Me.__BuildControl__control162(__ctrl.HeaderStyle)
        ' control162 and control159 both write to HeaderStyle in this order, so where they set the
        ' same property the value from control159 is the one kept.
        Me.__BuildControl__control159(__ctrl.HeaderStyle)
        Me.__BuildControl__control163(__ctrl.PagerSettings)
        Me.__BuildControl__control164(__ctrl.PagerStyle)
        Me.__BuildControl__control165(__ctrl.Columns)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControldivWritoff() As HtmlGenericControl
        Dim __ctrl As New HtmlGenericControl("div")
        Me.divWritoff = __ctrl
        __ctrl.ID = "divWritoff"
        ' The div starts hidden with display:none, so the grid is invisible until that style is
        ' changed; the 445px height with overflow:auto makes long grids scroll inside it. The
        ' later "padding: 3px" shorthand resets the earlier padding-bottom, since within one style
        ' attribute the last declaration wins.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 100%; padding-bottom: 15px; display: none; overflow: auto; height: 445px; box-sizing: border-box;padding: 3px;")
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        ' These literals only reproduce the markup's line breaks and indentation around the grid
        ' in the rendered HTML.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            "))
        __parser.AddParsedSubObject(Me.__BuildControlgrdWriteOff)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlbtnSave() As HtmlInputButton
        ' Type "button" renders an input that does not submit the form, and no server click
        ' handler is attached here, so a click has effect only through script on the page.
        Dim __ctrl As New HtmlInputButton("button")
        Me.btnSave = __ctrl
        __ctrl.ID = "btnSave"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("title", "Click to save")
        ' The access key pairs with the "[Alt+S]" hint in the button's caption.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("accesskey", "S")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "NewButton")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 94px;  font-size: 13px; height: 30px;")
        __ctrl.Value = "Save [Alt+S]"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlbtnExcel() As HtmlInputButton
        Dim __ctrl As New HtmlInputButton("button")
        Me.btnExcel = __ctrl
        __ctrl.ID = "btnExcel"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "NewButton")
        ' Rendered with display:none, so the Excel button is hidden until its style is changed.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 80px;  font-size: 13px;display: none")
        __ctrl.Value = "Excel"
        Return __ctrl
    End Function

End Class
End Namespace
