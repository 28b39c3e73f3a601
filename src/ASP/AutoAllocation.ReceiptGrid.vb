Namespace ASP
Partial Public Class insurance_autoallocation_aspx
    Inherits Global.Insurance_AutoAllocation

    ''' <summary>
    ''' Fills the grid's column collection. The order of the Add calls is the left-to-right column
    ''' order, so moving a pair of lines moves that column in the rendered table. Fourteen fields
    ''' are added: TemplateFields at positions one, two and four, and BoundFields at the other
    ''' eleven positions. Each builder returns a fully configured field, and it is added right away.
    ''' </summary>
    Private Sub __BuildControl__control36(ByVal __ctrl As Global.System.Web.UI.WebControls.DataControlFieldCollection)

        Dim templateField1 As Global.System.Web.UI.WebControls.TemplateField = Me.__BuildControl__control37

        __ctrl.Add(templateField1)

        ' boundField7 to boundField11 are declared together here but are only assigned further
        ' down. Each one holds whatever its builder returns and is added to the collection
        ' straight after, just like the fields declared inline.
        Dim boundField7, boundField8, boundField9, boundField10, boundField11 As Global.System.Web.UI.WebControls.BoundField

        Dim templateField2 As Global.System.Web.UI.WebControls.TemplateField = Me.__BuildControl__control42

        __ctrl.Add(templateField2)

        Dim boundField1 As Global.System.Web.UI.WebControls.BoundField = Me.__BuildControl__control47

        __ctrl.Add(boundField1)

        Dim templateField3 As Global.System.Web.UI.WebControls.TemplateField = Me.__BuildControl__control50

        __ctrl.Add(templateField3)

        Dim boundField2 As Global.System.Web.UI.WebControls.BoundField = Me.__BuildControl__control57

        __ctrl.Add(boundField2)

        Dim boundField3 As Global.System.Web.UI.WebControls.BoundField = Me.__BuildControl__control60

        __ctrl.Add(boundField3)

        Dim boundField4 As Global.System.Web.UI.WebControls.BoundField = Me.__BuildControl__control63

        __ctrl.Add(boundField4)

        Dim boundField5 As Global.System.Web.UI.WebControls.BoundField = Me.__BuildControl__control66

        __ctrl.Add(boundField5)

        Dim boundField6 As Global.System.Web.UI.WebControls.BoundField = Me.__BuildControl__control69

        __ctrl.Add(boundField6)

        boundField7 = Me.__BuildControl__control72

        __ctrl.Add(boundField7)

        boundField8 = Me.__BuildControl__control75

        __ctrl.Add(boundField8)

        boundField9 = Me.__BuildControl__control78

        __ctrl.Add(boundField9)

        boundField10 = Me.__BuildControl__control81

        __ctrl.Add(boundField10)

        boundField11 = Me.__BuildControl__control84

        __ctrl.Add(boundField11)

    End Sub

    ''' <summary>
    ''' Creates the payment grid and stores it in the page's grdPayment field before setting
    ''' anything else, so page code that uses grdPayment works on this same instance. It then sets
    ''' appearance, styles, pager settings and, last, the columns.
    ''' </summary>
    Private Function __BuildControlgrdPayment() As Global.System.Web.UI.WebControls.GridView

        Dim ctrl As Global.System.Web.UI.WebControls.GridView

        ctrl = New Global.System.Web.UI.WebControls.GridView

        Me.grdPayment = ctrl

        '
        'grdPayment
        '

        ctrl.ApplyStyleSheetSkin(Me.Page)

        ' The stylesheet skin was applied just before these explicit assignments, so the values
        ' set here override any matching values that come from the theme.
        ctrl.ID = "grdPayment"

        ctrl.Attributes("Style") = "border-collapse: inherit;"

        ' With automatic column generation off, only the fields added by the column builder
        ' appear. A new column in the data source stays hidden until a field for it is added
        ' there.
        ctrl.AutoGenerateColumns = False

        ctrl.BorderStyle = Global.System.Web.UI.WebControls.BorderStyle.None

        ctrl.CellPadding = 10

        ctrl.CssClass = "CommonTable dataTable"

        ctrl.GridLines = Global.System.Web.UI.WebControls.GridLines.None

        ' A Unit of 100.0 with Percentage makes the grid fill the width of its container. Here
        ' that container is the divpayment div that holds the grid.
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(100.0R, Global.System.Web.UI.WebControls.UnitType.Percentage)

        ' Each style builder gets the grid's own style object and changes it in place; it returns
        ' nothing. The same pattern is used for the pager settings, the pager style and the column
        ' collection below.
        Me.__BuildControl__control31(ctrl.RowStyle)

        Me.__BuildControl__control32(ctrl.AlternatingRowStyle)

        Me.__BuildControl__control33(ctrl.HeaderStyle)

        Me.__BuildControl__control34(ctrl.PagerSettings)

        Me.__BuildControl__control35(ctrl.PagerStyle)

        ' Columns are added last, after styles and pager settings. The fields in the collection
        ' drive which cells every data-bound row creates.
        Me.__BuildControl__control36(ctrl.Columns)

        __BuildControlgrdPayment = ctrl

    End Function

    ''' <summary>
    ''' Builds the divpayment container and puts the grid inside it. The overflow:auto and 90%
    ''' height in the inline style let a tall or wide grid scroll inside the div instead of
    ''' stretching the page.
    ''' </summary>
    Private Function __BuildControldivpayment() As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")

        Me.divpayment = ctrl

        '
        'divpayment
        '

        ctrl.ID = "divpayment"

        ctrl.Attributes("style") = "width: 100%;overflow:auto;height:90%; display: block"

        Dim parser As Global.System.Web.UI.IParserAccessor = CType(ctrl, Global.System.Web.UI.IParserAccessor)

        ' These literal whitespace strings before and after the grid only shape the spacing of the
        ' rendered HTML. They hold no data and can be dropped without changing behaviour.
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                            "))

        Dim child As Global.System.Web.UI.WebControls.GridView

        child = Me.__BuildControlgrdPayment

        ' AddParsedSubObject appends the grid to the div's child controls. The grid therefore
        ' renders inside the div, between the two whitespace literals.
        parser.AddParsedSubObject(child)

        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                        "))

        __BuildControldivpayment = ctrl

    End Function

    ''' <summary>
    ''' Sets a row style: rows are 30 pixels high and use the RowStyle1 CSS class. Colours and fonts
    ''' come from that class in the stylesheet, not from this code.
    ''' </summary>
    Private Sub __BuildControl__control87(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.Height = New Global.System.Web.UI.WebControls.Unit(30.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)

        __ctrl.CssClass = "RowStyle1"

    End Sub

    ''' <summary>
    ''' Uses the same 30-pixel height as the row style above, but with the AltRowStyle1 class.
    ''' Alternating rows therefore differ only by their CSS class.
    ''' </summary>
    Private Sub __BuildControl__control88(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.Height = New Global.System.Web.UI.WebControls.Unit(30.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)

        __ctrl.CssClass = "AltRowStyle1"

    End Sub

    ''' <summary>
    ''' Sets only the height, 35 pixels, which is five pixels taller than the 30-pixel row styles.
    ''' No CSS class is set, so the grid's stylesheet decides the rest.
    ''' </summary>
    Private Sub __BuildControl__control89(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.Height = New Global.System.Web.UI.WebControls.Unit(35.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)

    End Sub

    ''' <summary>
    ''' Sets the captions for the pager's first, last, next and previous links. They appear only
    ''' when the pager mode includes those links; numeric-only paging does not show them.
    ''' </summary>
    Private Sub __BuildControl__control90(ByVal __ctrl As Global.System.Web.UI.WebControls.PagerSettings)

        __ctrl.FirstPageText = "First"

        __ctrl.LastPageText = "Last"

        __ctrl.NextPageText = "Prev."

        __ctrl.PreviousPageText = "Last"

    End Sub

    ''' <summary>
    ''' Sets only the pgr CSS class on the pager area, so the pager's look depends entirely on the
    ''' stylesheet.
    ''' </summary>
    Private Sub __BuildControl__control91(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.CssClass = "pgr"

    End Sub

    ''' <summary>
    ''' Builds the lblrefno label. Visible = False keeps it in the server control tree, so row code
    ''' can find it by ID after binding, but no markup for it is sent to the browser.
    ''' </summary>
    Private Function __BuildControl__control95() As Global.System.Web.UI.WebControls.Label

        Dim ctrl As Global.System.Web.UI.WebControls.Label

        ctrl = New Global.System.Web.UI.WebControls.Label

        ctrl.TemplateControl = Me

        ctrl.ApplyStyleSheetSkin(Me.Page)

        ctrl.ID = "lblrefno"

        ctrl.Visible = False

        AddHandler ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control95)

        __BuildControl__control95 = ctrl

    End Function

    ''' <summary>
    ''' Runs when the row is data-bound. BindingContainer is the row that holds the template, and
    ''' DataBinder.Eval reads ReferenceNo from that row's DataItem. Convert.ToString turns Nothing
    ''' or DBNull into an empty string, so a row with no reference leaves the label blank. A data
    ''' item with no ReferenceNo member at all makes Eval throw instead.
    ''' </summary>
    Public Sub __DataBinding__control95(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.IDataItemContainer

        Dim target As Global.System.Web.UI.WebControls.Label

        target = CType(sender, Global.System.Web.UI.WebControls.Label)

        Container = CType(target.BindingContainer, Global.System.Web.UI.IDataItemContainer)

        target.Text = System.Convert.ToString(Global.System.Web.UI.DataBinder.Eval(Container, "DataItem.ReferenceNo"), Global.System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' The template builder receives the cell of each row as __ctrl. It is called once for every
    ''' row, so each row gets its own new label, and FindControl("lblrefno") on a row finds that
    ''' row's copy.
    ''' </summary>
    Private Sub __BuildControl__control94(ByVal __ctrl As Global.System.Web.UI.Control)

        Dim parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)

        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                            "))

        Dim child As Global.System.Web.UI.WebControls.Label

        child = Me.__BuildControl__control95

        parser.AddParsedSubObject(child)

        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                        "))

    End Sub

    ''' <summary>
    ''' Item cells of the hidden reference column are left-aligned, and its header gets 10% of the
    ''' width in the builder below. Both matter only if the field is made visible.
    ''' </summary>
    Private Sub __BuildControl__control96(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.HorizontalAlign = Global.System.Web.UI.WebControls.HorizontalAlign.Left

    End Sub

    Private Sub __BuildControl__control97(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(10.0R, Global.System.Web.UI.WebControls.UnitType.Percentage)

    End Sub

    ''' <summary>
    ''' Builds the column that carries lblrefno. The field is invisible and has an empty header, so
    ''' users never see it. No value extractor is passed, so two-way extraction collects nothing
    ''' from this template.
    ''' </summary>
    Private Function __BuildControl__control93() As Global.System.Web.UI.WebControls.TemplateField

        Dim ctrl As Global.System.Web.UI.WebControls.TemplateField

        ctrl = New Global.System.Web.UI.WebControls.TemplateField

        ctrl.ItemTemplate = New Global.System.Web.UI.CompiledBindableTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control94), Nothing)

        ctrl.HeaderText = ""

        ctrl.Visible = False

        Me.__BuildControl__control96(ctrl.ItemStyle)

        Me.__BuildControl__control97(ctrl.HeaderStyle)

        __BuildControl__control93 = ctrl

    End Function

    ''' <summary>
    ''' Builds the lblPayDate label, hidden with the inline CSS display:none rather than Visible =
    ''' False. Unlike lblrefno it is still rendered into the HTML, so client script can read its
    ''' text while the user cannot see it.
    ''' </summary>
    Private Function __BuildControl__control100() As Global.System.Web.UI.WebControls.Label

        Dim ctrl As Global.System.Web.UI.WebControls.Label

        ctrl = New Global.System.Web.UI.WebControls.Label

        ctrl.TemplateControl = Me

        ctrl.ApplyStyleSheetSkin(Me.Page)

        ctrl.ID = "lblPayDate"

        ctrl.Attributes("style") = "display:none"

        AddHandler ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control100)

        __BuildControl__control100 = ctrl

    End Function

    ''' <summary>
    ''' Binds PayDate from the row's DataItem in the same way as the reference label. Conversion
    ''' uses the current culture, so the same date value can become day-first or month-first text
    ''' depending on the request culture.
    ''' </summary>
    Public Sub __DataBinding__control100(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.IDataItemContainer

        Dim target As Global.System.Web.UI.WebControls.Label

        target = CType(sender, Global.System.Web.UI.WebControls.Label)

        Container = CType(target.BindingContainer, Global.System.Web.UI.IDataItemContainer)

        target.Text = System.Convert.ToString(Global.System.Web.UI.DataBinder.Eval(Container, "DataItem.PayDate"), Global.System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Builds the pay-date template for each row's cell, with the same whitespace-label-whitespace
    ''' layout as the reference template.
    ''' </summary>
    Private Sub __BuildControl__control99(ByVal __ctrl As Global.System.Web.UI.Control)

        Dim parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)

        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                            "))

        Dim child As Global.System.Web.UI.WebControls.Label

        child = Me.__BuildControl__control100

        parser.AddParsedSubObject(child)

        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                        "))

    End Sub

    Private Sub __BuildControl__control101(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.HorizontalAlign = Global.System.Web.UI.WebControls.HorizontalAlign.Left

    End Sub

    Private Sub __BuildControl__control102(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(10.0R, Global.System.Web.UI.WebControls.UnitType.Percentage)

    End Sub

    ''' <summary>
    ''' Builds the second invisible column, which holds lblPayDate. The field itself is hidden, and
    ''' the label also hides itself through CSS. No extractor is set, so this template adds no
    ''' values on extraction.
    ''' </summary>
    Private Function __BuildControl__control98() As Global.System.Web.UI.WebControls.TemplateField

        Dim ctrl As Global.System.Web.UI.WebControls.TemplateField

        ctrl = New Global.System.Web.UI.WebControls.TemplateField

        ctrl.ItemTemplate = New Global.System.Web.UI.CompiledBindableTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control99), Nothing)

        ctrl.HeaderText = ""

        ctrl.Visible = False

        Me.__BuildControl__control101(ctrl.ItemStyle)

        Me.__BuildControl__control102(ctrl.HeaderStyle)

        __BuildControl__control98 = ctrl

    End Function

    Private Sub __BuildControl__control104(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.HorizontalAlign = Global.System.Web.UI.WebControls.HorizontalAlign.Center

    End Sub

    Private Sub __BuildControl__control105(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.HorizontalAlign = Global.System.Web.UI.WebControls.HorizontalAlign.Center

    End Sub

    ''' <summary>
    ''' Builds the Slno column with the header "Sl#". The builders called below centre both the
    ''' header and the item cells. A BoundField HTML-encodes its values by default, so markup in
    ''' Slno is shown as text.
    ''' </summary>
    Private Function __BuildControl__control103() As Global.System.Web.UI.WebControls.BoundField

        Dim ctrl As Global.System.Web.UI.WebControls.BoundField

        ctrl = New Global.System.Web.UI.WebControls.BoundField

        ctrl.DataField = "Slno"

        ctrl.HeaderText = "Sl#"

        Me.__BuildControl__control104(ctrl.ItemStyle)

        Me.__BuildControl__control105(ctrl.HeaderStyle)

        __BuildControl__control103 = ctrl

    End Function

    ''' <summary>
    ''' Builds the TextBox2 input used by the Module column's edit template. It exists only while a
    ''' row is in edit mode.
    ''' </summary>
    Private Function __BuildControl__control108() As Global.System.Web.UI.WebControls.TextBox

        Dim ctrl As Global.System.Web.UI.WebControls.TextBox

        ctrl = New Global.System.Web.UI.WebControls.TextBox

        ctrl.TemplateControl = Me

        ctrl.ApplyStyleSheetSkin(Me.Page)

        ctrl.ID = "TextBox2"

        AddHandler ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control108)

        __BuildControl__control108 = ctrl

    End Function

    ''' <summary>
    ''' Me.Eval reads Module from the page's current data item, not from the Container variable. The
    ''' check skips the assignment when that item is Nothing, so in that case the box keeps its
    ''' empty Text.
    ''' </summary>
    Public Sub __DataBinding__control108(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.IDataItemContainer

        Dim target As Global.System.Web.UI.WebControls.TextBox

        target = CType(sender, Global.System.Web.UI.WebControls.TextBox)

        Container = CType(target.BindingContainer, Global.System.Web.UI.IDataItemContainer)

        If (Not (Me.Page.GetDataItem) Is Nothing) Then

            target.Text = System.Convert.ToString(Me.Eval("Module"), Global.System.Globalization.CultureInfo.CurrentCulture)

        End If

    End Sub

    ''' <summary>
    ''' Builds the edit-mode cell content: TextBox2 placed between whitespace literals.
    ''' </summary>
    Private Sub __BuildControl__control107(ByVal __ctrl As Global.System.Web.UI.Control)

        Dim parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)

        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                            "))

        Dim child As Global.System.Web.UI.WebControls.TextBox

        child = Me.__BuildControl__control108

        parser.AddParsedSubObject(child)

        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                        "))

    End Sub

    ''' <summary>
    ''' Two-way extraction for edit mode. It looks up TextBox2 inside the given row container and
    ''' returns its Text under the key Module. If the box is not found, the dictionary comes back
    ''' empty, so callers see no Module entry at all rather than an empty string.
    ''' </summary>
    Public Function __ExtractValues__control107(ByVal __container As Global.System.Web.UI.Control) As Global.System.Collections.Specialized.IOrderedDictionary

        Dim ctrl As Global.System.Web.UI.WebControls.TextBox = CType(__container.FindControl("TextBox2"), Global.System.Web.UI.WebControls.TextBox)

        Dim values As Global.System.Collections.Specialized.OrderedDictionary = New Global.System.Collections.Specialized.OrderedDictionary

        If (Not (ctrl) Is Nothing) Then

            values("Module") = ctrl.Text

        End If

        Return values

    End Function

    ''' <summary>
    ''' Builds the display-mode label lblModul. It is fixed at 27 pixels wide and styled with the
    ''' NewButton class, so long Module values may overflow or wrap depending on that class.
    ''' </summary>
    Private Function __BuildControl__control110() As Global.System.Web.UI.WebControls.Label

        Dim ctrl As Global.System.Web.UI.WebControls.Label

        ctrl = New Global.System.Web.UI.WebControls.Label

        ctrl.TemplateControl = Me

        ctrl.ApplyStyleSheetSkin(Me.Page)

        ctrl.CssClass = "NewButton"

        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(27.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)

        ctrl.ID = "lblModul"

        AddHandler ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control110)

        __BuildControl__control110 = ctrl

    End Function

    ''' <summary>
    ''' Fills the label with Module using the same page-level Eval and Nothing check as the
    ''' edit-mode textbox.
    ''' </summary>
    Public Sub __DataBinding__control110(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.IDataItemContainer

        Dim target As Global.System.Web.UI.WebControls.Label

        target = CType(sender, Global.System.Web.UI.WebControls.Label)

        Container = CType(target.BindingContainer, Global.System.Web.UI.IDataItemContainer)

        If (Not (Me.Page.GetDataItem) Is Nothing) Then

            target.Text = System.Convert.ToString(Me.Eval("Module"), Global.System.Globalization.CultureInfo.CurrentCulture)

        End If

    End Sub

    Private Sub __BuildControl__control109(ByVal __ctrl As Global.System.Web.UI.Control)

        Dim parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)

        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                            "))

        Dim child As Global.System.Web.UI.WebControls.Label

        child = Me.__BuildControl__control110

        parser.AddParsedSubObject(child)

        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                        "))

    End Sub

    ''' <summary>
    ''' Uses the same Module key as the edit template's extractor. Extraction therefore yields the
    ''' same field name whichever template a row is currently using.
    ''' </summary>
    Public Function __ExtractValues__control109(ByVal __container As Global.System.Web.UI.Control) As Global.System.Collections.Specialized.IOrderedDictionary

        Dim ctrl As Global.System.Web.UI.WebControls.Label = CType(__container.FindControl("lblModul"), Global.System.Web.UI.WebControls.Label)

        Dim values As Global.System.Collections.Specialized.OrderedDictionary = New Global.System.Collections.Specialized.OrderedDictionary

        If (Not (ctrl) Is Nothing) Then

            values("Module") = ctrl.Text

        End If

        Return values

    End Function

    Private Sub __BuildControl__control111(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.HorizontalAlign = Global.System.Web.UI.WebControls.HorizontalAlign.Left

    End Sub

    Private Sub __BuildControl__control112(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.HorizontalAlign = Global.System.Web.UI.WebControls.HorizontalAlign.Left

    End Sub

    ''' <summary>
    ''' Builds the Module column. EditItemTemplate is used for the row in edit mode and ItemTemplate
    ''' for every other row. Both templates have extractors, and the builders below left-align both
    ''' the header and the items.
    ''' </summary>
    Private Function __BuildControl__control106() As Global.System.Web.UI.WebControls.TemplateField

        Dim ctrl As Global.System.Web.UI.WebControls.TemplateField

        ctrl = New Global.System.Web.UI.WebControls.TemplateField

        ctrl.EditItemTemplate = New Global.System.Web.UI.CompiledBindableTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control107), New Global.System.Web.UI.ExtractTemplateValuesMethod(AddressOf Me.__ExtractValues__control107))

        ctrl.ItemTemplate = New Global.System.Web.UI.CompiledBindableTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control109), New Global.System.Web.UI.ExtractTemplateValuesMethod(AddressOf Me.__ExtractValues__control109))

        ctrl.HeaderText = "Module"

        Me.__BuildControl__control111(ctrl.HeaderStyle)

        Me.__BuildControl__control112(ctrl.ItemStyle)

        __BuildControl__control106 = ctrl

    End Function

    ''' <summary>
    ''' Builds txtrefno: borderless, transparent and 99% wide, so it looks like plain cell text but
    ''' is still an input. Because it sits in the ItemTemplate, every row is editable without
    ''' entering edit mode.
    ''' </summary>
    Private Function __BuildControl__control115() As Global.System.Web.UI.WebControls.TextBox

        Dim ctrl As Global.System.Web.UI.WebControls.TextBox

        ctrl = New Global.System.Web.UI.WebControls.TextBox

        ctrl.TemplateControl = Me

        ctrl.ApplyStyleSheetSkin(Me.Page)

        ctrl.ID = "txtrefno"

        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(99.0R, Global.System.Web.UI.WebControls.UnitType.Percentage)

        ctrl.BorderStyle = Global.System.Web.UI.WebControls.BorderStyle.None

        ctrl.BackColor = Global.System.Drawing.Color.Transparent

        AddHandler ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control115)

        __BuildControl__control115 = ctrl

    End Function

    ''' <summary>
    ''' Binds ReferenceNo into the box. This is the same field the hidden lblrefno label shows, so
    ''' after the user types, the label keeps the bound value and the box holds the edited one.
    ''' </summary>
    Public Sub __DataBinding__control115(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.IDataItemContainer

        Dim target As Global.System.Web.UI.WebControls.TextBox

        target = CType(sender, Global.System.Web.UI.WebControls.TextBox)

        Container = CType(target.BindingContainer, Global.System.Web.UI.IDataItemContainer)

        If (Not (Me.Page.GetDataItem) Is Nothing) Then

            target.Text = System.Convert.ToString(Me.Eval("ReferenceNo"), Global.System.Globalization.CultureInfo.CurrentCulture)

        End If

    End Sub

    Private Sub __BuildControl__control114(ByVal __ctrl As Global.System.Web.UI.Control)

        Dim parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)

        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                            "))

        Dim child As Global.System.Web.UI.WebControls.TextBox

        child = Me.__BuildControl__control115

        parser.AddParsedSubObject(child)

        ' The trailing literal has a second line break, built from ChrW(13) and ChrW(10), before
        ' the closing indentation. This affects only how the HTML is spaced.
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                            " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))

    End Sub

    ''' <summary>
    ''' Reads txtrefno's current Text back under the key ReferenceNo. That key matches the name used
    ''' for binding, so a data source update receives the edited value under the same field name.
    ''' </summary>
    Public Function __ExtractValues__control114(ByVal __container As Global.System.Web.UI.Control) As Global.System.Collections.Specialized.IOrderedDictionary

        Dim ctrl As Global.System.Web.UI.WebControls.TextBox = CType(__container.FindControl("txtrefno"), Global.System.Web.UI.WebControls.TextBox)

        Dim values As Global.System.Collections.Specialized.OrderedDictionary = New Global.System.Collections.Specialized.OrderedDictionary

        If (Not (ctrl) Is Nothing) Then

            values("ReferenceNo") = ctrl.Text

        End If

        Return values

    End Function

    Private Sub __BuildControl__control116(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.HorizontalAlign = Global.System.Web.UI.WebControls.HorizontalAlign.Left

    End Sub

    Private Sub __BuildControl__control117(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.HorizontalAlign = Global.System.Web.UI.WebControls.HorizontalAlign.Left

    End Sub

    ''' <summary>
    ''' Builds the "Payment Ref #" column. It has only an ItemTemplate, but that template has an
    ''' extractor, so values can be collected from display-mode rows.
    ''' </summary>
    Private Function __BuildControl__control113() As Global.System.Web.UI.WebControls.TemplateField

        Dim ctrl As Global.System.Web.UI.WebControls.TemplateField

        ctrl = New Global.System.Web.UI.WebControls.TemplateField

        ctrl.ItemTemplate = New Global.System.Web.UI.CompiledBindableTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control114), New Global.System.Web.UI.ExtractTemplateValuesMethod(AddressOf Me.__ExtractValues__control114))

        ctrl.HeaderText = "Payment Ref #"

        Me.__BuildControl__control116(ctrl.HeaderStyle)

        Me.__BuildControl__control117(ctrl.ItemStyle)

        __BuildControl__control113 = ctrl

    End Function

    ''' <summary>
    ''' Builds txtremno with the same borderless, transparent, 99%-wide look as the reference box,
    ''' so REM_NO reads like text but can be edited.
    ''' </summary>
    Private Function __BuildControl__control120() As Global.System.Web.UI.WebControls.TextBox

        Dim ctrl As Global.System.Web.UI.WebControls.TextBox

        ctrl = New Global.System.Web.UI.WebControls.TextBox

        ctrl.TemplateControl = Me

        ctrl.ApplyStyleSheetSkin(Me.Page)

        ctrl.ID = "txtremno"

        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(99.0R, Global.System.Web.UI.WebControls.UnitType.Percentage)

        ctrl.BackColor = Global.System.Drawing.Color.Transparent

        ctrl.BorderStyle = Global.System.Web.UI.WebControls.BorderStyle.None

        AddHandler ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control120)

        __BuildControl__control120 = ctrl

    End Function

    ''' <summary>
    ''' Binds REM_NO into the box when the page's current data item is not Nothing. Otherwise the
    ''' box is left empty.
    ''' </summary>
    Public Sub __DataBinding__control120(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.IDataItemContainer

        Dim target As Global.System.Web.UI.WebControls.TextBox

        target = CType(sender, Global.System.Web.UI.WebControls.TextBox)

        Container = CType(target.BindingContainer, Global.System.Web.UI.IDataItemContainer)

        If (Not (Me.Page.GetDataItem) Is Nothing) Then

            target.Text = System.Convert.ToString(Me.Eval("REM_NO"), Global.System.Globalization.CultureInfo.CurrentCulture)

        End If

    End Sub

    Private Sub __BuildControl__control119(ByVal __ctrl As Global.System.Web.UI.Control)

        Dim parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)

        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                            "))

        Dim child As Global.System.Web.UI.WebControls.TextBox

        child = Me.__BuildControl__control120

        parser.AddParsedSubObject(child)

        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                            " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))

    End Sub

    ''' <summary>
    ''' Returns txtremno's Text under REM_NO. If the box is missing from the container, an empty
    ''' dictionary is returned.
    ''' </summary>
    Public Function __ExtractValues__control119(ByVal __container As Global.System.Web.UI.Control) As Global.System.Collections.Specialized.IOrderedDictionary

        Dim ctrl As Global.System.Web.UI.WebControls.TextBox = CType(__container.FindControl("txtremno"), Global.System.Web.UI.WebControls.TextBox)

        Dim values As Global.System.Collections.Specialized.OrderedDictionary = New Global.System.Collections.Specialized.OrderedDictionary

        If (Not (ctrl) Is Nothing) Then

            values("REM_NO") = ctrl.Text

        End If

        Return values

    End Function

    Private Sub __BuildControl__control121(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.HorizontalAlign = Global.System.Web.UI.WebControls.HorizontalAlign.Left

    End Sub

    Private Sub __BuildControl__control122(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.HorizontalAlign = Global.System.Web.UI.WebControls.HorizontalAlign.Left

    End Sub

    ''' <summary>
    ''' Builds the "Rem #" column. Its header and items are left-aligned by the two style builders
    ''' called below.
    ''' </summary>
    Private Function __BuildControl__control118() As Global.System.Web.UI.WebControls.TemplateField

        Dim ctrl As Global.System.Web.UI.WebControls.TemplateField

        ctrl = New Global.System.Web.UI.WebControls.TemplateField

        ctrl.ItemTemplate = New Global.System.Web.UI.CompiledBindableTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control119), New Global.System.Web.UI.ExtractTemplateValuesMethod(AddressOf Me.__ExtractValues__control119))

        ctrl.HeaderText = "Rem #"

        Me.__BuildControl__control121(ctrl.HeaderStyle)

        Me.__BuildControl__control122(ctrl.ItemStyle)

        __BuildControl__control118 = ctrl

    End Function

    ''' <summary>
    ''' Builds txtfinename in the same borderless, editable style as the other text columns. Its
    ''' value is bound to FILENAME.
    ''' </summary>
    Private Function __BuildControl__control125() As Global.System.Web.UI.WebControls.TextBox

        Dim ctrl As Global.System.Web.UI.WebControls.TextBox

        ctrl = New Global.System.Web.UI.WebControls.TextBox

        ctrl.TemplateControl = Me

        ctrl.ApplyStyleSheetSkin(Me.Page)

        ctrl.ID = "txtfinename"

        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(99.0R, Global.System.Web.UI.WebControls.UnitType.Percentage)

        ctrl.BackColor = Global.System.Drawing.Color.Transparent

        ctrl.BorderStyle = Global.System.Web.UI.WebControls.BorderStyle.None

        AddHandler ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control125)

        __BuildControl__control125 = ctrl

    End Function

    ''' <summary>
    ''' Binds FILENAME to both ToolTip and Text. Hovering therefore shows the whole name even when
    ''' the box cuts it off. Each assignment checks the page data item on its own.
    ''' </summary>
    Public Sub __DataBinding__control125(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.IDataItemContainer

        Dim target As Global.System.Web.UI.WebControls.TextBox

        target = CType(sender, Global.System.Web.UI.WebControls.TextBox)

        Container = CType(target.BindingContainer, Global.System.Web.UI.IDataItemContainer)

        If (Not (Me.Page.GetDataItem) Is Nothing) Then

            target.ToolTip = System.Convert.ToString(Me.Eval("FILENAME"), Global.System.Globalization.CultureInfo.CurrentCulture)

        End If

        If (Not (Me.Page.GetDataItem) Is Nothing) Then

            target.Text = System.Convert.ToString(Me.Eval("FILENAME"), Global.System.Globalization.CultureInfo.CurrentCulture)

        End If

    End Sub

    Private Sub __BuildControl__control124(ByVal __ctrl As Global.System.Web.UI.Control)

        Dim parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)

        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                            "))

        Dim child As Global.System.Web.UI.WebControls.TextBox

        child = Me.__BuildControl__control125

        parser.AddParsedSubObject(child)

        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                            " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))

    End Sub

    ''' <summary>
    ''' Both branches write the same FILENAME key. The later assignment replaces the earlier one, so
    ''' the dictionary ends up with the box's Text.
    ''' </summary>
    Public Function __ExtractValues__control124(ByVal __container As Global.System.Web.UI.Control) As Global.System.Collections.Specialized.IOrderedDictionary

        Dim ctrl As Global.System.Web.UI.WebControls.TextBox = CType(__container.FindControl("txtfinename"), Global.System.Web.UI.WebControls.TextBox)

        Dim values As Global.System.Collections.Specialized.OrderedDictionary = New Global.System.Collections.Specialized.OrderedDictionary

        If (Not (ctrl) Is Nothing) Then

            values("FILENAME") = ctrl.ToolTip

        End If

        If (Not (ctrl) Is Nothing) Then

            values("FILENAME") = ctrl.Text

        End If

        Return values

    End Function

    ''' <summary>
    ''' Left-aligns the header and gives it 20% of the grid width, twice the 10% used by the hidden
    ''' columns' headers.
    ''' </summary>
    Private Sub __BuildControl__control126(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.HorizontalAlign = Global.System.Web.UI.WebControls.HorizontalAlign.Left

        __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(20.0R, Global.System.Web.UI.WebControls.UnitType.Percentage)

    End Sub

    ''' <summary>
    ''' Left-aligns the item cells to match the header style above.
    ''' </summary>
    Private Sub __BuildControl__control127(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)

        __ctrl.HorizontalAlign = Global.System.Web.UI.WebControls.HorizontalAlign.Left

    End Sub

End Class
End Namespace
