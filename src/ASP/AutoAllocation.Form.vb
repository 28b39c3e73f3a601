' Builds the page's server control tree when the framework initializes it. FrameworkInitialize
' registers the page's string resource and then calls __BuildControlTree, which writes the HTML
' shell and head and passes control to the form builder. Each builder creates one control, stores
' it in the matching page field, sets its ID and inline style, and then appends its children and
' whitespace literals through IParserAccessor in markup order. UpdatePanel1's children are not
' built straight away; they are wrapped in a template that runs __BuildControl__control8 when the
' panel instantiates it.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP
    Partial Public Class insurance_autoallocation_aspx
        Inherits Global.Insurance_AutoAllocation

        ''' <summary>
        ''' Creates the div that holds the save and Excel buttons, floated right and hidden at first
        ''' by display: none. It is stored in divsave before its children are added, so the field
        ''' and the tree share one instance. The literals between the buttons keep the markup's
        ''' whitespace.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldivsave() As HtmlGenericControl
            Dim divControl As New HtmlGenericControl("div")
            divsave = divControl
            divControl.ID = "divsave"
            CType(divControl, IAttributeAccessor).SetAttribute("style", "display: none; float: right; height:30px; margin-right: 13px;margin-top: -6px; ")
            Dim saveButton, excelButton As HtmlInputButton
            Dim parser As IParserAccessor = divControl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            saveButton = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            excelButton = __BuildControlbtnExcel()
            parser.AddParsedSubObject(excelButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        " & vbCrLf & "                    "))
            Return divControl
        End Function

        ''' <summary>
        ''' Builds the results container, which is visible by default and fills 85% of its parent's
        ''' height with overflow hidden. It stacks the search, total amount, payment, payment
        ''' details, write-off and save sections. The order of the AddParsedSubObject calls is the
        ''' render order, so reordering them moves the sections on the page.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldivSearchResult() As HtmlGenericControl
            Dim divControl As New HtmlGenericControl("div")
            divSearchResult = divControl
            divControl.TemplateControl = Me
            divControl.ID = "divSearchResult"
            CType(divControl, IAttributeAccessor).SetAttribute("style", "margin-top: -7px;overflow:hidden; width: 100%;  height: 85%;  display: block")
            Dim searchDiv, totalAmountDiv, paymentDiv, paymentDetailsDiv, writeOffDiv, saveDiv As HtmlGenericControl
            Dim parser As IParserAccessor = divControl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            searchDiv = __BuildControldivSearch()
            parser.AddParsedSubObject(searchDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            totalAmountDiv = __BuildControldivtotaamt()
            parser.AddParsedSubObject(totalAmountDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            paymentDiv = __BuildControldivpayment()
            parser.AddParsedSubObject(paymentDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            paymentDetailsDiv = __BuildControldivpaymentdetails()
            parser.AddParsedSubObject(paymentDetailsDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                        "))
            writeOffDiv = __BuildControldivWritoff()
            parser.AddParsedSubObject(writeOffDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            saveDiv = __BuildControldivsave()
            parser.AddParsedSubObject(saveDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Return divControl
        End Function

        ''' <summary>
        ''' Builds a placeholder div that its inline style hides and moves upward. Its only child is
        ''' a whitespace literal.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDivNoContent() As HtmlGenericControl
            Dim divControl As New HtmlGenericControl("div")
            DivNoContent = divControl
            divControl.TemplateControl = Me
            divControl.ID = "DivNoContent"
            CType(divControl, IAttributeAccessor).SetAttribute("style", "height: 190px; top: -302px; left: 0px; display: none")
            Dim parser As IParserAccessor = divControl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Return divControl
        End Function

        ''' <summary>
        ''' Fills UpdatePanel1's content template and runs when the panel instantiates that
        ''' template, not when UpdatePanel1 itself is built. Wrapper elements such as DivPage and
        ''' dialog1 are written as literal text rather than server controls, so they have no page
        ''' fields. Their opening and closing tags sit in separate literals, so adding or removing a
        ''' child here must keep those literals balanced around it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control8(ByVal __ctrl As Control)
            Dim patientInfoTopDiv, appSearchDiv, receiptHeadDiv As HtmlGenericControl
            Dim updatePanelTwo, updatePanelThree As UpdatePanel
            Dim searchResultDiv, noContentDiv As HtmlGenericControl
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            patientInfoTopDiv = __BuildControldivPantientInfoTop()
            parser.AddParsedSubObject(patientInfoTopDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div id=""DivPage"" class="""" style="" width: 100%; height: 100%; box-sizing: border-box;"">" & vbCrLf & "                    "))
            appSearchDiv = __BuildControlAppSearch()
            parser.AddParsedSubObject(appSearchDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            receiptHeadDiv = __BuildControldivReceipthead()
            parser.AddParsedSubObject(receiptHeadDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div id=""dialog1"" class=""noselect"" style=""width: 100%; height: 331px; margin-top: 2px; background-color: rgb(255, 255, 255); height: 100%; display: none; box-sizing: border-box; padding: 0px;"">" & vbCrLf & "                        "))
            updatePanelTwo = __BuildControlUpdatePanel2()
            parser.AddParsedSubObject(updatePanelTwo)
            ' Inserts a literal cut from the string resource registered in FrameworkInitialize,
            ' using the given offset and length. It fills the part of dialog1 between UpdatePanel2
            ' and UpdatePanel3.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(44804, 268, True))
            updatePanelThree = __BuildControlUpdatePanel3()
            parser.AddParsedSubObject(updatePanelThree)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                    "))
            searchResultDiv = __BuildControldivSearchResult()
            parser.AddParsedSubObject(searchResultDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            noContentDiv = __BuildControlDivNoContent()
            parser.AddParsedSubObject(noContentDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    " & vbCrLf & "                </div>" & vbCrLf & vbCrLf & "            "))
        End Sub

        ''' <summary>
        ''' Creates UpdatePanel1 with its content supplied by a CompiledTemplateBuilder around
        ''' __BuildControl__control8. The panel therefore builds its own children when its template
        ''' is instantiated, rather than in this method.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlUpdatePanel1() As UpdatePanel
            Dim panel As New UpdatePanel()
            UpdatePanel1 = panel
            panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control8))
            panel.ID = "UpdatePanel1"
            ' Through Object, so the cast is checked at run time: Mono's UpdatePanel has no IAttributeAccessor.
            TryCast(CObj(panel), IAttributeAccessor)?.SetAttribute("style", "width : 100%; height: 100%; box-sizing: border-box;")
            Return panel
        End Function

        ''' <summary>
        ''' Builds the server form in this order: the three calling divs, the script manager, the
        ''' update progress, and then the bordered SummaryDiv wrapper around UpdatePanel1. The
        ''' UpdateProgress and UpdatePanel controls need a ScriptManager on the page, and this
        ''' builder places it ahead of them.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlAutoAllocation() As HtmlForm
            Dim form As New HtmlForm()
            AutoAllocation = form
            form.ID = "AutoAllocation"
            Dim callingPageDivsControl, callingPopupDivControl, callingPageDivControl As HtmlGenericControl
            Dim scriptManagerControl As ScriptManager
            Dim updateProgressControl As UpdateProgress
            Dim updatePanelControl As UpdatePanel
            Dim parser As IParserAccessor = form
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            callingPageDivsControl = __BuildControlCallingPageDivs()
            parser.AddParsedSubObject(callingPageDivsControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            callingPopupDivControl = __BuildControlCallingPopupDiv()
            parser.AddParsedSubObject(callingPopupDivControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            callingPageDivControl = __BuildControlCallingPageDiv()
            parser.AddParsedSubObject(callingPageDivControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            scriptManagerControl = __BuildControlScriptManager1()
            parser.AddParsedSubObject(scriptManagerControl)
            ' Like the literal inside the template, this text comes from the page string resource
            ' at a fixed offset and length. It sits between the script manager and the update
            ' progress.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(45072, 804, True))
            updateProgressControl = __BuildControlupdateProgress1()
            parser.AddParsedSubObject(updateProgressControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "        <div id=""SummaryDiv"" style=""width: 100%; box-sizing: border-box; height: 536px; margin-top: 36px; padding: 2px; border: 1px solid lightgray;"">" & vbCrLf & "        "))
            updatePanelControl = __BuildControlUpdatePanel1()
            parser.AddParsedSubObject(updatePanelControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </div>" & vbCrLf & "    "))
            Return form
        End Function

        ''' <summary>
        ''' Event validation is switched off and InitializeCulture runs before any child is added,
        ''' so the culture settings apply to every control built afterward. The doctype, html, body
        ''' and closing tags are plain literals, and only the head and the form are server controls.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As insurance_autoallocation_aspx)
            __ctrl.EnableEventValidation = False
            InitializeCulture()
            Dim headControl As HtmlHead
            Dim formControl As HtmlForm
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html>" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            headControl = __BuildControl__control2()
            parser.AddParsedSubObject(headControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
            formControl = __BuildControlAutoAllocation()
            parser.AddParsedSubObject(formControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        ''' <summary>
        ''' The string resource pointer must be set before __BuildControlTree runs, because the
        ''' resource-based literals read from it. File dependencies are added only after the tree
        ''' exists. Request.ValidateInput marks the request's input collections to be validated when
        ''' they are later read.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            AddWrappedFileDependencies(__fileDependencies)
            Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' Returns a fixed integer for the page type instead of computing it at run time.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 2128979565
        End Function

        ''' <summary>
        ''' Passes the request straight to the base page. All of this class's own work happens
        ''' through FrameworkInitialize when the base processing starts.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
