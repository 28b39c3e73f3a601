Namespace ASP
Partial Public Class insurance_autoallocation_aspx
    Inherits Global.Insurance_AutoAllocation


    ''' <summary>
    ''' Builds the second UpdatePanel, stores it in the page's UpdatePanel2 field so the code-behind
    ''' can reach it, and returns it for the caller to add to the control tree.
    ''' </summary>
    Private Function __BuildControlUpdatePanel2() As Global.System.Web.UI.UpdatePanel

        Dim __ctrl As Global.System.Web.UI.UpdatePanel

        Me.UpdatePanel2 = New Global.System.Web.UI.UpdatePanel

        __ctrl = Me.UpdatePanel2

        ' Setting TemplateControl to the page makes the panel resolve relative paths and template
        ' lookups against this page rather than against whatever container it later lands in.
        __ctrl.TemplateControl = Me

        ' The builder delegate runs only when the panel instantiates its content template, and
        ' that is when the panel's children are created; until then the panel is empty.
        __ctrl.ContentTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control29)

        __ctrl.ID = "UpdatePanel2"

        ' TryCast with ?. applies the style only when the panel exposes IAttributeAccessor;
        ' otherwise the call is skipped silently with no error. Height and width of 100% with
        ' border-box make padding and border count inside the parent's box.
        TryCast(CObj(__ctrl), System.Web.UI.IAttributeAccessor)?.SetAttribute("style", "height: 100%; width: 100%; box-sizing: border-box;")

        Return __ctrl

    End Function

    ''' <summary>
    ''' Fills the third UpdatePanel's content template with a single static block of markup.
    ''' </summary>
    Private Sub __BuildControl__control30(ByVal __ctrl As System.Web.UI.Control)

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)


        ' The divDIsplay2 block is plain literal markup, not a server control, so server code
        ' cannot find it by ID and the HtmlControl walk in OnPreLoad and OnPreRenderComplete does
        ' not visit it.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                <div id=""divDIsplay2"" class=""LGShadow LGBorder"" style=""width: 100%; top: 0px; height: 100%; color: Black; box-sizing: border-box;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                </div>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            "))

    End Sub


    ''' <summary>
    ''' Same shape as the UpdatePanel2 builder; the only differences are the field assigned, the ID
    ''' and the template method passed in.
    ''' </summary>
    Private Function __BuildControlUpdatePanel3() As Global.System.Web.UI.UpdatePanel

        Dim __ctrl As Global.System.Web.UI.UpdatePanel

        Me.UpdatePanel3 = New Global.System.Web.UI.UpdatePanel

        __ctrl = Me.UpdatePanel3

        __ctrl.TemplateControl = Me

        ' The template method here is the one that writes the divDIsplay2 markup, so swapping the
        ' AddressOf target changes what this panel shows.
        __ctrl.ContentTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control30)

        __ctrl.ID = "UpdatePanel3"

        TryCast(CObj(__ctrl), System.Web.UI.IAttributeAccessor)?.SetAttribute("style", "height: 100%; width: 100%; box-sizing: border-box;")

        Return __ctrl

    End Function


    ''' <summary>
    ''' Creates the hidden input hdnbased and stores it in the page field, so the code-behind reads
    ''' the same instance that is rendered.
    ''' </summary>
    Private Function __BuildControlhdnbased() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        Me.hdnbased = New Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = Me.hdnbased

        __ctrl.Attributes("type") = "hidden"

        __ctrl.ID = "hdnbased"

        ' This is only the first-request value; on a postback the posted value replaces it, so
        ' code reading hdnbased.Value after load sees whatever the browser sent back.
        __ctrl.Value = "rdoPayment"

        Return __ctrl

    End Function


    ''' <summary>
    ''' Builds the search bar container: a free-text filter box followed by the hdnbased hidden
    ''' input, added as children in that order, which is also the order they render.
    ''' </summary>
    Private Function __BuildControldivSearch() As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        Me.divSearch = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")

        __ctrl = Me.divSearch

        __ctrl.ID = "divSearch"

        ' The bar starts hidden through display:none inside the style attribute. Because this is
        ' an HtmlControl, OnPreLoad writes the style attribute back onto itself on each postback,
        ' which is what lets a display change made by the code-behind survive.
        __ctrl.Attributes("style") = "padding-bottom: 5px;  margin-left: 10px; display: none"

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)


        ' txtSearchBills is literal markup with no runat, so its typed text is not server state
        ' and is never read back into a control after a postback.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            <input type=""text"" placeholder=""Filter bills using any field..."" id=""txtSearchBills""" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                style=""width: 37%"" pasteable />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            "))

        Dim hdnbased As System.Web.UI.HtmlControls.HtmlInputHidden

        ' Calling the hdnbased builder also sets the page's hdnbased field as a side effect, so
        ' this line must run for that field to be non-null.
        hdnbased = Me.__BuildControlhdnbased

        __parser.AddParsedSubObject(hdnbased)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        "))

        Return __ctrl

    End Function


    ''' <summary>
    ''' Creates the bold label lblamt that holds the figure shown inside the total-amount box.
    ''' </summary>
    Private Function __BuildControllblamt() As Global.System.Web.UI.WebControls.Label

        Dim __ctrl As Global.System.Web.UI.WebControls.Label

        Me.lblamt = New Global.System.Web.UI.WebControls.Label

        __ctrl = Me.lblamt

        ' The theme skin is applied before the ID and Font.Bold are set, so these explicit
        ' settings win over anything the skin sets for the same properties.
        __ctrl.ApplyStyleSheetSkin(Me)

        __ctrl.ID = "lblamt"

        __ctrl.Font.Bold = True

        Return __ctrl

    End Function


    ''' <summary>
    ''' Hidden input hdnamt carries no initial value, so it posts back empty until something fills
    ''' it.
    ''' </summary>
    Private Function __BuildControlhdnamt() As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        Me.hdnamt = New Global.System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = Me.hdnamt

        __ctrl.Attributes("type") = "hidden"

        __ctrl.ID = "hdnamt"

        Return __ctrl

    End Function


    ''' <summary>
    ''' Builds the total-amount box: the caption text, then the lblamt label, then the hdnamt hidden
    ''' input, appended as children in that order.
    ''' </summary>
    Private Function __BuildControldivtotaamt() As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        Me.divtotaamt = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")

        __ctrl = Me.divtotaamt

        __ctrl.ID = "divtotaamt"

        ' The style string is split across lines in the middle of text-align; the pieces join back
        ' into one word, so an edit must not add spaces at the split. Absolute position, the right
        ' offset and the negative top margin place the box over the area above it, and
        ' display:none hides it until the code-behind shows it, which OnPreLoad's style write-back
        ' keeps working across postbacks.
        __ctrl.Attributes("style") = "background-color: rgb(252, 153, 5); font-size: 14px; position: absolute; height: 24px; " & _
            "width: 249px; right: 14px; color: white; margin-top: -30px; line-height: 21px; t" & _
            "ext-align: right; padding-right: 23px; font-weight: bold; display: none"

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)


        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            Total Amount :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        Dim lblamt As System.Web.UI.WebControls.Label

        ' As with hdnbased, calling the builder assigns the page's lblamt field, and the same
        ' instance is added here.
        lblamt = Me.__BuildControllblamt

        __parser.AddParsedSubObject(lblamt)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            "))

        Dim hdnamt As System.Web.UI.HtmlControls.HtmlInputHidden

        hdnamt = Me.__BuildControlhdnamt

        __parser.AddParsedSubObject(hdnamt)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        "))

        Return __ctrl

    End Function

    ''' <summary>
    ''' Sets a 30-pixel height and the RowStyle1 class on whatever TableItemStyle the caller passes
    ''' in; objStyle is just another reference to the same object.
    ''' </summary>
    Private Sub __BuildControl__control31(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        Dim objStyle As System.Web.UI.WebControls.TableItemStyle

        objStyle = __ctrl

        ' Unit(30, Pixel) renders as a 30px height on each row that uses this style.
        Dim unit1 As System.Web.UI.WebControls.Unit = New System.Web.UI.WebControls.Unit(30, System.Web.UI.WebControls.UnitType.Pixel)

        objStyle.Height = unit1

        __ctrl.CssClass = "RowStyle1"

    End Sub

    ''' <summary>
    ''' Same as the previous style helper but with the AltRowStyle1 class; keeping both heights at
    ''' 30 pixels keeps ordinary and alternating rows the same size.
    ''' </summary>
    Private Sub __BuildControl__control32(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        Dim objStyle As System.Web.UI.WebControls.TableItemStyle

        objStyle = __ctrl

        Dim unit2 As System.Web.UI.WebControls.Unit = New System.Web.UI.WebControls.Unit(30, System.Web.UI.WebControls.UnitType.Pixel)

        objStyle.Height = unit2

        __ctrl.CssClass = "AltRowStyle1"

    End Sub

    ''' <summary>
    ''' Sets a taller 35-pixel height and no class on the style it is given.
    ''' </summary>
    Private Sub __BuildControl__control33(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        Dim objStyle As System.Web.UI.WebControls.TableItemStyle

        objStyle = __ctrl

        Dim unit3 As System.Web.UI.WebControls.Unit = New System.Web.UI.WebControls.Unit(35, System.Web.UI.WebControls.UnitType.Pixel)

        objStyle.Height = unit3

    End Sub

    Private Sub __BuildControl__control34(ByVal __ctrl As System.Web.UI.WebControls.PagerSettings)
        Dim objStyle As System.Web.UI.WebControls.PagerSettings

        objStyle = __ctrl

        objStyle.FirstPageText = "First"

        objStyle.LastPageText = "Last"

        objStyle.NextPageText = "Prev."

        objStyle.PreviousPageText = "Last"

    End Sub

    ''' <summary>
    ''' Only sets the pgr class; the style object is the one passed by the caller, so the class
    ''' lands wherever the caller applies that style.
    ''' </summary>
    Private Sub __BuildControl__control35(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        Dim objStyle As System.Web.UI.WebControls.TableItemStyle

        objStyle = __ctrl

        __ctrl.CssClass = "pgr"

    End Sub

    ''' <summary>
    ''' Builds the lblslno label for one grid row; it is created again each time the item template
    ''' is instantiated, so each row gets its own instance.
    ''' </summary>
    Private Function __BuildControl__control39() As System.Web.UI.WebControls.Label

        Dim __ctrl As System.Web.UI.WebControls.Label

        __ctrl = New System.Web.UI.WebControls.Label

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me)

        __ctrl.ID = "lblslno"

        ' Visible = False keeps the label in the row's control tree, so server code can still read
        ' its Text, but it is not rendered to the browser.
        __ctrl.Visible = False

        ' The handler fills the label when the row is data-bound; without this hookup the Text
        ' would stay empty.
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control39)

        Return __ctrl

    End Function

    ''' <summary>
    ''' Fills lblslno from the current row's data item. BindingContainer is the row that owns the
    ''' template, and the CType throws InvalidCastException if the label is ever placed outside a
    ''' container that implements IDataItemContainer.
    ''' </summary>
    Public Sub __DataBinding__control39(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.IDataItemContainer

        Dim target As System.Web.UI.WebControls.Label

        target = CType((sender), System.Web.UI.WebControls.Label)

        Container = CType((target.BindingContainer), System.Web.UI.IDataItemContainer)

        ' DataBinder.Eval walks DataItem and then the RCC_SLNO property or column, and throws if
        ' that field is absent. Convert.ToString turns both Nothing and DBNull into an empty
        ' string, so rows with no value get an empty label.
        target.Text = System.Convert.ToString(System.Web.UI.DataBinder.Eval(Container, "DataItem.RCC_SLNO"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Item template body for the hidden serial-number column: whitespace, the lblslno label, then
    ''' more whitespace.
    ''' </summary>
    Private Sub __BuildControl__control38(ByVal __ctrl As System.Web.UI.Control)

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)


        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        Dim lblslno As System.Web.UI.WebControls.Label

        lblslno = Me.__BuildControl__control39

        __parser.AddParsedSubObject(lblslno)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))

    End Sub


    Private Sub __BuildControl__control40(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        Dim objStyle As System.Web.UI.WebControls.TableItemStyle

        objStyle = __ctrl

        objStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center

    End Sub

    Private Sub __BuildControl__control41(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        Dim objStyle As System.Web.UI.WebControls.TableItemStyle

        objStyle = __ctrl

    End Sub

    ''' <summary>
    ''' Builds the hidden serial-number TemplateField. Its item template is the lblslno builder; the
    ''' header is left blank and the item cells are centred.
    ''' </summary>
    Private Function __BuildControl__control37() As System.Web.UI.WebControls.TemplateField

        Dim __ctrl As System.Web.UI.WebControls.TemplateField

        __ctrl = New System.Web.UI.WebControls.TemplateField

        ' Passing Nothing as the second argument means the template has no extract-values method,
        ' so this column's values are never read back for two-way binding.
        __ctrl.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control38), Nothing)

        ' The column is hidden; lblslno is also hidden on its own, so nothing from this column is
        ' shown either way.
        __ctrl.Visible = False

        __ctrl.HeaderText = ""

        Me.__BuildControl__control40(__ctrl.ItemStyle)

        Me.__BuildControl__control41(__ctrl.HeaderStyle)

        Return __ctrl

    End Function

    ''' <summary>
    ''' Builds the hidden lblbalamt label for one row, filled from the Balance field at bind time.
    ''' </summary>
    Private Function __BuildControl__control44() As System.Web.UI.WebControls.Label

        Dim __ctrl As System.Web.UI.WebControls.Label

        __ctrl = New System.Web.UI.WebControls.Label

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me)

        __ctrl.ID = "lblbalamt"

        __ctrl.Visible = False

        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control44)

        Return __ctrl

    End Function

    ''' <summary>
    ''' Same binding path as the serial-number label, but it reads DataItem.Balance. The value is
    ''' converted with the current culture and no number format, so it appears unformatted, unlike
    ''' the formatted Balance Amount column.
    ''' </summary>
    Public Sub __DataBinding__control44(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.IDataItemContainer

        Dim target As System.Web.UI.WebControls.Label

        target = CType((sender), System.Web.UI.WebControls.Label)

        Container = CType((target.BindingContainer), System.Web.UI.IDataItemContainer)

        target.Text = System.Convert.ToString(System.Web.UI.DataBinder.Eval(Container, "DataItem.Balance"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    Private Sub __BuildControl__control43(ByVal __ctrl As System.Web.UI.Control)

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)


        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        Dim lblbalamt As System.Web.UI.WebControls.Label

        lblbalamt = Me.__BuildControl__control44

        __parser.AddParsedSubObject(lblbalamt)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))

    End Sub

    Private Sub __BuildControl__control45(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        Dim objStyle As System.Web.UI.WebControls.TableItemStyle

        objStyle = __ctrl

        objStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Left

    End Sub

    Private Sub __BuildControl__control46(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        Dim objStyle As System.Web.UI.WebControls.TableItemStyle

        objStyle = __ctrl

    End Sub

    ''' <summary>
    ''' Builds the second hidden TemplateField, which holds lblbalamt with left-aligned item cells.
    ''' </summary>
    Private Function __BuildControl__control42() As System.Web.UI.WebControls.TemplateField

        Dim __ctrl As System.Web.UI.WebControls.TemplateField

        __ctrl = New System.Web.UI.WebControls.TemplateField

        __ctrl.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control43), Nothing)

        __ctrl.Visible = False

        __ctrl.HeaderText = ""

        Me.__BuildControl__control45(__ctrl.ItemStyle)

        Me.__BuildControl__control46(__ctrl.HeaderStyle)

        Return __ctrl

    End Function

    Private Sub __BuildControl__control48(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        Dim objStyle As System.Web.UI.WebControls.TableItemStyle

        objStyle = __ctrl

        objStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Left

    End Sub

    Private Sub __BuildControl__control49(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        Dim objStyle As System.Web.UI.WebControls.TableItemStyle

        objStyle = __ctrl

        __ctrl.CssClass = "hleftalign"

    End Sub

    ''' <summary>
    ''' Plain bound column that reads the SI# field; each cell shows the field's value formatted
    ''' with default settings.
    ''' </summary>
    Private Function __BuildControl__control47() As System.Web.UI.WebControls.BoundField

        Dim __ctrl As System.Web.UI.WebControls.BoundField

        __ctrl = New System.Web.UI.WebControls.BoundField

        __ctrl.DataField = "SI#"

        __ctrl.HeaderText = "Sl#"

        Me.__BuildControl__control48(__ctrl.ItemStyle)

        Me.__BuildControl__control49(__ctrl.HeaderStyle)

        Return __ctrl

    End Function

    ''' <summary>
    ''' Header template for the batch column: the static caption Batch # between whitespace.
    ''' </summary>
    Private Sub __BuildControl__control51(ByVal __ctrl As System.Web.UI.Control)

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)


        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            Batch #" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))

    End Sub

    ''' <summary>
    ''' Builds a literal that renders an input button showing the row's RC_NO.
    ''' </summary>
    Private Function __BuildControl__control53() As System.Web.UI.DataBoundLiteralControl

        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        ' The arguments (2, 1) allocate two static strings and one data-bound string, rendered
        ' interleaved as static 0, bound 0, static 1; so the bound value lands between value=' and
        ' '/>. With RC_NO 1234 the row renders an input whose value is 1234.
        __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.TemplateControl = Me

        __ctrl.SetStaticString(0, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            <input id=""btnRemno"" class=""New" & _
            "Button btnstyle"" type=""button"" style=""width:50px"" value='")

        __ctrl.SetStaticString(1, "'/>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            ")

        ' The DataBinding handler must run before render, because the bound slot is otherwise
        ' empty and the input renders with an empty value.
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBind__control53)

        Return __ctrl

    End Function

    ''' <summary>
    ''' Writes the row's RC_NO as text into slot 0 of the literal, using the current culture;
    ''' Nothing or DBNull become an empty string.
    ''' </summary>
    Public Sub __DataBind__control53(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.IDataItemContainer

        Dim target As System.Web.UI.DataBoundLiteralControl

        target = CType((sender), System.Web.UI.DataBoundLiteralControl)

        Container = CType((target.BindingContainer), System.Web.UI.IDataItemContainer)

        target.SetDataBoundString(0, System.Convert.ToString(System.Web.UI.DataBinder.Eval(Container, "DataItem.RC_NO"), System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    ''' <summary>
    ''' Builds the lnkbatchno server Button, whose text is also the row's RC_NO.
    ''' </summary>
    Private Function __BuildControl__control54() As System.Web.UI.WebControls.Button

        Dim __ctrl As System.Web.UI.WebControls.Button

        __ctrl = New System.Web.UI.WebControls.Button

        __ctrl.TemplateControl = Me

        ' The skin is applied first so that the ID, CommandName, CssClass and style set below
        ' override it.
        __ctrl.ApplyStyleSheetSkin(Me)

        __ctrl.ID = "lnkbatchno"

        ' A click posts back and raises the grid's row command with the name Edit1. Because this
        ' is not the built-in Edit name, the grid does not switch the row into edit mode on its
        ' own; handling is left to the row-command handler.
        __ctrl.CommandName = "Edit1"

        __ctrl.CssClass = "f"

        ' display:none keeps the server button in the page but out of sight. It is a WebControl,
        ' not an HtmlControl, so the style write-back in OnPreLoad does not reach it.
        __ctrl.Attributes("Style") = "display:none"

        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control54)

        Return __ctrl

    End Function

    ''' <summary>
    ''' Sets the button's Text from DataItem.RC_NO, so the hidden server button and the visible
    ''' input carry the same number.
    ''' </summary>
    Public Sub __DataBinding__control54(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.IDataItemContainer

        Dim target As System.Web.UI.WebControls.Button

        target = CType((sender), System.Web.UI.WebControls.Button)

        Container = CType((target.BindingContainer), System.Web.UI.IDataItemContainer)

        target.Text = System.Convert.ToString(System.Web.UI.DataBinder.Eval(Container, "DataItem.RC_NO"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Item template body for the batch column: the literal input first, then the hidden lnkbatchno
    ''' button, then trailing whitespace, in rendering order.
    ''' </summary>
    Private Sub __BuildControl__control52(ByVal __ctrl As System.Web.UI.Control)

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)


        Dim ctrl1 As System.Web.UI.DataBoundLiteralControl

        ctrl1 = Me.__BuildControl__control53

        __parser.AddParsedSubObject(ctrl1)

        Dim lnkbatchno As System.Web.UI.WebControls.Button

        lnkbatchno = Me.__BuildControl__control54

        __parser.AddParsedSubObject(lnkbatchno)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))

    End Sub

    Private Sub __BuildControl__control55(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        Dim objStyle As System.Web.UI.WebControls.TableItemStyle

        objStyle = __ctrl

        __ctrl.CssClass = ""

    End Sub

    Private Sub __BuildControl__control56(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        Dim objStyle As System.Web.UI.WebControls.TableItemStyle

        objStyle = __ctrl

        __ctrl.CssClass = ""

    End Sub

    ''' <summary>
    ''' Builds the batch column from a static header template and an item template, with empty class
    ''' names on both the item and the header styles.
    ''' </summary>
    Private Function __BuildControl__control50() As System.Web.UI.WebControls.TemplateField

        Dim __ctrl As System.Web.UI.WebControls.TemplateField

        __ctrl = New System.Web.UI.WebControls.TemplateField

        __ctrl.HeaderTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control51)

        ' As with the other item templates, passing Nothing for the extract method means no values
        ' are read back from this column.
        __ctrl.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control52), Nothing)

        __ctrl.HeaderText = ""

        Me.__BuildControl__control55(__ctrl.ItemStyle)

        Me.__BuildControl__control56(__ctrl.HeaderStyle)

        Return __ctrl

    End Function

    Private Sub __BuildControl__control58(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        Dim objStyle As System.Web.UI.WebControls.TableItemStyle

        objStyle = __ctrl

        objStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Left

    End Sub

    Private Sub __BuildControl__control59(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        Dim objStyle As System.Web.UI.WebControls.TableItemStyle

        objStyle = __ctrl

        objStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Left

    End Sub

    ''' <summary>
    ''' Bound column for the RCD_DATE field.
    ''' </summary>
    Private Function __BuildControl__control57() As System.Web.UI.WebControls.BoundField

        Dim __ctrl As System.Web.UI.WebControls.BoundField

        __ctrl = New System.Web.UI.WebControls.BoundField

        __ctrl.DataField = "RCD_DATE"

        __ctrl.HeaderText = "Receipt Date"

        ' The format gives a two-digit day and month and a four-digit year. The slash is a
        ' placeholder for the current culture's date separator, and if the field holds a string
        ' rather than a date, the format has no effect.
        __ctrl.DataFormatString = "{0:dd/MM/yyyy}"

        Me.__BuildControl__control58(__ctrl.ItemStyle)

        Me.__BuildControl__control59(__ctrl.HeaderStyle)

        Return __ctrl

    End Function

    Private Sub __BuildControl__control61(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        Dim objStyle As System.Web.UI.WebControls.TableItemStyle

        objStyle = __ctrl

        objStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Left

    End Sub

    Private Sub __BuildControl__control62(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        Dim objStyle As System.Web.UI.WebControls.TableItemStyle

        objStyle = __ctrl

        objStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Left

    End Sub

    ''' <summary>
    ''' Bound column for the RCC_CHQDDNO field, left-aligned in both the cells and the header.
    ''' </summary>
    Private Function __BuildControl__control60() As System.Web.UI.WebControls.BoundField

        Dim __ctrl As System.Web.UI.WebControls.BoundField

        __ctrl = New System.Web.UI.WebControls.BoundField

        __ctrl.DataField = "RCC_CHQDDNO"

        __ctrl.HeaderText = "Cheque #"

        Me.__BuildControl__control61(__ctrl.ItemStyle)

        Me.__BuildControl__control62(__ctrl.HeaderStyle)

        Return __ctrl

    End Function

    Private Sub __BuildControl__control64(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        Dim objStyle As System.Web.UI.WebControls.TableItemStyle

        objStyle = __ctrl

        objStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Right

    End Sub

    Private Sub __BuildControl__control65(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        Dim objStyle As System.Web.UI.WebControls.TableItemStyle

        objStyle = __ctrl

        objStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Right

        __ctrl.CssClass = "RightAlign"

    End Sub

    ''' <summary>
    ''' Bound column for the RCN_CHK field, right-aligned, with the RightAlign class on the header.
    ''' </summary>
    Private Function __BuildControl__control63() As System.Web.UI.WebControls.BoundField

        Dim __ctrl As System.Web.UI.WebControls.BoundField

        __ctrl = New System.Web.UI.WebControls.BoundField

        __ctrl.DataField = "RCN_CHK"

        __ctrl.HeaderText = "Cheque"

        ' The format always shows two decimals and groups thousands using the current culture's
        ' separators: 1234.5 becomes 1,234.50 under an en-US culture and 0 becomes 0.00. Values
        ' that are strings pass through unformatted.
        __ctrl.DataFormatString = "{0:##,##0.00}"

        Me.__BuildControl__control64(__ctrl.ItemStyle)

        Me.__BuildControl__control65(__ctrl.HeaderStyle)

        Return __ctrl

    End Function

    Private Sub __BuildControl__control67(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        Dim objStyle As System.Web.UI.WebControls.TableItemStyle

        objStyle = __ctrl

        objStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Right

    End Sub

    Private Sub __BuildControl__control68(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        Dim objStyle As System.Web.UI.WebControls.TableItemStyle

        objStyle = __ctrl

        objStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Right

        __ctrl.CssClass = "RightAlign"

    End Sub

    ''' <summary>
    ''' Bound column for the RCN_CASH field, with the same number format and alignment as the cheque
    ''' column.
    ''' </summary>
    Private Function __BuildControl__control66() As System.Web.UI.WebControls.BoundField

        Dim __ctrl As System.Web.UI.WebControls.BoundField

        __ctrl = New System.Web.UI.WebControls.BoundField

        __ctrl.DataField = "RCN_CASH"

        __ctrl.HeaderText = "Cash"

        __ctrl.DataFormatString = "{0:##,##0.00}"

        Me.__BuildControl__control67(__ctrl.ItemStyle)

        Me.__BuildControl__control68(__ctrl.HeaderStyle)

        Return __ctrl

    End Function

    Private Sub __BuildControl__control70(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        Dim objStyle As System.Web.UI.WebControls.TableItemStyle

        objStyle = __ctrl

        objStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Right

    End Sub

    Private Sub __BuildControl__control71(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        Dim objStyle As System.Web.UI.WebControls.TableItemStyle

        objStyle = __ctrl

        __ctrl.CssClass = "RightAlign"

    End Sub

    ''' <summary>
    ''' Bound column for the RCN_DD field. Its header style sets only the RightAlign class and no
    ''' HorizontalAlign, so the header's alignment depends on that class.
    ''' </summary>
    Private Function __BuildControl__control69() As System.Web.UI.WebControls.BoundField

        Dim __ctrl As System.Web.UI.WebControls.BoundField

        __ctrl = New System.Web.UI.WebControls.BoundField

        __ctrl.DataField = "RCN_DD"

        __ctrl.HeaderText = "DD"

        __ctrl.DataFormatString = "{0:##,##0.00}"

        Me.__BuildControl__control70(__ctrl.ItemStyle)

        Me.__BuildControl__control71(__ctrl.HeaderStyle)

        Return __ctrl

    End Function

    Private Sub __BuildControl__control73(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        Dim objStyle As System.Web.UI.WebControls.TableItemStyle

        objStyle = __ctrl

        objStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Right

    End Sub

    Private Sub __BuildControl__control74(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        Dim objStyle As System.Web.UI.WebControls.TableItemStyle

        objStyle = __ctrl

        objStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Right

        __ctrl.CssClass = "RightAlign"

    End Sub

    ''' <summary>
    ''' Bound column for the RCN_NEFT field, formatted and right-aligned like the other amount
    ''' columns.
    ''' </summary>
    Private Function __BuildControl__control72() As System.Web.UI.WebControls.BoundField

        Dim __ctrl As System.Web.UI.WebControls.BoundField

        __ctrl = New System.Web.UI.WebControls.BoundField

        __ctrl.DataField = "RCN_NEFT"

        __ctrl.HeaderText = "Bank Transfer"

        __ctrl.DataFormatString = "{0:##,##0.00}"

        Me.__BuildControl__control73(__ctrl.ItemStyle)

        Me.__BuildControl__control74(__ctrl.HeaderStyle)

        Return __ctrl

    End Function

    Private Sub __BuildControl__control76(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        Dim objStyle As System.Web.UI.WebControls.TableItemStyle

        objStyle = __ctrl

        objStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Right

    End Sub

    Private Sub __BuildControl__control77(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        Dim objStyle As System.Web.UI.WebControls.TableItemStyle

        objStyle = __ctrl

        objStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Right

        __ctrl.CssClass = "RightAlign"

    End Sub

    ''' <summary>
    ''' Bound column for the totamt field. Its total comes from the data source; nothing in this
    ''' page sums the amount columns.
    ''' </summary>
    Private Function __BuildControl__control75() As System.Web.UI.WebControls.BoundField

        Dim __ctrl As System.Web.UI.WebControls.BoundField

        __ctrl = New System.Web.UI.WebControls.BoundField

        __ctrl.DataField = "totamt"

        __ctrl.HeaderText = "Total Amount"

        __ctrl.DataFormatString = "{0:##,##0.00}"

        Me.__BuildControl__control76(__ctrl.ItemStyle)

        Me.__BuildControl__control77(__ctrl.HeaderStyle)

        Return __ctrl

    End Function

    Private Sub __BuildControl__control79(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        Dim objStyle As System.Web.UI.WebControls.TableItemStyle

        objStyle = __ctrl

        objStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Right

    End Sub

    Private Sub __BuildControl__control80(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        Dim objStyle As System.Web.UI.WebControls.TableItemStyle

        objStyle = __ctrl

        objStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Right

        __ctrl.CssClass = "RightAlign"

    End Sub

    ''' <summary>
    ''' Bound column for the allocatedamt field, formatted like the other amounts.
    ''' </summary>
    Private Function __BuildControl__control78() As System.Web.UI.WebControls.BoundField

        Dim __ctrl As System.Web.UI.WebControls.BoundField

        __ctrl = New System.Web.UI.WebControls.BoundField

        __ctrl.DataField = "allocatedamt"

        __ctrl.HeaderText = "Allocated Amount"

        __ctrl.DataFormatString = "{0:##,##0.00}"

        Me.__BuildControl__control79(__ctrl.ItemStyle)

        Me.__BuildControl__control80(__ctrl.HeaderStyle)

        Return __ctrl

    End Function

    Private Sub __BuildControl__control82(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        Dim objStyle As System.Web.UI.WebControls.TableItemStyle

        objStyle = __ctrl

        objStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Right

    End Sub

    Private Sub __BuildControl__control83(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        Dim objStyle As System.Web.UI.WebControls.TableItemStyle

        objStyle = __ctrl

        __ctrl.CssClass = "RightAlign"

    End Sub

    ''' <summary>
    ''' Bound column for the Balance field, shown formatted here, while the hidden lblbalamt carries
    ''' the same field unformatted.
    ''' </summary>
    Private Function __BuildControl__control81() As System.Web.UI.WebControls.BoundField

        Dim __ctrl As System.Web.UI.WebControls.BoundField

        __ctrl = New System.Web.UI.WebControls.BoundField

        __ctrl.DataField = "Balance"

        __ctrl.HeaderText = "Balance Amount"

        __ctrl.DataFormatString = "{0:##,##0.00}"

        Me.__BuildControl__control82(__ctrl.ItemStyle)

        Me.__BuildControl__control83(__ctrl.HeaderStyle)

        Return __ctrl

    End Function

    Private Sub __BuildControl__control85(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        Dim objStyle As System.Web.UI.WebControls.TableItemStyle

        objStyle = __ctrl

        objStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Right

    End Sub

    Private Sub __BuildControl__control86(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        Dim objStyle As System.Web.UI.WebControls.TableItemStyle

        objStyle = __ctrl

        objStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Right

        __ctrl.CssClass = "RightAlign"

    End Sub

    ''' <summary>
    ''' Bound column for the extraamt field; like the other amount columns, it shows two decimals
    ''' with grouping, for example 0.5 as 0.50.
    ''' </summary>
    Private Function __BuildControl__control84() As System.Web.UI.WebControls.BoundField

        Dim __ctrl As System.Web.UI.WebControls.BoundField

        __ctrl = New System.Web.UI.WebControls.BoundField

        __ctrl.DataField = "extraamt"

        __ctrl.HeaderText = "Extra Amount"

        __ctrl.DataFormatString = "{0:##,##0.00}"

        Me.__BuildControl__control85(__ctrl.ItemStyle)

        Me.__BuildControl__control86(__ctrl.HeaderStyle)

        Return __ctrl

    End Function

End Class
End Namespace
