Namespace ASP
Partial Public Class insurance_autoallocation_aspx
    Inherits Global.Insurance_AutoAllocation

    '''<summary>
    '''__BuildControl__control16 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control16() As Web.UI.HtmlControls.HtmlTableCell
        ' Builds a 35% wide table cell holding hdnmhcode, divcustomer and divbilltype, in that
        ' order, each made by its own builder method. The cell is returned unattached; control11
        ' adds it to the search row's Cells collection.
        Dim ctrl As Web.UI.HtmlControls.HtmlTableCell

        Dim __parser As Web.UI.IParserAccessor

        ' The "td" argument sets the tag name the cell renders with.
        ctrl = New Web.UI.HtmlControls.HtmlTableCell("td")
        __parser = ctrl
        ' The cell is filled through IParserAccessor. Each AddParsedSubObject call appends one
        ' child to the cell's Controls in call order, which is also render order. The whitespace
        ' literals between children keep the markup's line breaks. Between inline elements that
        ' whitespace can show as a small gap, so removing it may shift the layout.
        ctrl.NoWrap = true
        ctrl.Attributes.Add("style", "width: 35%;")

        Dim __ctrl As System.Web.UI.Control

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                           "))

        ' Each child builder creates its control and also stores it in the matching page field, so
        ' building this cell sets those fields as a side effect.
        __ctrl = Me.__BuildControlhdnmhcode()
        __parser.AddParsedSubObject(__ctrl)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))

        __ctrl = Me.__BuildControldivcustomer()
        __parser.AddParsedSubObject(__ctrl)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))

        __ctrl = Me.__BuildControldivbilltype()
        __parser.AddParsedSubObject(__ctrl)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    "))

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControlbtnSearch control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlbtnSearch() As Web.UI.HtmlControls.HtmlInputButton
        ' Creates the main Search button and stores it in btnSearch. It renders as an input of
        ' type "button", so clicking it does not submit the form; any search action must come from
        ' a handler attached to it.
        Dim ctrl As Web.UI.HtmlControls.HtmlInputButton

        Dim __parser As Web.UI.IParserAccessor

        ctrl = New Web.UI.HtmlControls.HtmlInputButton
        __parser = ctrl
        ' Assigning the field before returning lets page code reach this exact instance once the
        ' tree is built. Replacing the field later would not change what is rendered.
        Me.btnSearch = ctrl
        ctrl.Attributes.Add("type", "button")
        ' With no naming-container prefix the rendered id is "btnSearch", so client lookups by
        ' that id depend on this value staying unchanged.
        ctrl.ID = "btnSearch"
        ctrl.Attributes.Add("class", "NewButton")
        ctrl.Attributes.Add("title", "Click to search")

        ' accesskey R pairs with the caption "Search[Alt+R]". The modifier key actually used
        ' depends on the browser, so keep caption and accesskey in step when changing either.
        ctrl.Attributes.Add("accesskey", "R")

        ctrl.Attributes.Add("style", "width: 100px;height:30px;  font-size: 13px;")
        ctrl.Value = "Search[Alt+R]"

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControlbtnClear control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlbtnClear() As Web.UI.HtmlControls.HtmlInputButton
        ' Builds the Clear button the same way as btnSearch and stores it in btnClear; control17
        ' places it after Search in the same cell.
        Dim ctrl As Web.UI.HtmlControls.HtmlInputButton

        Dim __parser As Web.UI.IParserAccessor

        ctrl = New Web.UI.HtmlControls.HtmlInputButton
        __parser = ctrl
        Me.btnClear = ctrl
        ctrl.Attributes.Add("type", "button")
        ctrl.ID = "btnClear"
        ctrl.Attributes.Add("title", "Click to clear")

        ' accesskey C matches the caption "Clear[Alt+C]" and must stay different from the R used
        ' by btnSearch, or both buttons would claim one shortcut.
        ctrl.Attributes.Add("accesskey", "C")

        ctrl.Attributes.Add("class", "NewButton")
        ' The 10px left margin spaces this button away from the Search button added just before it
        ' in control17.
        ctrl.Attributes.Add("style", "width: 100px;height:30px; margin-left: 10px; font-size: 13px; display: normal")
        ctrl.Value = "Clear[Alt+C]"

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control17 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control17() As Web.UI.HtmlControls.HtmlTableCell
        ' Builds the 25% wide cell holding the two buttons. btnSearch is added before btnClear, so
        ' Search renders on the left.
        Dim ctrl As Web.UI.HtmlControls.HtmlTableCell

        Dim __parser As Web.UI.IParserAccessor

        ctrl = New Web.UI.HtmlControls.HtmlTableCell("td")
        __parser = ctrl
        ctrl.Attributes.Add("style", "width: 25%")

        Dim __ctrl As System.Web.UI.Control

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                                             "))

        __ctrl = Me.__BuildControlbtnSearch()
        __parser.AddParsedSubObject(__ctrl)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))

        __ctrl = Me.__BuildControlbtnClear()
        __parser.AddParsedSubObject(__ctrl)

        ' The trailing literal holds two line breaks, vbCrLf and then ChrW(13) & ChrW(10), each a
        ' carriage return plus line feed, followed by indentation. It only affects whitespace in
        ' the output.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    "))

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control11 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControl__control11(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        ' Fills the Cells collection of the single row in tblcustsearch with six cells, control12
        ' through control17. Cells render left to right in the order they are added, so this call
        ' order is the column order: the 35% control16 comes fifth and the button cell control17
        ' last.
        Dim c1 As Global.System.Web.UI.HtmlControls.HtmlTableCell

        ' c1 is reused for every cell. Add stores the current cell before c1 is reassigned, so
        ' earlier cells are not lost.
        c1 = Me.__BuildControl__control12

        __ctrl.Add(c1)

        c1 = Me.__BuildControl__control13

        __ctrl.Add(c1)

        c1 = Me.__BuildControl__control14

        __ctrl.Add(c1)

        c1 = Me.__BuildControl__control15

        __ctrl.Add(c1)

        c1 = Me.__BuildControl__control16

        __ctrl.Add(c1)

        c1 = Me.__BuildControl__control17

        __ctrl.Add(c1)
    End Sub

    '''<summary>
    '''__BuildControl__control10 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control10() As Web.UI.HtmlControls.HtmlTableRow
        ' Creates the only row of tblcustsearch and hands its Cells collection to control11 to
        ' fill. The empty style attribute renders as style="" and has no visual effect.
        Dim ctrl As Web.UI.HtmlControls.HtmlTableRow

        ctrl = New Web.UI.HtmlControls.HtmlTableRow
        ctrl.Attributes.Add("style", "")

        ' Cells are added to the row's typed Cells collection rather than through
        ' AddParsedSubObject, so no whitespace literals appear between them.
        Me.__BuildControl__control11(ctrl.Cells)

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control9 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControl__control9(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRowCollection)
        ' Adds the one row built by control10 to the rows collection it receives; tblcustsearch's
        ' builder is its caller.
        Dim c1 As Global.System.Web.UI.HtmlControls.HtmlTableRow

        c1 = Me.__BuildControl__control10

        __ctrl.Add(c1)
    End Sub

    '''<summary>
    '''__BuildControltblcustsearch control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControltblcustsearch() As Web.UI.HtmlControls.HtmlTable
        ' Builds the customer-search table and stores it in tblcustsearch: full width, no border
        ' or cell spacing, 2px cell padding. Its content comes from the chain control9, control10,
        ' control11, which produces one row of six cells.
        Dim ctrl As Web.UI.HtmlControls.HtmlTable

        Dim __parser As Web.UI.IParserAccessor

        ctrl = New Web.UI.HtmlControls.HtmlTable
        __parser = ctrl
        Me.tblcustsearch = ctrl
        ctrl.ID = "tblcustsearch"
        ctrl.Width = "100%"
        ctrl.Border = 0
        ctrl.CellSpacing = 0
        ctrl.CellPadding = 2
        ' Unlike tblbatchno, this table has no display:none and is visible on first render; the
        ' 7px top padding spaces it inside AppSearch's grey strip.
        ctrl.Attributes.Add("style", " display: normal; padding-top: 7px;")

        ' Rows go into the table's Rows collection, which holds only HtmlTableRow objects, so no
        ' literal text is placed between rows.
        Me.__BuildControl__control9(ctrl.Rows)

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control21 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control21() As Web.UI.HtmlControls.HtmlTableCell
        ' Builds the first cell of the batch row, holding the bold text "RA Settled Date" in a
        ' span with id spnsettleddate. That span is plain markup, not a server control, so only
        ' client script can find it, by that id.
        Dim ctrl As Web.UI.HtmlControls.HtmlTableCell

        Dim __parser As Web.UI.IParserAccessor

        ctrl = New Web.UI.HtmlControls.HtmlTableCell("td")
        __parser = ctrl
        ctrl.Attributes.Add("style", "width: 11%;")

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        <span id=""spnsettleddate"" class="" "" style=""width: 5%""><b>RA Settled Date</b></span>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    "))

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControltxtFromDate control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControltxtFromDate() As Web.UI.HtmlControls.HtmlInputText
        ' Creates the From date box and stores it in txtFromDate. The "DD/MM/YYYY" placeholder
        ' only shows a hint while the box is empty, and "Mandatory" is just a CSS class, so
        ' nothing in these builders checks the format or whether a value was entered.
        Dim ctrl As Web.UI.HtmlControls.HtmlInputText

        Dim __parser As Web.UI.IParserAccessor

        ctrl = New Web.UI.HtmlControls.HtmlInputText
        __parser = ctrl
        Me.txtFromDate = ctrl
        ctrl.Attributes.Add("type", "text")
        ctrl.Name = "txtFromDate"
        ctrl.Attributes.Add("class", "Mandatory")
        ctrl.ID = "txtFromDate"
        ctrl.Attributes.Add("placeholder", "DD/MM/YYYY")
        ctrl.Attributes.Add("style", "width: 75px;")

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control22 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control22() As Web.UI.HtmlControls.HtmlTableCell
        ' Builds the nowrap cell with a bold "From" caption followed by txtFromDate. Its declared
        ' width is only 1%; nowrap keeps the caption and the input together, and their content
        ' widens the cell past that width.
        Dim ctrl As Web.UI.HtmlControls.HtmlTableCell

        Dim __parser As Web.UI.IParserAccessor

        ctrl = New Web.UI.HtmlControls.HtmlTableCell("td")
        __parser = ctrl
        ctrl.NoWrap = true
        ctrl.Attributes.Add("style", "width: 1%;")

        Dim __ctrl As System.Web.UI.Control

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        <b>From</b>&nbsp&nbsp &nbsp;"))

        __ctrl = Me.__BuildControltxtFromDate()
        __parser.AddParsedSubObject(__ctrl)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    "))

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControltxtToDate control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControltxtToDate() As Web.UI.HtmlControls.HtmlInputText
        ' Creates the To date box and stores it in txtToDate. It mirrors txtFromDate in class,
        ' placeholder and 75px width, so change the two together to keep the date pair consistent.
        Dim ctrl As Web.UI.HtmlControls.HtmlInputText

        Dim __parser As Web.UI.IParserAccessor

        ctrl = New Web.UI.HtmlControls.HtmlInputText
        __parser = ctrl
        Me.txtToDate = ctrl
        ctrl.Attributes.Add("type", "text")
        ctrl.Attributes.Add("class", "Mandatory")
        ctrl.Name = "txtToDate"
        ctrl.ID = "txtToDate"
        ctrl.Attributes.Add("placeholder", "DD/MM/YYYY")
        ctrl.Attributes.Add("style", "width: 75px;")

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control23 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control23() As Web.UI.HtmlControls.HtmlTableCell
        ' Builds the 12% nowrap cell with the bold "To" caption and txtToDate, following the same
        ' pattern as control22.
        Dim ctrl As Web.UI.HtmlControls.HtmlTableCell

        Dim __parser As Web.UI.IParserAccessor

        ctrl = New Web.UI.HtmlControls.HtmlTableCell("td")
        __parser = ctrl
        ctrl.Attributes.Add("style", "width: 12%")
        ctrl.NoWrap = true

        Dim __ctrl As System.Web.UI.Control

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        <b style=""margin-left: 0%;"">To</b>&nbsp&nbsp &nbsp;"))

        __ctrl = Me.__BuildControltxtToDate()
        __parser.AddParsedSubObject(__ctrl)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    "))

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControlchksIp control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlchksIp() As Web.UI.HtmlControls.HtmlInputCheckBox
        ' Creates a checkbox that starts checked and stores it in chksIp. It is the first of five
        ' boxes placed in divModuleSel (chksIp, chksOpc, chksOpd, chksPbl, chksBil), and all five
        ' start checked.
        Dim ctrl As Web.UI.HtmlControls.HtmlInputCheckBox

        Dim __parser As Web.UI.IParserAccessor

        ctrl = New Web.UI.HtmlControls.HtmlInputCheckBox
        __parser = ctrl
        Me.chksIp = ctrl
        ctrl.ID = "chksIp"
        ctrl.Name = "chkIp"
        ctrl.Attributes.Add("type", "checkbox")
        ' Checked = true is only the initial state; on a postback ASP.NET loads the posted state
        ' of the box over this default.
        ctrl.Checked = true

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControlchksOpc control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlchksOpc() As Web.UI.HtmlControls.HtmlInputCheckBox
        ' Follows the same pattern as chksIp for the chksOpc field, also starting checked.
        Dim ctrl As Web.UI.HtmlControls.HtmlInputCheckBox

        Dim __parser As Web.UI.IParserAccessor

        ctrl = New Web.UI.HtmlControls.HtmlInputCheckBox
        __parser = ctrl
        Me.chksOpc = ctrl
        ctrl.ID = "chksOpc"
        ctrl.Name = "chkOpConsolidate"
        ctrl.Attributes.Add("type", "checkbox")
        ctrl.Checked = true

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControlchksOpd control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlchksOpd() As Web.UI.HtmlControls.HtmlInputCheckBox
        ' Follows the same pattern for chksOpd, also starting checked.
        Dim ctrl As Web.UI.HtmlControls.HtmlInputCheckBox

        Dim __parser As Web.UI.IParserAccessor

        ctrl = New Web.UI.HtmlControls.HtmlInputCheckBox
        __parser = ctrl
        Me.chksOpd = ctrl
        ctrl.ID = "chksOpd"
        ctrl.Name = "chkOpDirect"
        ctrl.Attributes.Add("type", "checkbox")
        ctrl.Checked = true

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControlchksPbl control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlchksPbl() As Web.UI.HtmlControls.HtmlInputCheckBox
        ' Follows the same pattern for chksPbl, also starting checked.
        Dim ctrl As Web.UI.HtmlControls.HtmlInputCheckBox

        Dim __parser As Web.UI.IParserAccessor

        ctrl = New Web.UI.HtmlControls.HtmlInputCheckBox
        __parser = ctrl
        Me.chksPbl = ctrl
        ctrl.ID = "chksPbl"
        ctrl.Name = "chkPharmacy"
        ctrl.Attributes.Add("type", "checkbox")
        ctrl.Checked = true

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControlchksBil control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlchksBil() As Web.UI.HtmlControls.HtmlInputCheckBox
        ' Follows the same pattern for chksBil, also starting checked. It is the last box in
        ' divModuleSel and is followed by the "Billing" caption.
        Dim ctrl As Web.UI.HtmlControls.HtmlInputCheckBox

        Dim __parser As Web.UI.IParserAccessor

        ctrl = New Web.UI.HtmlControls.HtmlInputCheckBox
        __parser = ctrl
        Me.chksBil = ctrl
        ctrl.ID = "chksBil"
        ctrl.Name = "chkBilling"
        ctrl.Attributes.Add("type", "checkbox")
        ctrl.Checked = true

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControldivModuleSel control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControldivModuleSel() As Web.UI.HtmlControls.HtmlGenericControl
        ' Builds the module-selection panel stored in divModuleSel: a grey, 122px wide div holding
        ' the five checkboxes, each preceded by a block of markup read from the page's resources.
        ' The panel renders with display:none, so it stays invisible until its style is changed.
        Dim ctrl As Web.UI.HtmlControls.HtmlGenericControl

        Dim __parser As Web.UI.IParserAccessor

        ctrl = New Web.UI.HtmlControls.HtmlGenericControl("div")
        __parser = ctrl
        Me.divModuleSel = ctrl
        ctrl.ID = "divModuleSel"
        ctrl.Attributes.Add("class", "")
        ctrl.Attributes.Add("style", "left: 9px; background-color: #DFDFDF; padding-top: 2px; display: none; width: 122px; text-align: left")

        Dim __ctrl As System.Web.UI.Control

        ' CreateResourceBasedLiteralControl takes text from the page's resource data by offset and
        ' length, here 326 starting at 41192. The blocks lie end to end: 41192+326 = 41518,
        ' 41518+456 = 41974, 41974+468 = 42442, 42442+463 = 42905, 42905+462 = 43367. Each offset
        ' therefore depends on every length before it and must match the stored resource.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(41192, 326, True))

        __ctrl = Me.__BuildControlchksIp()
        __parser.AddParsedSubObject(__ctrl)

        ' This block starts exactly where the previous one ended (41518) and sits between chksIp
        ' and chksOpc.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(41518, 456, True))

        __ctrl = Me.__BuildControlchksOpc()
        __parser.AddParsedSubObject(__ctrl)

        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(41974, 468, True))

        __ctrl = Me.__BuildControlchksOpd()
        __parser.AddParsedSubObject(__ctrl)

        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(42442, 463, True))

        __ctrl = Me.__BuildControlchksPbl()
        __parser.AddParsedSubObject(__ctrl)

        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(42905, 462, True))

        __ctrl = Me.__BuildControlchksBil()
        __parser.AddParsedSubObject(__ctrl)

        ' The closing literal supplies the "Billing" caption and closes a </span> and a </p>. Any
        ' edit to the markup before this point must keep those tags balanced.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                            Billing</span>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    </p>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control24 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control24() As Web.UI.HtmlControls.HtmlTableCell
        ' Builds the 9% cell holding the module panel: a resource block of 809 at offset 43367,
        ' then divModuleSel, then closing text. 43367 continues the chain from divModuleSel's last
        ' block (42905+462). The next block, used by divReceipthead, starts at 43367+809 = 44176.
        Dim ctrl As Web.UI.HtmlControls.HtmlTableCell

        Dim __parser As Web.UI.IParserAccessor

        ctrl = New Web.UI.HtmlControls.HtmlTableCell("td")
        __parser = ctrl
        ctrl.Attributes.Add("style", "width: 9%")

        Dim __ctrl As System.Web.UI.Control

        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(43367, 809, True))

        __ctrl = Me.__BuildControldivModuleSel()
        __parser.AddParsedSubObject(__ctrl)

        ' The closing </img> and </span> end markup that begins before divModuleSel, which places
        ' the panel inside it. Keep these tags paired with whatever opens them when editing either
        ' side.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                            </img>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </span>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    "))

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControlchkStatus control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlchkStatus() As Web.UI.HtmlControls.HtmlInputCheckBox
        ' Creates the chkStatus box, which control25 labels "Including Fully Allocated". Checked
        ' is never set here, so unlike the five module boxes it starts cleared.
        Dim ctrl As Web.UI.HtmlControls.HtmlInputCheckBox

        Dim __parser As Web.UI.IParserAccessor

        ctrl = New Web.UI.HtmlControls.HtmlInputCheckBox
        __parser = ctrl
        Me.chkStatus = ctrl
        ctrl.ID = "chkStatus"
        ctrl.Name = "chkIp"
        ctrl.Attributes.Add("type", "checkbox")

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control25 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control25() As Web.UI.HtmlControls.HtmlTableCell
        ' Builds the 14% cell holding chkStatus inside a span, followed by a label whose for
        ' attribute names "chkStatus".
        Dim ctrl As Web.UI.HtmlControls.HtmlTableCell

        Dim __parser As Web.UI.IParserAccessor

        ctrl = New Web.UI.HtmlControls.HtmlTableCell("td")
        __parser = ctrl
        ctrl.Attributes.Add("style", "width: 14%")

        Dim __ctrl As System.Web.UI.Control

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        <span>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        __ctrl = Me.__BuildControlchkStatus()
        __parser.AddParsedSubObject(__ctrl)

        ' Clicking the label toggles the box only while the checkbox's rendered client id is
        ' exactly "chkStatus". If a naming container prefixes that id, this for value must change
        ' with it.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                          <label for=""chkStatus"">Including Fully Allocated</label> </span>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    "))

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControlchkrej control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlchkrej() As Web.UI.HtmlControls.HtmlInputCheckBox
        ' Creates the chkrej box, which starts cleared; control26 labels it "Only Fully Rejected
        ' Settlement".
        Dim ctrl As Web.UI.HtmlControls.HtmlInputCheckBox

        Dim __parser As Web.UI.IParserAccessor

        ctrl = New Web.UI.HtmlControls.HtmlInputCheckBox
        __parser = ctrl
        Me.chkrej = ctrl
        ctrl.ID = "chkrej"
        ctrl.Name = "chkIp"
        ctrl.Attributes.Add("type", "checkbox")

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control26 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control26() As Web.UI.HtmlControls.HtmlTableCell
        ' Builds the 16% cell for chkrej with the same span-plus-label layout as control25. Its
        ' for="chkrej" relies on the same match with the rendered id.
        Dim ctrl As Web.UI.HtmlControls.HtmlTableCell

        Dim __parser As Web.UI.IParserAccessor

        ctrl = New Web.UI.HtmlControls.HtmlTableCell("td")
        __parser = ctrl
        ctrl.Attributes.Add("style", "width: 16%")

        Dim __ctrl As System.Web.UI.Control

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        <span>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        __ctrl = Me.__BuildControlchkrej()
        __parser.AddParsedSubObject(__ctrl)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                           <label for=""chkrej""> Only Fully Rejected Settlement</label> </span>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    "))

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControlChksearchnegamtreq control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlChksearchnegamtreq() As Web.UI.HtmlControls.HtmlInputCheckBox
        ' Creates the Chksearchnegamtreq box, which starts cleared; control27 labels it "Excl.-Ve
        ' Amt Bills". Its ID and Name are both "Chksearchnegamtreq".
        Dim ctrl As Web.UI.HtmlControls.HtmlInputCheckBox

        Dim __parser As Web.UI.IParserAccessor

        ctrl = New Web.UI.HtmlControls.HtmlInputCheckBox
        __parser = ctrl
        Me.Chksearchnegamtreq = ctrl
        ctrl.ID = "Chksearchnegamtreq"
        ctrl.Name = "Chksearchnegamtreq"
        ctrl.Attributes.Add("type", "checkbox")

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control27 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control27() As Web.UI.HtmlControls.HtmlTableCell
        ' Builds the left-aligned 11% cell for Chksearchnegamtreq. Align renders as the align
        ' attribute, and the label's for="Chksearchnegamtreq" again depends on the rendered id
        ' staying unchanged.
        Dim ctrl As Web.UI.HtmlControls.HtmlTableCell

        Dim __parser As Web.UI.IParserAccessor

        ctrl = New Web.UI.HtmlControls.HtmlTableCell("td")
        __parser = ctrl
        ctrl.Align = "left"
        ctrl.Attributes.Add("style", "width: 11%")

        Dim __ctrl As System.Web.UI.Control

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        <span>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        __ctrl = Me.__BuildControlChksearchnegamtreq()
        __parser.AddParsedSubObject(__ctrl)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                           <label for=""Chksearchnegamtreq""> Excl.-Ve Amt Bills </label></span>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    "))

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControlbtnSubSearch control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlbtnSubSearch() As Web.UI.HtmlControls.HtmlInputButton
        ' Creates the batch-row Search button and stores it in btnSubSearch. Unlike btnSearch it
        ' has no accesskey and its caption is plain "Search", so no keyboard shortcut reaches it.
        Dim ctrl As Web.UI.HtmlControls.HtmlInputButton

        Dim __parser As Web.UI.IParserAccessor

        ctrl = New Web.UI.HtmlControls.HtmlInputButton
        __parser = ctrl
        Me.btnSubSearch = ctrl
        ctrl.Attributes.Add("type", "button")
        ctrl.ID = "btnSubSearch"
        ctrl.Attributes.Add("title", "Click to search")
        ctrl.Attributes.Add("class", "NewButton")
        ctrl.Attributes.Add("style", "width: 100px;height:30px;  font-size: 13px;")
        ctrl.Value = "Search"

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControlbtnSubClear control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlbtnSubClear() As Web.UI.HtmlControls.HtmlInputButton
        ' Creates the batch-row Clear button and stores it in btnSubClear. It is narrower (80px)
        ' than the other buttons and renders with display:none, so it is invisible on first
        ' render.
        Dim ctrl As Web.UI.HtmlControls.HtmlInputButton

        Dim __parser As Web.UI.IParserAccessor

        ctrl = New Web.UI.HtmlControls.HtmlInputButton
        __parser = ctrl
        Me.btnSubClear = ctrl
        ctrl.Attributes.Add("type", "button")
        ctrl.ID = "btnSubClear"
        ctrl.Attributes.Add("title", "Click to clear")
        ctrl.Attributes.Add("class", "NewButton")
        ctrl.Attributes.Add("style", "width: 80px;  font-size: 13px; display: none")
        ctrl.Value = "Clear"

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControlbtnclose control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlbtnclose() As Web.UI.HtmlControls.HtmlInputButton
        ' Creates the Close button and stores it in btnclose: a non-submitting input of type
        ' "button" with the same NewButton class and 100x30 size as btnSearch.
        Dim ctrl As Web.UI.HtmlControls.HtmlInputButton

        Dim __parser As Web.UI.IParserAccessor

        ctrl = New Web.UI.HtmlControls.HtmlInputButton
        __parser = ctrl
        Me.btnclose = ctrl
        ctrl.Attributes.Add("type", "button")
        ctrl.ID = "btnclose"
        ctrl.Attributes.Add("title", "Click to close")

        ctrl.Attributes.Add("class", "NewButton")
        ctrl.Attributes.Add("style", "width:100px;height:30px;  font-size: 13px;")
        ctrl.Value = "Close [Alt+O]"

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control28 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control28() As Web.UI.HtmlControls.HtmlTableCell
        ' Builds the last, 20% wide cell of the batch row, holding btnSubSearch, btnSubClear and
        ' btnclose in that order, which is also their left-to-right render order.
        Dim ctrl As Web.UI.HtmlControls.HtmlTableCell

        Dim __parser As Web.UI.IParserAccessor

        ctrl = New Web.UI.HtmlControls.HtmlTableCell("td")
        __parser = ctrl
        ctrl.RowSpan = 3
        ctrl.Attributes.Add("style", "width: 20%")

        Dim __ctrl As System.Web.UI.Control

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))

        __ctrl = Me.__BuildControlbtnSubSearch()
        __parser.AddParsedSubObject(__ctrl)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))

        __ctrl = Me.__BuildControlbtnSubClear()
        __parser.AddParsedSubObject(__ctrl)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))

        __ctrl = Me.__BuildControlbtnclose()
        __parser.AddParsedSubObject(__ctrl)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    "))

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control20 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControl__control20(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        ' Adds the eight cells of the batch row, control21 through control28, in column order:
        ' settled-date caption, From date, To date, module panel, three option checkboxes, then
        ' buttons. Their declared widths sum to 11+1+12+9+14+16+11+20 = 94%, so growing any cell
        ' by more than 6 points pushes the total past 100%.
        Dim c1 As Global.System.Web.UI.HtmlControls.HtmlTableCell

        c1 = Me.__BuildControl__control21

        __ctrl.Add(c1)

        c1 = Me.__BuildControl__control22

        __ctrl.Add(c1)

        c1 = Me.__BuildControl__control23

        __ctrl.Add(c1)

        c1 = Me.__BuildControl__control24

        __ctrl.Add(c1)

        c1 = Me.__BuildControl__control25

        __ctrl.Add(c1)

        c1 = Me.__BuildControl__control26

        __ctrl.Add(c1)

        c1 = Me.__BuildControl__control27

        __ctrl.Add(c1)

        c1 = Me.__BuildControl__control28

        __ctrl.Add(c1)
    End Sub

    '''<summary>
    '''__BuildControl__control19 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control19() As Web.UI.HtmlControls.HtmlTableRow
        ' Creates the batch row with a 5px height style and has control20 fill its cells. Content
        ' taller than 5px still makes the row grow.
        Dim ctrl As Web.UI.HtmlControls.HtmlTableRow

        ctrl = New Web.UI.HtmlControls.HtmlTableRow
        ctrl.Attributes.Add("style", "height: 5px")

        Me.__BuildControl__control20(ctrl.Cells)

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control18 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControl__control18(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRowCollection)
        ' Adds the single batch row to the rows collection it receives; tblbatchno's builder is
        ' its caller.
        Dim c1 As Global.System.Web.UI.HtmlControls.HtmlTableRow

        c1 = Me.__BuildControl__control19

        __ctrl.Add(c1)
    End Sub

    '''<summary>
    '''__BuildControltblbatchno control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControltblbatchno() As Web.UI.HtmlControls.HtmlTable
        ' Builds the batch-number table stored in tblbatchno: full width, no border, 10px cell
        ' padding. It renders with display:none, so its date range, module options and buttons are
        ' hidden on first render while tblcustsearch is shown.
        Dim ctrl As Web.UI.HtmlControls.HtmlTable

        Dim __parser As Web.UI.IParserAccessor

        ctrl = New Web.UI.HtmlControls.HtmlTable
        __parser = ctrl
        Me.tblbatchno = ctrl
        ctrl.ID = "tblbatchno"
        ctrl.Width = "100%"
        ctrl.Border = 0
        ctrl.CellSpacing = 0
        ctrl.CellPadding = 10
        ctrl.Attributes.Add("style", "display: none")

        ' As with tblcustsearch, rows are added through the Rows collection, here via control18.
        Me.__BuildControl__control18(ctrl.Rows)

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControlAppSearch control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlAppSearch() As Web.UI.HtmlControls.HtmlGenericControl
        ' Builds the bordered outer search div stored in AppSearch. It wraps an inner grey div,
        ' 44px high, that holds tblcustsearch followed by tblbatchno. The inner div is plain
        ' markup whose opening and closing tags sit in separate literals before and after the
        ' tables, so edit those two literals together.
        Dim ctrl As Web.UI.HtmlControls.HtmlGenericControl

        Dim __parser As Web.UI.IParserAccessor

        ctrl = New Web.UI.HtmlControls.HtmlGenericControl("div")
        __parser = ctrl
        Me.AppSearch = ctrl
        ' The page is set as this div's TemplateControl, tying the div to the page that contains
        ' it.
        ctrl.TemplateControl = Me
        ctrl.ID = "AppSearch"
        ctrl.Attributes.Add("style", "display: block;  border: 1px solid lightgray;")

        Dim __ctrl As System.Web.UI.Control

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        <div style=""width: 100%; background-color: rgb(240,240,240); height: 44px; "">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            "))

        ' tblcustsearch is built and added before tblbatchno, which fixes their order in the
        ' rendered output.
        __ctrl = Me.__BuildControltblcustsearch()
        __parser.AddParsedSubObject(__ctrl)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            "))

        __ctrl = Me.__BuildControltblbatchno()
        __parser.AddParsedSubObject(__ctrl)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        </div>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    "))

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControllblReceipt control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControllblReceipt() As Web.UI.HtmlControls.HtmlGenericControl
        ' Creates an empty label element and stores it in lblReceipt. It has no text here, so any
        ' receipt text must be set through that field.
        Dim ctrl As Web.UI.HtmlControls.HtmlGenericControl

        Dim __parser As Web.UI.IParserAccessor

        ctrl = New Web.UI.HtmlControls.HtmlGenericControl("label")
        __parser = ctrl
        Me.lblReceipt = ctrl
        ctrl.Attributes.Add("class", "")
        ctrl.ID = "lblReceipt"

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControldivReceipthead control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControldivReceipthead() As Web.UI.HtmlControls.HtmlGenericControl
        ' Builds the receipt header div stored in divReceipthead: a resource block of 366 at
        ' offset 44176 (right after control24's block, 43367+809), then lblReceipt, then closing
        ' </h2>, </div> and </label> text. That closing text ends markup opened before lblReceipt.
        Dim ctrl As Web.UI.HtmlControls.HtmlGenericControl

        Dim __parser As Web.UI.IParserAccessor

        ctrl = New Web.UI.HtmlControls.HtmlGenericControl("div")
        __parser = ctrl
        Me.divReceipthead = ctrl
        ' As with AppSearch, the page is set as this div's TemplateControl.
        ctrl.TemplateControl = Me
        ctrl.ID = "divReceipthead"
        ctrl.Attributes.Add("style", "width: 100%;  box-sizing: border-box; height: auto;")

        Dim __ctrl As System.Web.UI.Control

        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(44176, 366, True))

        __ctrl = Me.__BuildControllblReceipt()
        __parser.AddParsedSubObject(__ctrl)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            </h2>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        </div>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        </label>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    "))

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control29 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControl__control29(ByVal __ctrl As Global.System.Web.UI.Control)
        ' Appends one resource-based literal to whatever container it is given, so the caller
        ' decides where the text lands. The block has length 262 at offset 44542, which is
        ' 44176+366 and continues the chain of offsets.
        Dim __parser As Global.System.Web.UI.IParserAccessor

        __parser = __ctrl

        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(44542, 262, True))
    End Sub

End Class
End Namespace
