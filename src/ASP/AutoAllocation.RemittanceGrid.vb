Imports System.Web
Imports System.Web.Security
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace ASP
Partial Public Class insurance_autoallocation_aspx
    Inherits Global.Insurance_AutoAllocation

    ''' <summary>
    ''' Builds part of the remittance grid on the page: its column definitions, cell styles and
    ''' per-row controls, assembled into a GridView that sits inside a hidden container div. Small
    ''' style helpers each receive a TableItemStyle and set alignment, width or a CSS class. Column
    ''' builders call these helpers on their own ItemStyle and HeaderStyle before returning. The
    ''' column-list method adds fourteen fields in display order, ending with a selection column
    ''' whose row template holds a checkbox and hidden fields that DataBinding handlers fill from
    ''' each row's data item. The grid builder stores the new GridView in its page field before
    ''' styling it, and the div builder nests the grid and two hidden inputs in a fixed order.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control123() As System.Web.UI.WebControls.TemplateField

        Dim __ctrl As System.Web.UI.WebControls.TemplateField

        __ctrl = New System.Web.UI.WebControls.TemplateField

        ' The item template pairs a build method with an extract method, so this column supports
        ' two-way binding: the extract method can read values back from the row's controls on
        ' update. The selection column's item template passes Nothing here instead.
        __ctrl.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control124), New System.Web.UI.ExtractTemplateValuesMethod(AddressOf Me.__ExtractValues__control124))

        __ctrl.HeaderText = "XML Name"


        ' The helpers modify the field's existing HeaderStyle and ItemStyle objects rather than
        ' replacing them, so any property a helper leaves unset keeps its default.
        Me.__BuildControl__control126(__ctrl.HeaderStyle)


        Me.__BuildControl__control127(__ctrl.ItemStyle)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Left-aligns the Pay Date cells; the builder below applies it to ItemStyle and the next
    ''' helper to HeaderStyle.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control129(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)

        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control130(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)

        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Left
    End Sub

    ''' <summary>
    ''' Bound column for PayDate with no DataFormatString. Each value therefore renders in its
    ''' type's default string form under the current culture, unlike the Transaction Date column,
    ''' which uses a fixed pattern.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control128() As System.Web.UI.WebControls.BoundField

        Dim __ctrl As System.Web.UI.WebControls.BoundField

        __ctrl = New System.Web.UI.WebControls.BoundField

        __ctrl.DataField = "PayDate"
        __ctrl.HeaderText = "Pay Date"
        Me.__BuildControl__control129(__ctrl.ItemStyle)
        Me.__BuildControl__control130(__ctrl.HeaderStyle)

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control132(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)

        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control133(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)

        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control131() As System.Web.UI.WebControls.BoundField

        Dim __ctrl As System.Web.UI.WebControls.BoundField

        __ctrl = New System.Web.UI.WebControls.BoundField

        __ctrl.DataField = "TransDate"
        __ctrl.HeaderText = "Transaction Date"
        ' In this custom pattern the slashes stand for the current culture's date separator, not
        ' literal characters. A culture whose separator is a dot renders day.month.year. The order
        ' is always two-digit day, two-digit month, four-digit year.
        __ctrl.DataFormatString = "{0:dd/MM/yyyy}"
        Me.__BuildControl__control132(__ctrl.ItemStyle)
        Me.__BuildControl__control133(__ctrl.HeaderStyle)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Amount cells are right-aligned through HorizontalAlign, while the matching header gets only
    ''' the RightAlign CSS class, so the header's alignment depends on the stylesheet.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control135(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)

        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Right
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control136(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)

        __ctrl.CssClass = "RightAlign"
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control134() As System.Web.UI.WebControls.BoundField

        Dim __ctrl As System.Web.UI.WebControls.BoundField

        __ctrl = New System.Web.UI.WebControls.BoundField

        __ctrl.DataField = "ACTUALAMT"
        ' Custom numeric pattern with two fixed decimals and grouping. For example, 1234567.5
        ' shows as 1,234,567.50, 0 shows as 0.00, 0.456 rounds to 0.46, and -1234 shows as
        ' -1,234.00. The comma and point are replaced by the current culture's group and decimal
        ' separators.
        __ctrl.DataFormatString = "{0:##,##0.00}"
        __ctrl.HeaderText = "RA Paid Amt"
        Me.__BuildControl__control135(__ctrl.ItemStyle)
        Me.__BuildControl__control136(__ctrl.HeaderStyle)

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control138(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)

        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Right
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control139(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)

        __ctrl.CssClass = "RightAlign"
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control137() As System.Web.UI.WebControls.BoundField

        Dim __ctrl As System.Web.UI.WebControls.BoundField

        __ctrl = New System.Web.UI.WebControls.BoundField

        ' Uses the same amount pattern and right alignment as the RA Paid Amt column, bound to
        ' totsettleamt.
        __ctrl.DataField = "totsettleamt"
        __ctrl.DataFormatString = "{0:##,##0.00}"
        __ctrl.HeaderText = "Settled Amt"
        Me.__BuildControl__control138(__ctrl.ItemStyle)
        Me.__BuildControl__control139(__ctrl.HeaderStyle)

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control141(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)

        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Right
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control142(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)

        __ctrl.CssClass = "RightAlign"
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control140() As System.Web.UI.WebControls.BoundField

        Dim __ctrl As System.Web.UI.WebControls.BoundField

        __ctrl = New System.Web.UI.WebControls.BoundField

        ' balamt is also copied, unformatted, into the hdnbalance hidden field of the selection
        ' column, so the grid cell and the hidden value can differ in appearance.
        __ctrl.DataField = "balamt"
        __ctrl.DataFormatString = "{0:##,##0.00}"
        __ctrl.HeaderText = "Balance  Amt (Incld.Extra)"
        Me.__BuildControl__control141(__ctrl.ItemStyle)
        Me.__BuildControl__control142(__ctrl.HeaderStyle)

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control144(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)

        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Right
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control145(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)

        __ctrl.CssClass = "RightAlign"
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control143() As System.Web.UI.WebControls.BoundField

        Dim __ctrl As System.Web.UI.WebControls.BoundField

        __ctrl = New System.Web.UI.WebControls.BoundField

        ' Last bound amount column; the selection column follows it in the column list.
        __ctrl.DataField = "Extraamt"
        __ctrl.DataFormatString = "{0:##,##0.00}"
        __ctrl.HeaderText = "Extra Amt"
        Me.__BuildControl__control144(__ctrl.ItemStyle)
        Me.__BuildControl__control145(__ctrl.HeaderStyle)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Header checkbox for the selection column. The header template is instantiated for the header
    ''' row only, so this fixed ID appears once in the grid. No server-side event handler is
    ''' attached to it here.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control148() As System.Web.UI.HtmlControls.HtmlInputCheckBox

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputCheckBox

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputCheckBox

        __ctrl.TemplateControl = Me
        ' The type, title and inline style are written as raw attributes through
        ' IAttributeAccessor, so they render exactly as given on the input element.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
        __ctrl.ID = "chckacceptall"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("title", "Click to select all")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center;")

        Return __ctrl
    End Function

    ''' <summary>
    ''' Header template body: a whitespace literal, the select-all checkbox and another literal.
    ''' They are added in that order, and the children render in the same order.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control147(ByVal __ctrl As System.Web.UI.Control)

        Dim __parser As System.Web.UI.IParserAccessor

        __parser = CType(__ctrl, System.Web.UI.IParserAccessor)

        ' The literal holds a CR LF pair plus indentation that reproduces the page markup's
        ' spacing; it affects only the rendered whitespace.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        __parser.AddParsedSubObject(Me.__BuildControl__control148)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
    End Sub

    ''' <summary>
    ''' Per-row checkbox. Every row creates it with the same ID, but each GridViewRow is a naming
    ''' container that prefixes the rendered client ID, so the IDs do not clash. The chkbox class is
    ''' set identically on every row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control150() As System.Web.UI.HtmlControls.HtmlInputCheckBox

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputCheckBox

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputCheckBox

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
        __ctrl.ID = "chkaccept"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "chkbox")

        Return __ctrl
    End Function

    ''' <summary>
    ''' Hidden field for the row's Slno. It is empty when built and gets its value only when the row
    ''' is data-bound.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control151() As System.Web.UI.WebControls.HiddenField

        Dim __ctrl As System.Web.UI.WebControls.HiddenField

        __ctrl = New System.Web.UI.WebControls.HiddenField

        __ctrl.TemplateControl = Me
        __ctrl.ID = "hdnSlno"
        ' On a request where the grid is not re-bound, this handler does not run, and the field's
        ' value comes from view state or the posted form instead.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control151

        Return __ctrl
    End Function

    ''' <summary>
    ''' BindingContainer is the enclosing GridViewRow, cast to IDataItemContainer so DataBinder.Eval
    ''' can walk the path DataItem.Slno. Eval throws if the data item has no such property. A DBNull
    ''' value becomes an empty string through Convert.ToString.
    ''' </summary>
    Public Sub __DataBinding__control151(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.IDataItemContainer

        Dim target As System.Web.UI.WebControls.HiddenField

        target = CType(sender, System.Web.UI.WebControls.HiddenField)

        Container = CType(target.BindingContainer, System.Web.UI.IDataItemContainer)

        ' Conversion uses the current culture, so numbers and dates are stored in that culture's
        ' format. Code that parses the value back needs the same culture to read it correctly.
        target.Value = Convert.ToString(DataBinder.Eval(Container, "DataItem.Slno"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control152() As System.Web.UI.WebControls.HiddenField

        Dim __ctrl As System.Web.UI.WebControls.HiddenField

        __ctrl = New System.Web.UI.WebControls.HiddenField

        __ctrl.TemplateControl = Me
        __ctrl.ID = "hdnPayDate"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control152

        Return __ctrl
    End Function

    ''' <summary>
    ''' Same binding pattern, for PayDate. No format string is applied, so a DateTime value is
    ''' stored in the current culture's general date-time form, time part included.
    ''' </summary>
    Public Sub __DataBinding__control152(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.IDataItemContainer

        Dim target As System.Web.UI.WebControls.HiddenField

        target = CType(sender, System.Web.UI.WebControls.HiddenField)

        Container = CType(target.BindingContainer, System.Web.UI.IDataItemContainer)

        target.Value = Convert.ToString(DataBinder.Eval(Container, "DataItem.PayDate"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' The hidden fields for ReferenceNo, Module, REM_NO and balamt follow the same build-and-bind
    ''' pattern; only the ID and the DataItem path change.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control153() As System.Web.UI.WebControls.HiddenField

        Dim __ctrl As System.Web.UI.WebControls.HiddenField

        __ctrl = New System.Web.UI.WebControls.HiddenField

        __ctrl.TemplateControl = Me
        __ctrl.ID = "hdnRefNo"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control153

        Return __ctrl
    End Function

    Public Sub __DataBinding__control153(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.IDataItemContainer

        Dim target As System.Web.UI.WebControls.HiddenField

        target = CType(sender, System.Web.UI.WebControls.HiddenField)

        Container = CType(target.BindingContainer, System.Web.UI.IDataItemContainer)

        target.Value = Convert.ToString(DataBinder.Eval(Container, "DataItem.ReferenceNo"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control154() As System.Web.UI.WebControls.HiddenField

        Dim __ctrl As System.Web.UI.WebControls.HiddenField

        __ctrl = New System.Web.UI.WebControls.HiddenField

        __ctrl.TemplateControl = Me
        __ctrl.ID = "hdnModule"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control154

        Return __ctrl
    End Function

    Public Sub __DataBinding__control154(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.IDataItemContainer

        Dim target As System.Web.UI.WebControls.HiddenField

        target = CType(sender, System.Web.UI.WebControls.HiddenField)

        Container = CType(target.BindingContainer, System.Web.UI.IDataItemContainer)

        target.Value = Convert.ToString(DataBinder.Eval(Container, "DataItem.Module"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control155() As System.Web.UI.WebControls.HiddenField

        Dim __ctrl As System.Web.UI.WebControls.HiddenField

        __ctrl = New System.Web.UI.WebControls.HiddenField

        __ctrl.TemplateControl = Me
        __ctrl.ID = "hdnremno"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control155

        Return __ctrl
    End Function

    Public Sub __DataBinding__control155(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.IDataItemContainer

        Dim target As System.Web.UI.WebControls.HiddenField

        target = CType(sender, System.Web.UI.WebControls.HiddenField)

        Container = CType(target.BindingContainer, System.Web.UI.IDataItemContainer)

        target.Value = Convert.ToString(DataBinder.Eval(Container, "DataItem.REM_NO"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control156() As System.Web.UI.WebControls.HiddenField

        Dim __ctrl As System.Web.UI.WebControls.HiddenField

        __ctrl = New System.Web.UI.WebControls.HiddenField

        __ctrl.TemplateControl = Me
        __ctrl.ID = "hdnbalance"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control156

        Return __ctrl
    End Function

    ''' <summary>
    ''' Stores balamt for the row's hidden field.
    ''' </summary>
    Public Sub __DataBinding__control156(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.IDataItemContainer

        Dim target As System.Web.UI.WebControls.HiddenField

        target = CType(sender, System.Web.UI.WebControls.HiddenField)

        Container = CType(target.BindingContainer, System.Web.UI.IDataItemContainer)

        ' No format is applied. A balance of 1234.5 is stored as 1234.5, using the culture's
        ' decimal separator, while the visible balance column shows 1,234.50.
        target.Value = Convert.ToString(DataBinder.Eval(Container, "DataItem.balamt"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Item template body for the selection column: the row checkbox followed by six hidden fields,
    ''' separated by whitespace literals. Non-literal children are added in the order checkbox,
    ''' Slno, PayDate, ReferenceNo, Module, REM_NO, balamt. Code that reaches them by position in
    ''' the cell's Controls collection depends on this sequence.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control149(ByVal __ctrl As System.Web.UI.Control)

        Dim __parser As System.Web.UI.IParserAccessor

        __parser = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        __parser.AddParsedSubObject(Me.__BuildControl__control150)

        ' This literal contains two line breaks, matching a blank line in the markup between the
        ' checkbox and the first hidden field.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                             " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        __parser.AddParsedSubObject(Me.__BuildControl__control151)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        __parser.AddParsedSubObject(Me.__BuildControl__control152)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        __parser.AddParsedSubObject(Me.__BuildControl__control153)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        __parser.AddParsedSubObject(Me.__BuildControl__control154)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        __parser.AddParsedSubObject(Me.__BuildControl__control155)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        __parser.AddParsedSubObject(Me.__BuildControl__control156)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
    End Sub

    ''' <summary>
    ''' Centres the checkbox and hidden-field cells of the selection column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control157(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)

        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
    End Sub

    ''' <summary>
    ''' With the grid at 100 percent width, this header takes 3 percent of the table. The
    ''' hcenteralign class carries any further header alignment.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control158(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)

        __ctrl.Width = New System.Web.UI.WebControls.Unit(3, System.Web.UI.WebControls.UnitType.Percentage)
        __ctrl.CssClass = "hcenteralign"
    End Sub

    ''' <summary>
    ''' Selection column. The header uses a plain CompiledTemplateBuilder because it binds no data.
    ''' The item template is bindable but passes Nothing as its extractor, so no values from the
    ''' checkbox or hidden fields flow back through two-way binding.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control146() As System.Web.UI.WebControls.TemplateField

        Dim __ctrl As System.Web.UI.WebControls.TemplateField

        __ctrl = New System.Web.UI.WebControls.TemplateField

        __ctrl.HeaderTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control147))

        __ctrl.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control149), Nothing)


        Me.__BuildControl__control157(__ctrl.ItemStyle)


        Me.__BuildControl__control158(__ctrl.HeaderStyle)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Fills the grid's column collection. Display order equals Add order, giving fourteen columns
    ''' with the selection column last at index 13. Inserting or removing a field shifts every later
    ''' index, which affects any code that reaches columns or cells by position.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control92(ByVal __ctrl As System.Web.UI.WebControls.DataControlFieldCollection)

        Dim fld As System.Web.UI.WebControls.TemplateField


        fld = Me.__BuildControl__control93

        __ctrl.Add(fld)

        Dim fld0 As System.Web.UI.WebControls.TemplateField

        fld0 = Me.__BuildControl__control98

        __ctrl.Add(fld0)

        Dim fld1 As System.Web.UI.WebControls.BoundField

        fld1 = Me.__BuildControl__control103

        __ctrl.Add(fld1)

        Dim fld2 As System.Web.UI.WebControls.TemplateField

        fld2 = Me.__BuildControl__control106

        __ctrl.Add(fld2)

        Dim fld3 As System.Web.UI.WebControls.TemplateField

        fld3 = Me.__BuildControl__control113

        __ctrl.Add(fld3)

        Dim fld4 As System.Web.UI.WebControls.TemplateField

        fld4 = Me.__BuildControl__control118

        __ctrl.Add(fld4)

        Dim fld5 As System.Web.UI.WebControls.TemplateField

        fld5 = Me.__BuildControl__control123

        __ctrl.Add(fld5)

        Dim fld6 As System.Web.UI.WebControls.BoundField

        fld6 = Me.__BuildControl__control128

        __ctrl.Add(fld6)

        Dim fld7 As System.Web.UI.WebControls.BoundField

        fld7 = Me.__BuildControl__control131

        __ctrl.Add(fld7)

        Dim fld8 As System.Web.UI.WebControls.BoundField

        fld8 = Me.__BuildControl__control134

        __ctrl.Add(fld8)

        Dim fld9 As System.Web.UI.WebControls.BoundField

        fld9 = Me.__BuildControl__control137

        __ctrl.Add(fld9)

        Dim fld10 As System.Web.UI.WebControls.BoundField

        fld10 = Me.__BuildControl__control140

        __ctrl.Add(fld10)

        Dim fld11 As System.Web.UI.WebControls.BoundField

        fld11 = Me.__BuildControl__control143

        __ctrl.Add(fld11)


        Dim fld12 As System.Web.UI.WebControls.TemplateField

        ' Added last, so the selection column renders as the final cell of each row and of the
        ' header.
        fld12 = Me.__BuildControl__control146

        __ctrl.Add(fld12)

    End Sub

    ''' <summary>
    ''' Header style applied after the grid's base header style: bold 13-pixel text, black
    ''' foreground, 35-pixel height, and background and border colours built from RGB components.
    ''' Each component passes through Byte then Integer, so every value must lie between 0 and 255.
    ''' The font family list renders in order, and the browser uses the first family it has.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control159(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)

        __ctrl.BackColor = System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(247, Byte), Integer))
        __ctrl.BorderColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(255, Byte), Integer))
        __ctrl.Font.Bold = True
        __ctrl.Font.Names = New String() {"Arial", "verdana", "Tahoma"}
        __ctrl.Font.Size = New System.Web.UI.WebControls.FontUnit(New System.Web.UI.WebControls.Unit(13, System.Web.UI.WebControls.UnitType.Pixel))
        __ctrl.ForeColor = System.Drawing.Color.Black
        __ctrl.Height = New System.Web.UI.WebControls.Unit(35, System.Web.UI.WebControls.UnitType.Pixel)
    End Sub

    ''' <summary>
    ''' Builds the grid. The page field is assigned first, so grdEclaims refers to this instance.
    ''' The theme skin is applied before the explicit properties, so those properties take
    ''' precedence over the skin. The column collection is filled last.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlgrdEclaims() As System.Web.UI.WebControls.GridView

        Dim __ctrl As System.Web.UI.WebControls.GridView

        __ctrl = New System.Web.UI.WebControls.GridView

        Me.grdEclaims = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)

        __ctrl.ID = "grdEclaims"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "border-collapse: inherit;")
        ' With automatic columns off, only the fields added by the column builder appear; other
        ' properties of the data items are ignored unless a field names them.
        __ctrl.AutoGenerateColumns = False
        __ctrl.BorderStyle = System.Web.UI.WebControls.BorderStyle.None
        __ctrl.CellPadding = 10
        __ctrl.CssClass = "CommonTable dataTable"
        __ctrl.GridLines = System.Web.UI.WebControls.GridLines.None
        __ctrl.Width = New System.Web.UI.WebControls.Unit(100, System.Web.UI.WebControls.UnitType.Percentage)


        Me.__BuildControl__control87(__ctrl.RowStyle)


        Me.__BuildControl__control88(__ctrl.AlternatingRowStyle)


        ' Two helpers write to the same HeaderStyle in sequence. Where both set a property, the
        ' value from the second call is the one kept.
        Me.__BuildControl__control89(__ctrl.HeaderStyle)


        Me.__BuildControl__control159(__ctrl.HeaderStyle)

        Me.__BuildControl__control90(__ctrl.PagerSettings)


        Me.__BuildControl__control91(__ctrl.PagerStyle)


        Me.__BuildControl__control92(__ctrl.Columns)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Hidden input outside the grid, kept in the hdnIndex page field. It starts with no value and
    ''' on postback carries whatever the browser submits for it. hdnRcptSlno below is built the same
    ''' way.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlhdnIndex() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        Me.hdnIndex = __ctrl
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hdnIndex"

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlhdnRcptSlno() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        Me.hdnRcptSlno = __ctrl
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hdnRcptSlno"

        Return __ctrl
    End Function

    ''' <summary>
    ''' Container div for the grid. The inline display none renders the grid and both hidden inputs
    ''' into the page but keeps them from showing until that style changes. A 90 percent height with
    ''' overflow auto makes the div scroll once its content exceeds that height, instead of growing.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControldivpaymentdetails() As System.Web.UI.HtmlControls.HtmlGenericControl

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlGenericControl

        __ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("div")

        Me.divpaymentdetails = __ctrl
        __ctrl.ID = "divpaymentdetails"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 100%; overflow:auto;height:90%; display: none")


        Dim __parser As System.Web.UI.IParserAccessor

        __parser = CType(__ctrl, System.Web.UI.IParserAccessor)


        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            "))


        ' The grid is added first, then hdnIndex, then hdnRcptSlno, so the hidden inputs follow
        ' the table in the rendered markup.
        __parser.AddParsedSubObject(Me.__BuildControlgrdEclaims)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            "))


        __parser.AddParsedSubObject(Me.__BuildControlhdnIndex)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            "))


        __parser.AddParsedSubObject(Me.__BuildControlhdnRcptSlno)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        "))

        Return __ctrl
    End Function

    ''' <summary>
    ''' Gives rows a 30-pixel height and the RowStyle1 class. The next helper gives alternating rows
    ''' the same height with AltRowStyle1, so only the class differs between them.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control160(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)

        __ctrl.Height = New System.Web.UI.WebControls.Unit(30, System.Web.UI.WebControls.UnitType.Pixel)
        __ctrl.CssClass = "RowStyle1"
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control161(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)

        __ctrl.Height = New System.Web.UI.WebControls.Unit(30, System.Web.UI.WebControls.UnitType.Pixel)
        __ctrl.CssClass = "AltRowStyle1"
    End Sub

    ''' <summary>
    ''' Header height of 35 pixels, matching the height set in the header style helper above.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control162(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)

        __ctrl.Height = New System.Web.UI.WebControls.Unit(35, System.Web.UI.WebControls.UnitType.Pixel)
    End Sub

    ''' <summary>
    ''' Pager link captions. They take effect only on a grid that has paging enabled and a pager
    ''' mode that shows these text links.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control163(ByVal __ctrl As System.Web.UI.WebControls.PagerSettings)

        __ctrl.FirstPageText = "First"
        __ctrl.LastPageText = "Last"
        __ctrl.NextPageText = "Prev."
        __ctrl.PreviousPageText = "Last"
    End Sub

    ''' <summary>
    ''' The pgr class is the only pager style property this helper sets.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control164(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)

        __ctrl.CssClass = "pgr"
    End Sub

    ''' <summary>
    ''' Invisible label bound to CU_CODE. It renders nothing, but data binding still sets its Text,
    ''' and view state keeps that value, so server code can read it from the row on postback.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control168() As System.Web.UI.WebControls.Label

        Dim __ctrl As System.Web.UI.WebControls.Label

        __ctrl = New System.Web.UI.WebControls.Label

        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lblcustcode"
        __ctrl.Visible = False
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control168

        Return __ctrl
    End Function

    ''' <summary>
    ''' Same binding pattern as the hidden fields, but the value goes into the label's Text rather
    ''' than a hidden field's Value.
    ''' </summary>
    Public Sub __DataBinding__control168(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.IDataItemContainer

        Dim target As System.Web.UI.WebControls.Label

        target = CType(sender, System.Web.UI.WebControls.Label)

        Container = CType(target.BindingContainer, System.Web.UI.IDataItemContainer)

        target.Text = Convert.ToString(DataBinder.Eval(Container, "DataItem.CU_CODE"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Item template body for the hidden column: the customer-code label between two whitespace
    ''' literals.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control167(ByVal __ctrl As System.Web.UI.Control)

        Dim __parser As System.Web.UI.IParserAccessor

        __parser = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        __parser.AddParsedSubObject(Me.__BuildControl__control168)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control169(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)

        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control170(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)

        __ctrl.Width = New System.Web.UI.WebControls.Unit(10, System.Web.UI.WebControls.UnitType.Percentage)
    End Sub

    ''' <summary>
    ''' Column hidden with Visible False and an empty header, so neither header nor cells render.
    ''' Its centred item style and 10 percent header width have no visible effect while the column
    ''' stays hidden.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control166() As System.Web.UI.WebControls.TemplateField

        Dim __ctrl As System.Web.UI.WebControls.TemplateField

        __ctrl = New System.Web.UI.WebControls.TemplateField

        __ctrl.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control167), Nothing)

        __ctrl.Visible = False
        __ctrl.HeaderText = ""


        Me.__BuildControl__control169(__ctrl.ItemStyle)


        Me.__BuildControl__control170(__ctrl.HeaderStyle)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Sets a 2 percent width and left alignment on whichever style object it is given.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control172(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)

        __ctrl.Width = New System.Web.UI.WebControls.Unit(2, System.Web.UI.WebControls.UnitType.Percentage)
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Left
    End Sub

End Class
End Namespace
