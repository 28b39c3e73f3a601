Option Strict On
Option Explicit On


Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Partial Public Class insurance_autoallocation_aspx
    Inherits Global.Insurance_AutoAllocation
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Shared by every instance of the page class, so the one-time setup in the constructor runs
    ''' only while this is still False, and later instances reuse the cached resource and dependency
    ''' objects.
    ''' </summary>
    Private Shared __initialized As Boolean

    ''' <summary>
    ''' Holds the page's string resource, read once. FrameworkInitialize passes it to
    ''' SetStringResourcePointer before building the tree, and every
    ''' CreateResourceBasedLiteralControl call then cuts its text out of it by offset and length.
    ''' </summary>
    Private Shared __stringResource As Object

    ''' <summary>
    ''' Wrapped form of the two paths listed in the constructor. FrameworkInitialize hands it to
    ''' AddWrappedFileDependencies on each request, after the control tree is built.
    ''' </summary>
    Private Shared __fileDependencies As Object

    ''' <summary>
    ''' Sets the virtual path on every instance, but fills the shared resource and dependency fields
    ''' only on the first construction, while __initialized is False.
    ''' </summary>
    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        ' Set outside the one-time block because it is instance state, unlike the shared fields
        ' filled below.
        Me.AppRelativeVirtualPath = "~/Insurance/AutoAllocation.aspx"
        If Not __initialized Then
            ' The resource must be loaded here, before FrameworkInitialize points at it, or the
            ' resource-based literals would have nothing to read from.
            __stringResource = Me.ReadStringResource()
            ' VB array bounds are inclusive, so dependencies(1) makes an array of two elements:
            ' the markup file and its code-behind file.
            Dim dependencies(1) As String
            dependencies(0) = "~/Insurance/AutoAllocation.aspx"
            dependencies(1) = "~/Insurance/AutoAllocation.aspx.vb"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            ' Set only after both shared fields are filled, so the flag is never True while either
            ' field is still empty.
            __initialized = True
        End If
        ' Sets the request time-out, in seconds, through Server on every construction, not just
        ' the first. The figure is far above the 2500-second AsyncPostBackTimeout that the
        ' ScriptManager builder sets.
        Me.Server.ScriptTimeout = 30000000
    End Sub

    ''' <summary>
    ''' Returning False turns off ASP.NET's wiring of handlers by name, such as Page_Load, so the
    ''' code-behind's page event handlers must be attached explicitly.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Builds the title element with fixed text; the head builder adds it as the first child of the
    ''' head.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As System.Web.UI.HtmlControls.HtmlTitle
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTitle()
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("Automatic Payment Allocation"))
        Return __ctrl
    End Function

    ''' <summary>
    ''' The Href is relative, so the browser resolves it against the page's folder, one level up
    ''' into css.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As System.Web.UI.HtmlControls.HtmlLink
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlLink()
        __ctrl.Href = "../css/EMRStyle.css"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text/css")
        Return __ctrl
    End Function

    ''' <summary>
    ''' Links the jQuery UI theme stylesheet. Unlike the other two links, it sets no type attribute.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As System.Web.UI.HtmlControls.HtmlLink
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlLink()
        __ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("rel", "stylesheet")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As System.Web.UI.HtmlControls.HtmlLink
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlLink()
        __ctrl.Href = "../css/EMRPatientRecord.css"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text/css")
        Return __ctrl
    End Function

    ''' <summary>
    ''' Adds the title, then three stylesheet links in a fixed order that is also their order in the
    ''' rendered head. Later stylesheets win when rules clash, so reordering the links can change
    ''' the page's look.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As System.Web.UI.HtmlControls.HtmlHead
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlHead("head")
        Dim titleCtrl As System.Web.UI.HtmlControls.HtmlTitle = __BuildControl__control3()
        Dim styleLink, jqueryUiLink, recordLink As System.Web.UI.HtmlControls.HtmlLink
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(titleCtrl)
        styleLink = __BuildControl__control4()
        __parser.AddParsedSubObject(styleLink)
        jqueryUiLink = __BuildControl__control5()
        __parser.AddParsedSubObject(jqueryUiLink)
        recordLink = __BuildControl__control6()
        __parser.AddParsedSubObject(recordLink)
        ' Emits the first resource slice: 37456 characters from offset 0. It ends exactly where
        ' the next slice, in the filter cell, begins (offset 37456), so the resource offsets run
        ' on from here.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 37456, True))
        Return __ctrl
    End Function

    ''' <summary>
    ''' The iframe is rendered hidden at 700 by 700. ClientIDMode.Static keeps its client id exactly
    ''' "CallingPageDivs", whatever naming containers surround it, so client script can find it by
    ''' that fixed id.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlCallingPageDivs() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("iframe")
        CallingPageDivs = __ctrl
        __ctrl.ID = "CallingPageDivs"
        __ctrl.ClientIDMode = System.Web.UI.ClientIDMode.Static
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "display: none; width: 700px; height: 700px;")
        Return __ctrl
    End Function

    ''' <summary>
    ''' Same hidden, statically identified iframe as CallingPageDivs, under the id
    ''' "CallingPopupDiv".
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlCallingPopupDiv() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("iframe")
        CallingPopupDiv = __ctrl
        __ctrl.ID = "CallingPopupDiv"
        __ctrl.ClientIDMode = System.Web.UI.ClientIDMode.Static
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "display: none; width: 700px; height: 700px;")
        Return __ctrl
    End Function

    ''' <summary>
    ''' Third hidden iframe with a static client id, "CallingPageDiv". Its id differs from the first
    ''' iframe only by the trailing "s", so the two are easy to mix up when editing.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlCallingPageDiv() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("iframe")
        CallingPageDiv = __ctrl
        __ctrl.ID = "CallingPageDiv"
        __ctrl.ClientIDMode = System.Web.UI.ClientIDMode.Static
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "display: none; width: 700px; height: 700px;")
        Return __ctrl
    End Function

    ''' <summary>
    ''' AsyncPostBackTimeout is in seconds, so partial-page postbacks handled by this manager wait
    ''' up to 2500 seconds before the client reports a time-out.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlScriptManager1() As System.Web.UI.ScriptManager
        Dim __ctrl As New System.Web.UI.ScriptManager()
        ScriptManager1 = __ctrl
        __ctrl.ID = "ScriptManager1"
        __ctrl.AsyncPostBackTimeout = 2500
        Return __ctrl
    End Function

    ''' <summary>
    ''' Static "Working...Please Wait..." markup with no server controls. It is built only when
    ''' UpdateProgress instantiates its progress template.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control7(ByVal __ctrl As System.Web.UI.Control)
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                <div class=""divLoadStatus"" style=""top: 40px"">" & vbCrLf & "                    Working...Please Wait..." & vbCrLf & "                </div>" & vbCrLf & "            "))
    End Sub

    ''' <summary>
    ''' No AssociatedUpdatePanelID is set, so the progress template shows during an asynchronous
    ''' postback from any update panel on the page, not from one panel only.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlupdateProgress1() As System.Web.UI.UpdateProgress
        Dim __ctrl As New System.Web.UI.UpdateProgress()
        updateProgress1 = __ctrl
        ' The template is a delegate to __BuildControl__control7, so its content is created each
        ' time the template is instantiated, not here.
        __ctrl.ProgressTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control7))
        __ctrl.ID = "updateProgress1"
        Return __ctrl
    End Function

    ''' <summary>
    ''' ApplyStyleSheetSkin(Me) runs before the ID, text and attributes are set, so these explicit
    ''' values override whatever the page's stylesheet theme supplies.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLabel8() As System.Web.UI.WebControls.Label
        Dim __ctrl As New System.Web.UI.WebControls.Label()
        Label8 = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "Label8"
        __ctrl.Text = "Batch #"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "BlueRoundBox")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "font-size: 14px;")
        Return __ctrl
    End Function

    ''' <summary>
    ''' A plain HTML label built with no content, so the red box stays empty until its inner content
    ''' is set. Being a server control with an ID lets code-behind reach it through the lblBno
    ''' field.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControllblBno() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("label")
        lblBno = __ctrl
        __ctrl.ID = "lblBno"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "RedRoundBox")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "font-size: 14px; vertical-align:top")
        Return __ctrl
    End Function

    ''' <summary>
    ''' Caption for the total amount. It follows the same skin-first pattern as Label8, and its
    ''' value appears in the red label built next.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLabel30() As System.Web.UI.WebControls.Label
        Dim __ctrl As New System.Web.UI.WebControls.Label()
        Label30 = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "Label30"
        __ctrl.Text = "Total Amount"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "BlueRoundBox")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "font-size: 14px;")
        Return __ctrl
    End Function

    ''' <summary>
    ''' Empty value label, paired with the "Total Amount" caption; it shows nothing until its
    ''' content is set.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControllblTotalAmt() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("label")
        lblTotalAmt = __ctrl
        __ctrl.ID = "lblTotalAmt"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "RedRoundBox")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "font-size: 14px; vertical-align: top;")
        Return __ctrl
    End Function

    ''' <summary>
    ''' Caption for the balance amount, styled like the other two blue captions.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLabel31() As System.Web.UI.WebControls.Label
        Dim __ctrl As New System.Web.UI.WebControls.Label()
        Label31 = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "Label31"
        __ctrl.Text = "Balance Amount"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "BlueRoundBox")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "font-size: 14px;")
        Return __ctrl
    End Function

    ''' <summary>
    ''' Empty value label, paired with the "Balance Amount" caption.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControllblBalanceAmt() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("label")
        lblBalanceAmt = __ctrl
        __ctrl.ID = "lblBalanceAmt"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "RedRoundBox")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "font-size: 14px; vertical-align: top;")
        Return __ctrl
    End Function

    ''' <summary>
    ''' The value starts as an empty string, so a first postback carries an empty value, not a
    ''' missing one, until script or server code fills it.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnDocCode() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
        hdnDocCode = __ctrl
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.Value = ""
        __ctrl.ID = "hdnDocCode"
        Return __ctrl
    End Function

    ''' <summary>
    ''' Built the same way as hdnDocCode, with an empty starting value.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhdndecimal() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
        hdndecimal = __ctrl
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.Value = ""
        __ctrl.ID = "hdndecimal"
        Return __ctrl
    End Function

    ''' <summary>
    ''' Renders as an absolutely positioned strip, hidden by display: none. The children go caption
    ''' then value for batch, total and balance, each pair separated by non-breaking spaces, with
    ''' two hidden fields at the end. TemplateControl = Me is set because this div is created inside
    ''' UpdatePanel1's content template.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControldivPantientInfoTop() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("div")
        divPantientInfoTop = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "divPantientInfoTop"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "position: absolute; margin-left: 338px; z-index: 30; font-size: 14px; width: 65%; display: none; margin-top:-33px;")
        Dim batchLabel As System.Web.UI.WebControls.Label
        Dim batchNo As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim totalLabel As System.Web.UI.WebControls.Label
        Dim totalAmount As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim balanceLabel As System.Web.UI.WebControls.Label
        Dim balanceAmount As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim docCodeField, decimalField As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        batchLabel = __BuildControlLabel8()
        __parser.AddParsedSubObject(batchLabel)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    &nbsp; " & vbCrLf & "                    "))
        batchNo = __BuildControllblBno()
        __parser.AddParsedSubObject(batchNo)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    &nbsp; " & vbCrLf & "                    "))
        totalLabel = __BuildControlLabel30()
        __parser.AddParsedSubObject(totalLabel)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    &nbsp; " & vbCrLf & "                    "))
        totalAmount = __BuildControllblTotalAmt()
        __parser.AddParsedSubObject(totalAmount)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    &nbsp; " & vbCrLf & "                    "))
        balanceLabel = __BuildControlLabel31()
        __parser.AddParsedSubObject(balanceLabel)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    &nbsp; " & vbCrLf & "                    "))
        balanceAmount = __BuildControllblBalanceAmt()
        __parser.AddParsedSubObject(balanceAmount)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                    "))
        docCodeField = __BuildControlhdnDocCode()
        __parser.AddParsedSubObject(docCodeField)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        decimalField = __BuildControlhdndecimal()
        __parser.AddParsedSubObject(decimalField)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                "))
        Return __ctrl
    End Function

    ''' <summary>
    ''' The readonly attribute stops the user typing in the box. The placeholder shows the expected
    ''' day/month/year format, and the Mandatory class is the only marking of the field as required
    ''' here.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtDateFrom() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputText()
        txtDateFrom = __ctrl
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.Name = "txtDateFrom"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Mandatory")
        __ctrl.ID = "txtDateFrom"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "DD/MM/YYYY")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 50%;")
        Return __ctrl
    End Function

    ''' <summary>
    ''' NoWrap keeps the "Billed From" caption and its date box on one line inside the 13% cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        __ctrl.NoWrap = True
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 13%;text-align:right;")
        Dim dateFrom As System.Web.UI.HtmlControls.HtmlInputText
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        <b> Billed From</b> &nbsp;" & vbCrLf & "                                        "))
        dateFrom = __BuildControltxtDateFrom()
        __parser.AddParsedSubObject(dateFrom)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    "))
        Return __ctrl
    End Function

    ''' <summary>
    ''' Mirrors txtDateFrom, with the same readonly attribute, Mandatory class, placeholder and
    ''' width, so the two boxes look and behave alike.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtDateTo() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputText()
        txtDateTo = __ctrl
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Mandatory")
        __ctrl.Name = "txtDateTo"
        __ctrl.ID = "txtDateTo"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "DD/MM/YYYY")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 50%;")
        Return __ctrl
    End Function

    ''' <summary>
    ''' Holds the "To" caption and the end-date box. There is no line break after the caption
    ''' literal, so the caption sits directly against the box.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 13%;")
        __ctrl.NoWrap = True
        Dim dateTo As System.Web.UI.HtmlControls.HtmlInputText
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        <b style=""margin-left: 0%;"">To</b>&nbsp;"))
        dateTo = __BuildControltxtDateTo()
        __parser.AddParsedSubObject(dateTo)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    "))
        Return __ctrl
    End Function

    ''' <summary>
    ''' Static "Based on" caption cell with no server controls.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 5%;")
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        <label class="""" style=""width: 55px; font-weight: bold;"">" & vbCrLf & "                                            Based on" & vbCrLf & "                                        </label>" & vbCrLf & "                                    "))
        Return __ctrl
    End Function

    ''' <summary>
    ''' Shares GroupName "Filter" with rdowriteoff, so the browser lets only one of the two be
    ''' checked at a time. This one starts checked, which makes payment the default choice.
    ''' AutoPostBack False means switching between them does not post back.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlrdoPayment() As System.Web.UI.WebControls.RadioButton
        Dim __ctrl As New System.Web.UI.WebControls.RadioButton()
        rdoPayment = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "rdoPayment"
        __ctrl.GroupName = "Filter"
        __ctrl.AutoPostBack = False
        __ctrl.Checked = True
        Return __ctrl
    End Function

    ''' <summary>
    ''' Second member of the "Filter" group. It starts unchecked and is selected only by the user
    ''' switching away from rdoPayment.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlrdowriteoff() As System.Web.UI.WebControls.RadioButton
        Dim __ctrl As New System.Web.UI.WebControls.RadioButton()
        rdowriteoff = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "rdowriteoff"
        __ctrl.GroupName = "Filter"
        __ctrl.AutoPostBack = False
        Return __ctrl
    End Function

    ''' <summary>
    ''' The two radio buttons are separated by resource slices that run on from the head slice:
    ''' 37456 + 268 = 37724, and 37724 + 358 = 38082, which is where divbilltype's first slice
    ''' starts.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FilterOption")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", " width: 15%;")
        Dim paymentOption, writeoffOption As System.Web.UI.WebControls.RadioButton
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        <div style=""background-color: rgba(0,0,0,0.3);padding:5PX;    width: 150px;"">" & vbCrLf & "                                            "))
        paymentOption = __BuildControlrdoPayment()
        __parser.AddParsedSubObject(paymentOption)
        ' Reads 268 characters at offset 37456, the point where the head slice (0 to 37456) ends.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(37456, 268, True))
        writeoffOption = __BuildControlrdowriteoff()
        __parser.AddParsedSubObject(writeoffOption)
        ' Reads 358 characters at offset 37724 (37456 + 268), so changing the previous slice's
        ' length would shift this one.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(37724, 358, True))
        Return __ctrl
    End Function

    ''' <summary>
    ''' Unlike hdnDocCode and hdndecimal, no Value is assigned here, so the field starts with the
    ''' control's default value.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnmhcode() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
        hdnmhcode = __ctrl
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hdnmhcode"
        Return __ctrl
    End Function

    ''' <summary>
    ''' Free-text box for the customer, shown after the bold "Customer" caption inside divcustomer.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtCustomer() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputText()
        txtCustomer = __ctrl
        __ctrl.Name = "txtCustomer"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.ID = "txtCustomer"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 53%; margin-left: 5px")
        Return __ctrl
    End Function

    ''' <summary>
    ''' Hidden field placed right after the customer text box inside divcustomer, with no starting
    ''' value.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnCustmer() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
        hdnCustmer = __ctrl
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hdnCustmer"
        Return __ctrl
    End Function

    ''' <summary>
    ''' Second hidden field in divcustomer, also with no starting value.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnCustTemp() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
        hdnCustTemp = __ctrl
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hdnCustTemp"
        Return __ctrl
    End Function

    ''' <summary>
    ''' Unlike divbilltype, this div renders visible (display: block). It groups the caption, the
    ''' text box and its two hidden fields.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControldivcustomer() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("div")
        divcustomer = __ctrl
        __ctrl.ID = "divcustomer"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "display: block;")
        Dim customerText As System.Web.UI.HtmlControls.HtmlInputText
        Dim customerField, customerTempField As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                            <span id=""spanCustomer"" class=""""><b>Customer</b></span>" & vbCrLf & "                                            "))
        customerText = __BuildControltxtCustomer()
        __parser.AddParsedSubObject(customerText)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                            "))
        customerField = __BuildControlhdnCustmer()
        __parser.AddParsedSubObject(customerField)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                            "))
        customerTempField = __BuildControlhdnCustTemp()
        __parser.AddParsedSubObject(customerTempField)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))
        Return __ctrl
    End Function

    ''' <summary>
    ''' Starts checked, like every other checkbox in divbilltype, so all five options are selected
    ''' when the page first renders.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlchkIp() As System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputCheckBox()
        chkIp = __ctrl
        __ctrl.ID = "chkIp"
        __ctrl.Name = "chkIp"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
        __ctrl.Checked = True
        Return __ctrl
    End Function

    ''' <summary>
    ''' Built the same way as chkIp and checked by default; Name and ID are both set to the same
    ''' string.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlchkOpConsolidate() As System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputCheckBox()
        chkOpConsolidate = __ctrl
        __ctrl.ID = "chkOpConsolidate"
        __ctrl.Name = "chkOpConsolidate"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
        __ctrl.Checked = True
        Return __ctrl
    End Function

    ''' <summary>
    ''' Checked by default, built like the other bill-type checkboxes.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlchkOpDirect() As System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputCheckBox()
        chkOpDirect = __ctrl
        __ctrl.ID = "chkOpDirect"
        __ctrl.Name = "chkOpDirect"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
        __ctrl.Checked = True
        Return __ctrl
    End Function

    ''' <summary>
    ''' Checked by default, built like the other bill-type checkboxes.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlchkPharmacy() As System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputCheckBox()
        chkPharmacy = __ctrl
        __ctrl.ID = "chkPharmacy"
        __ctrl.Name = "chkPharmacy"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
        __ctrl.Checked = True
        Return __ctrl
    End Function

    ''' <summary>
    ''' Checked by default; it is the last checkbox added to divbilltype.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlchkBilling() As System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputCheckBox()
        chkBilling = __ctrl
        __ctrl.ID = "chkBilling"
        __ctrl.Name = "chkBilling"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
        __ctrl.Checked = True
        Return __ctrl
    End Function

    ''' <summary>
    ''' Renders hidden and floated left. Six resource slices alternate with five checkboxes, and
    ''' their offsets run on one after another: 38082 + 705 = 38787, + 495 = 39282, + 553 = 39835, +
    ''' 505 = 40340, + 504 = 40844, and the last slice ends at 41192. Editing any length without
    ''' moving the later offsets would shift every following slice.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControldivbilltype() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("div")
        divbilltype = __ctrl
        __ctrl.ID = "divbilltype"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "display: none; float:left")
        Dim ipCheck, opConsolidateCheck, opDirectCheck, pharmacyCheck, billingCheck As System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        ' The first slice starts at 38082, exactly where the filter cell's last slice (37724 +
        ' 358) ends.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(38082, 705, True))
        ipCheck = __BuildControlchkIp()
        __parser.AddParsedSubObject(ipCheck)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(38787, 495, True))
        opConsolidateCheck = __BuildControlchkOpConsolidate()
        __parser.AddParsedSubObject(opConsolidateCheck)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(39282, 553, True))
        opDirectCheck = __BuildControlchkOpDirect()
        __parser.AddParsedSubObject(opDirectCheck)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(39835, 505, True))
        pharmacyCheck = __BuildControlchkPharmacy()
        __parser.AddParsedSubObject(pharmacyCheck)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(40340, 504, True))
        billingCheck = __BuildControlchkBilling()
        __parser.AddParsedSubObject(billingCheck)
        ' The closing slice: 348 characters from 40844, ending at 41192.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(40844, 348, True))
        Return __ctrl
    End Function

End Class
End Namespace
