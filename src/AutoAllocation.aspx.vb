Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core
Imports System.IO
Imports System.Globalization
Imports System.Collections.Generic

Partial Class Insurance_AutoAllocation
    Inherits System.Web.UI.Page
#Region "Declarations"
    ''' <summary>
    ''' GenFunction instance used by the instance handlers for the session check and for log-file
    ''' writes. The shared web methods cannot reach it because they have no page object, so each of
    ''' them creates its own.
    ''' </summary>
    Dim _genFun As New GenFunction
    ''' <summary>
    ''' strfdate and strtdate hold the raw "dd/MM/yyyy" texts, and fdte and tdte hold their parsed
    ''' values. BindGrid, LoadPaymentAmt and LoadWriteoffAmt each overwrite them from their own pair
    ''' of date boxes. ASP.NET builds a new page object for every request, so these fields, like all
    ''' fields here, last only for the current request.
    ''' </summary>
    Dim strfdate, strtdate As String
    ''' <summary>
    ''' TryParseExact fills these with AdjustToUniversal. On a failed parse the value becomes
    ''' DateTime.MinValue, but every caller throws before using it.
    ''' </summary>
    Dim fdte, tdte As DateTime
    Dim ssql, erstring As String
    Dim dsdata As New DataSet
    Dim clinicdata As String
    Dim hosMulti As String
    Dim BatchNo As String
    Dim strcustcode As String
    ''' <summary>
    ''' BindGrid fills this table with the receipt list and LoadWriteoffAmt with the write-off list.
    ''' The rights check and btnSave_Click declare local tables of the same name, which hide this
    ''' field inside those methods.
    ''' </summary>
    Dim _dt As DataTable = New DataTable()


#End Region
#Region "PageLoad"

    ''' <summary>
    ''' Page_Load runs the rights check on every request, so a denied user never reaches a handler.
    ''' Defaults (dates, hospital code, decimal count) are seeded only on the first load. It always
    ''' ends by registering the date pickers and calling SetPager.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim eClaimBLLObj As New EClaimBLL
        Dim insBLLobj As New InsuranceBLL
        Dim setobj As New SettingsBLL
        Dim hospSettingsDto As New HospitalSettingsDto

        Dim hospDto As New HospitalDto
        Dim hospbo As New HospitalBLL
        Dim criteria As New Criteria
        hospSettingsDto = setobj.GetHospitalSettings
        Dim hospitalDto = New HospitalDto
        If Not Page.IsPostBack Then
            _genFun.CheckSession()
            ' Both date pairs start at today's date, written with the invariant culture in the
            ' same dd/MM/yyyy pattern that every TryParseExact below demands. txtDateFrom and
            ' txtDateTo drive the receipt and write-off searches. txtFromDate and txtToDate drive
            ' the pending eClaim search.
            txtDateFrom.Value = Date.Today.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
            txtDateTo.Value = Date.Today.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
            txtFromDate.Value = Date.Today.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
            txtToDate.Value = Date.Today.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
        End If
        ' Rights are checked on every request: a postback that the user's group has no right to goes
        ' back to the page's first load, which shows the denial, and none of its handlers runs.
        If Session("UserName") = "SUPERUSER" Then
        Else
            Dim obj As New EClaimBLL()
            Dim _dt As New DataTable
            ' Rights are looked up by the Module and Nsubmenuid query-string values and the
            ' session group id. Any returned row counts as permission, and only then is the search
            ' button made visible.
            _dt = obj.GetUserRights(Request.QueryString("Module"), Request.QueryString("Nsubmenuid"), Session("grpID"))
            If Not IsNothing(_dt) Then
                If _dt.Rows.Count > 0 Then
                    btnSearch.Visible = True
                Else
                    If Page.IsPostBack Then Response.Redirect(Request.RawUrl)
                    RunScript("ShowError('Warning','Permission Denied');", True)
                    Exit Sub
                End If
            Else
                If Page.IsPostBack Then Response.Redirect(Request.RawUrl)
                RunScript("ShowError('Warning','Permission Denied');", True)
                Exit Sub
            End If
        End If
        ' The hospital code and the decimal count are stored in hidden fields only on the first
        ' load. The browser posts them back with every later request, where the searches, the
        ' saves and every FormatNumber call read them.
        If Not Page.IsPostBack Then
            hosMulti = eClaimBLLObj.GetMultihosp
            hdnmhcode.Value = Session("HoCode")
            ' Retrieve must return at least one hospital, because item 0 is read without a check.
            ' HospitalDecimal sets how many decimals every amount shows: with 2, the value 1250.5
            ' is shown as "1,250.50".
            hospitalDto = hospbo.Retrieve(criteria)(0)
            hdndecimal.Value = Convert.ToDecimal(hospitalDto.HospitalDecimal)
        End If
        ' The date-picker setup is registered again on every request, postbacks included. SetPager
        ' then marks the header rows of the write-off and eClaim grids as table head sections for
        ' this render.
        RunScript("datepicker();", False)
        SetPager()
    End Sub
    ''' <summary>
    ''' RunScript registers a script block to run on the client. With addScriptTag set, the code is
    ''' wrapped in a jQuery document-ready callback so it waits until the page's elements exist. The
    ''' permission-denied warning in Page_Load uses this form.
    ''' </summary>
    Private Sub RunScript(ByVal Script As String, Optional ByVal addScriptTag As Boolean = False)
        If addScriptTag Then
            Script = "$(document).ready(function() {   " + Script + "});"
        End If
        ' The key joins the current second with a Rnd value, so several scripts registered in one
        ' request get different keys. ScriptManager keeps only the first block registered for a
        ' given type and key.
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(1500), Script, True)
    End Sub
#End Region
    ''' <summary>
    ''' BindGrid lists the chosen customer's receipt collections in grdPayment for the first date
    ''' pair. A missing date, a reversed range or an unknown customer shows a warning and returns. A
    ''' bad date is thrown into its own catch, logged and shown, so callers never receive an
    ''' exception. It is called by the search button, by btnclose_ServerClick and after a payment
    ''' save returns to the receipt list.
    ''' </summary>
    Sub BindGrid()
        Dim eClaimBLLObj As New EClaimBLL
        Dim hosMultis As String = eClaimBLLObj.GetMultihosp()
        Try
            Dim whereclause As String = ""
            If txtDateFrom.Value = "" Then
                RunScript("ShowError('Warning','Please enter From date');", False)
                Exit Sub
            End If
            If txtDateTo.Value = "" Then
                RunScript("ShowError('Warning','Please enter To date');", False)
                Exit Sub
            End If
            strfdate = txtDateFrom.Value
            strtdate = txtDateTo.Value

            ' Parsing demands a two-digit day, a two-digit month and a four-digit year.
            ' "05/03/2024" parses as 5 March, while "5/3/2024" fails and raises the date error.
            Dim isvalidDt As Boolean = DateTime.TryParseExact(strfdate, "dd/MM/yyyy", CultureInfo.InvariantCulture, DateTimeStyles.AdjustToUniversal, fdte)
            Dim isvalidDt1 As Boolean = DateTime.TryParseExact(strtdate, "dd/MM/yyyy", CultureInfo.InvariantCulture, DateTimeStyles.AdjustToUniversal, tdte)
            If Not isvalidDt Then
                Throw New Exception("Error  in From Date")
            End If
            If Not isvalidDt1 Then
                Throw New Exception("Error in To Date")
            End If
            If txtDateFrom.Value <> "" Then
                ' The range covers whole days. From 01/03/2024 to 05/03/2024 gives RCD_DATE >=
                ' 01/03/2024 00:00:00 and <= 05/03/2024 23:59:59 through the To_Date masks. The
                ' "/" in the format string is replaced by InstalledUICulture's date separator.
                whereclause = " RECPCOLLECTIONMAST.RCD_DATE >= To_Date('" & fdte.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InstalledUICulture) & " 00:00:00','dd/MM/yyyy hh24:mi:ss') "
            End If
            If txtDateTo.Value <> "" Then
                whereclause = whereclause & "And RECPCOLLECTIONMAST.RCD_DATE <= To_Date('" & tdte.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InstalledUICulture) & " 23:59:59','dd/MM/yyyy hh24:mi:ss') "
            End If
            ' The order check runs after the clause is built but before any query, so a reversed
            ' range never reaches GetPaymentdetails.
            If fdte > tdte Then
                RunScript("ShowError('Warning','From date should be less than To date');", False)
                Exit Sub
            End If


            ' Text in the customer box with no customer code in the hidden field means a name was
            ' entered but no code was set for it. The box is cleared and the grid is emptied
            ' before returning.
            If txtCustomer.Value <> "" And hdnCustmer.Value = "" Then
                RunScript("ShowError('Warning','Invalid customer');", False)
                txtCustomer.Value = ""
                txtCustomer.Focus()
                grdPayment.DataSource = Nothing
                grdPayment.DataBind()
                Exit Sub
            End If


            Dim strcusCode As String = ""
            If hdnCustmer.Value <> "" Then
                ' Single quotes in the code are doubled before it goes into the SQL text, so
                ' O'NEIL becomes O''NEIL. The fragment ends in "and" and is passed to
                ' GetPaymentdetails separately from whereclause.
                strcusCode = "RECPCOLLECTIONMAST.CU_CODE = '" & hdnCustmer.Value.Replace("'", "''") & "' and "

            End If
            _dt = eClaimBLLObj.GetPaymentdetails(whereclause, strcusCode, hosMultis, hdnmhcode.Value)
            ' With rows, the grid is bound and the client table script and result panel are
            ' started. With none, the grid is emptied and a "No Data found" block replaces the
            ' results.
            If _dt.Rows.Count > 0 Then
                grdPayment.DataSource = _dt
                grdPayment.DataBind()
                RunScript("SetDatatable();", False)
                divcustomer.Visible = True
                divSearch.Style("display") = "block"
                DivNoContent.Style("display") = "none"
                divSearchResult.Style("display") = "normal"
                lblReceipt.InnerText = "Receipt Details"

            Else
                lblReceipt.InnerText = ""
                grdPayment.DataSource = Nothing
                grdPayment.DataBind()
                divSearchResult.Style("display") = "none"
                DivNoContent.Style("display") = "normal"
                DivNoContent.InnerHtml = "<br /><div class='cssNoContent'>No Data found</div>"
                Exit Sub
            End If

        Catch ex As Exception
            ' The log entry names this method and the request URL. The message is
            ' JavaScript-string encoded before it goes into the warning script.
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            RunScript("ShowError('Warning','" & HttpUtility.JavaScriptStringEncode(ex.Message) & "');", False)
        End Try
    End Sub
    'Payment Details load
    Sub LoadPaymentAmt()
        ' LoadPaymentAmt loads the pending eClaim bills for the selected receipt batch into
        ' grdEclaims, using the second date pair, the eClaim bill-type boxes and three option
        ' boxes. A bad date throws to btnSubSearch_ServerClick, which shows the message. The
        ' running total is reset because a fresh list has no rows picked.
        Dim eClaimBLLObj As New EClaimBLL
        Dim _dtAppl As New DataTable
        Dim ds As New DataSet
        Dim hosMultis As String = eClaimBLLObj.GetMultihosp()
        strfdate = txtFromDate.Value
        strtdate = txtToDate.Value
        Dim isvalidDt As Boolean = DateTime.TryParseExact(strfdate, "dd/MM/yyyy", CultureInfo.InvariantCulture, DateTimeStyles.AdjustToUniversal, fdte)
        Dim isvalidDt1 As Boolean = DateTime.TryParseExact(strtdate, "dd/MM/yyyy", CultureInfo.InvariantCulture, DateTimeStyles.AdjustToUniversal, tdte)
        If Not isvalidDt Then
            Throw New Exception("Error  in From Date")
        End If
        If Not isvalidDt1 Then
            Throw New Exception("Error in To Date")
        End If
        ' Unlike BindGrid, a reversed range here only shows a warning. Nothing is reloaded or
        ' hidden.
        If fdte > tdte Then
            RunScript("ShowError('Warning','From date should be less than To date ');", False)
        Else
            lblamt.Text = "0"
            hdnamt.Value = "0"
            BatchNo = lblBno.InnerHtml
            Dim strdate As String
            strdate = txtFromDate.Value
            Dim Ischeckbal As Boolean = True
            strcustcode = hdnCustmer.Value

            ' Bill-type codes are joined in a fixed order, each followed by a comma except PBL.
            ' BIL and IP checked give "BIL,IP,", while BIL and PBL give "BIL,PBL".
            Dim StrBill As String = ""
            If chksBil.Checked = True Then
                StrBill = StrBill & "BIL,"
            End If
            If chksOpc.Checked = True Then
                StrBill = StrBill & "OPC,"
            End If
            If chksOpd.Checked = True Then
                StrBill = StrBill & "OPD,"
            End If
            If chksIp.Checked = True Then
                StrBill = StrBill & "IP,"
            End If

            If chksPbl.Checked = True Then
                StrBill = StrBill & "PBL"
            End If
            ' The three boxes map straight to booleans for rejection mode, the status option and
            ' excluding negative amounts. btnSave_Click reads the same Chksearchnegamtreq box
            ' again when it calls SavePayment.
            Dim chksrej As Boolean
            If chkrej.Checked = True Then
                chksrej = True
            Else
                chksrej = False
            End If

            Dim chksStatus As Boolean
            If chkStatus.Checked = True Then
                chksStatus = True

            Else
                chksStatus = False
            End If
            Dim excludeNegative As Boolean
            If Chksearchnegamtreq.Checked = True Then
                excludeNegative = True
            Else
                excludeNegative = False
            End If
            _dtAppl = eClaimBLLObj.GetPaymentAmt(StrBill, strcustcode, chksrej, chksStatus, hosMultis, hdnmhcode.Value, fdte, tdte, excludeNegative)
            ' The table is placed in a DataSet. The grid binds to ds and the loop below reads the
            ' same ds.Tables(0).
            ds.Tables.Add(_dtAppl)


            If ds.Tables(0).Rows.Count = 0 Then
                grdEclaims.DataSource = Nothing
                grdEclaims.DataBind()
                divSearchResult.Style("display") = "none"
                DivNoContent.Style("display") = "normal"
                DivNoContent.InnerHtml = "<br /><div class='cssNoContent'>No Data found.</div>"
                divsave.Style("display") = "none"
            Else

                grdEclaims.DataSource = ds
                grdEclaims.DataBind()
                RunScript("SetDatatableForgrdEclaims();", False)
                Dim ofset As Integer = 0
                ' Grid rows and table rows are walked together by ofset, so grid row n is matched
                ' against table row n. When the remittance number in the row's text box differs
                ' from REM_NO, the row is left as is.
                For Each row As GridViewRow In grdEclaims.Rows
                    Dim Remno As TextBox = DirectCast(row.FindControl("txtremno"), TextBox)
                    If Remno.Text = ds.Tables(0).Rows(ofset)("REM_NO") Then
                        ' Where copay is 1, the amounts in cells 9 and 11 are wrapped in
                        ' parentheses. grdEclaims_RowDataBound has already formatted them during
                        ' DataBind, so "1,250.00" becomes "(1,250.00)".
                        If Val(ds.Tables(0).Rows(ofset)("copay")) = 1 Then
                            row.Cells(9).Text = "(" & row.Cells(9).Text & ")"
                            row.Cells(11).Text = "(" & row.Cells(11).Text & ")"
                        End If
                    End If
                    ofset = ofset + 1
                Next
                divsave.Style("display") = "normal"
                DivNoContent.Style("display") = "none"
                lblReceipt.InnerText = "Pending eClaim Bills To Settle"
                ' hdnbased records which list is on screen. btnclose_ServerClick sets it back to
                ' "rdoPayment" when the receipt list returns.
                hdnbased.Value = "ecalim"
                divSearchResult.Style("display") = "normal"
                divpaymentdetails.Style("display") = "normal"
                divpayment.Style("display") = "none"
                divReceipthead.Style("display") = "normal"
                divsave.Style("display") = "normal"
            End If
        End If
    End Sub

    ''' <summary>
    ''' LoadWriteoffAmt loads the pending write-offs into grdWriteOff for the first date pair. It
    ''' reads the write-off bill-type boxes, which are different controls from the ones
    ''' LoadPaymentAmt reads. There is no check on the order of the dates. Parse failures throw to
    ''' btnSearch_ServerClick, which shows them.
    ''' </summary>
    Sub LoadWriteoffAmt()
        Dim eClaimBLLObj As New EClaimBLL
        Dim strdate As String = ""
        Dim hosMultis As String = eClaimBLLObj.GetMultihosp()
        If txtDateFrom.Value = "" Then
            RunScript("ShowError('Warning','Please enter From date');", False)
            Exit Sub
        End If
        If txtDateTo.Value = "" Then
            RunScript("ShowError('Warning','Please enter To date');", False)
            Exit Sub
        End If
        strfdate = txtDateFrom.Value
        strtdate = txtDateTo.Value

        Dim isvalidDt As Boolean = DateTime.TryParseExact(strfdate, "dd/MM/yyyy", CultureInfo.InvariantCulture, DateTimeStyles.AdjustToUniversal, fdte)
        Dim isvalidDt1 As Boolean = DateTime.TryParseExact(strtdate, "dd/MM/yyyy", CultureInfo.InvariantCulture, DateTimeStyles.AdjustToUniversal, tdte)
        If Not isvalidDt Then
            Throw New Exception("Error  in From Date")
        End If
        If Not isvalidDt1 Then
            Throw New Exception("Error in To Date")
        End If
        ' Codes are joined by the same rule as in LoadPaymentAmt: OPC and OPD checked give
        ' "OPC,OPD,".
        Dim StrBill As String = ""
        If chkBilling.Checked = True Then
            StrBill = StrBill & "BIL,"
        End If
        If chkOpConsolidate.Checked = True Then
            StrBill = StrBill & "OPC,"
        End If
        If chkOpDirect.Checked = True Then
            StrBill = StrBill & "OPD,"
        End If
        If chkIp.Checked = True Then
            StrBill = StrBill & "IP,"
        End If

        If chkPharmacy.Checked = True Then
            StrBill = StrBill & "PBL"
        End If

        ' This five-argument Getwriteoffdetails call takes the bill-type list and both dates.
        ' LoadWritOff uses a different overload that takes a customer and a single date.
        _dt = eClaimBLLObj.Getwriteoffdetails(StrBill, hosMultis, hdnmhcode.Value, fdte, tdte)
        If _dt.Rows.Count > 0 Then
            lblReceipt.InnerText = "Pending Write off To Settle"
            grdWriteOff.DataSource = _dt
            grdWriteOff.DataBind()
            RunScript("SetDatatableForWriteOff();", False)
            DivNoContent.Style("display") = "none"
            divSearchResult.Style("display") = "normal"
            divtotaamt.Style("display") = "block"
            divSearch.Style("display") = "block"
            divWritoff.Style("display") = "block"
            divpayment.Style("display") = "none"
            divsave.Style("display") = "normal"
        Else
            grdWriteOff.DataSource = Nothing
            grdWriteOff.DataBind()
            DivNoContent.Style("display") = "normal"
            DivNoContent.InnerHtml = "<br /><div class='cssNoContent'>No Data found.</div>"
            divSearchResult.Style("display") = "none"
            Exit Sub
        End If
    End Sub

#Region "ServerButtonClick"
    ''' <summary>
    ''' btnSearch_ServerClick branches on the mode radio buttons. If neither is checked, only the
    ''' receipt header and ShowDate are registered.
    ''' </summary>
    Protected Sub btnSearch_ServerClick(sender As Object, e As EventArgs) Handles btnSearch.ServerClick
        Dim whereclause As String = ""
        Dim eClaimBLLObj As New EClaimBLL
        Dim hosMultis As String = eClaimBLLObj.GetMultihosp()
        Dim mhcode As String = eClaimBLLObj.GetLicenceval(hosMultis, Trim(hdnmhcode.Value))
        divReceipthead.Style("display") = "block"
        If rdoPayment.Checked = True Then
            ' Payment mode needs a customer code in the hidden field. After binding, the code is
            ' copied to hdnCustTemp.
            If hdnCustmer.Value <> "" Then
                BindGrid()
                hdnCustTemp.Value = hdnCustmer.Value
            Else
                RunScript("ShowError('Warning','Please select any customer');", False)
                txtCustomer.Focus()
                RunScript("$('#txtCustomer').click();", False)
            End If
        ElseIf rdowriteoff.Checked = True Then
            ' Write-off mode needs at least one write-off bill type, otherwise only a warning is
            ' shown.
            If chkOpConsolidate.Checked = True Or chkBilling.Checked = True Or chkIp.Checked = True Or chkOpDirect.Checked = True Or chkPharmacy.Checked = True Then
                Try
                    LoadWriteoffAmt()
                Catch ex As Exception
                    RunScript("ShowError('Warning','" & HttpUtility.JavaScriptStringEncode(ex.Message) & "');", False)
                End Try
                ' The filters and both mode radios are locked after every write-off search,
                ' including one that found nothing or failed. btnClear_ServerClick is the only
                ' place here that unlocks them. Locking the radios keeps rdowriteoff checked, and
                ' btnSave_Click and btnClear_ServerClick both test that.
                btnClear.Style("display") = "block"
                btnSearch.Style("display") = "none"
                divcustomer.Style("display") = "none"
                divbilltype.Style("display") = "normal"
                txtDateFrom.Disabled = True
                txtDateTo.Disabled = True
                chkIp.Disabled = True
                chkBilling.Disabled = True
                chkPharmacy.Disabled = True
                chkOpConsolidate.Disabled = True
                chkOpDirect.Disabled = True

                rdoPayment.Enabled = False
                rdowriteoff.Enabled = False
            Else
                RunScript("ShowError('Warning','Please select any bill type');", False)
            End If
        End If
        RunScript("ShowDate();", False)
    End Sub

    ''' <summary>
    ''' chkCancel_CheckedChanged rebuilds the write-off total from scratch whenever a row box
    ''' changes. Each checked row's ToolTip holds its amount: rows of 100.5 and 200.25 with two
    ''' decimals give "300.75". The value goes to the label and to hdnamt, and btnSave_Click copies
    ''' hdnamt back into the label.
    ''' </summary>
    Protected Sub chkCancel_CheckedChanged(sender As Object, e As EventArgs)
        Dim _total As Double
        Dim _sum As Double = 0.0
        Dim chk As System.Web.UI.WebControls.CheckBox
        For Each item As GridViewRow In grdWriteOff.Rows
            chk = item.FindControl("chkCancel")
            If chk.Checked = False Then
            End If
        Next
        For Each item As GridViewRow In grdWriteOff.Rows
            chk = item.FindControl("chkCancel")
            If chk.Checked = True Then
                _total = Convert.ToDouble(chk.ToolTip)
                _sum = _sum + _total
            End If
        Next
        lblamt.Text = FormatNumber(_sum, hdndecimal.Value)
        hdnamt.Value = FormatNumber(_sum, hdndecimal.Value)
        ' After this postback the grid's head sections and the client table script are set up
        ' again.
        SetPager()
        RunScript("SetDatatableForWriteOff();", False)
    End Sub
    ''' <summary>
    ''' grdPayment_RowCommand handles the "Edit1" command, which opens a receipt's pending eClaim
    ''' bills. It fills the batch, total and balance labels and switches the panels. It then runs
    ''' the eClaim search and remembers the receipt serial for btnSave_Click.
    ''' </summary>
    Protected Sub grdPayment_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles grdPayment.RowCommand
        Try
            If e.CommandName = "Edit1" Then
                Dim cmdButton As Button = DirectCast(e.CommandSource, Button)
                ' The command button's NamingContainer is its GridViewRow, which gives the index
                ' used to find the row's other controls.
                Dim grdrow As GridViewRow = DirectCast(cmdButton.NamingContainer, GridViewRow)
                Dim slno As String
                Dim rowInd As Integer = grdrow.RowIndex
                slno = DirectCast(grdPayment.Rows(rowInd).FindControl("lblslno"), Label).Text
                Dim balamt As String = DirectCast(grdPayment.Rows(rowInd).FindControl("lblbalamt"), Label).Text
                Dim _batchno As String = DirectCast(grdPayment.Rows(rowInd).FindControl("lnkbatchno"), Button).Text
                ' The total comes from cell 10's text, which grdPayment_RowDataBound has already
                ' formatted. It is parsed back to a number and formatted again for the label.
                Dim totalamt As String = grdPayment.Rows(rowInd).Cells(10).Text
                lblBno.InnerHtml = _batchno
                lblTotalAmt.InnerHtml = FormatNumber(Double.Parse(totalamt), hdndecimal.Value)
                lblBalanceAmt.InnerHtml = FormatNumber(Double.Parse(balamt), hdndecimal.Value)
                ' Copying the first date pair into the second starts the eClaim search with the
                ' same range as the receipt search.
                txtFromDate.Value = txtDateFrom.Value
                txtToDate.Value = txtDateTo.Value
                divPantientInfoTop.Style("display") = "block"
                tblbatchno.Style("display") = "normal"
                divSearchResult.Style("display") = "none"
                tblcustsearch.Style("display") = "none"
                divReceipthead.Style("display") = "none"

                ' The pending eClaim search is run directly. hdnRcptSlno is set afterwards, and
                ' btnSave_Click uses it to fetch the receipt's master row.
                btnSubSearch_ServerClick(Me, EventArgs.Empty)
                hdnRcptSlno.Value = slno
            End If
        Catch ex As Exception
            ' Failures here are only logged. No message reaches the user.
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' btnclose_ServerClick returns from the eClaim panel to the receipt list and clears the
    ''' selected total. BindGrid then reruns with the first date pair and the stored customer code.
    ''' </summary>
    Protected Sub btnclose_ServerClick(sender As Object, e As EventArgs) Handles btnclose.ServerClick
        hdnbased.Value = "rdoPayment"
        lblReceipt.InnerText = "Receipt Details"
        tblbatchno.Style("display") = "none"
        divSearchResult.Style("display") = "block"
        tblcustsearch.Style("display") = "normal"
        divReceipthead.Style("display") = "block"
        divpaymentdetails.Style("display") = "none"
        divpayment.Style("display") = "normal"
        divPantientInfoTop.Style("display") = "none"
        divtotaamt.Style("display") = "none"
        lblamt.Text = ""
        hdnamt.Value = ""
        divsave.Style("display") = "none"
        BindGrid()
    End Sub
    ''' <summary>
    ''' btnSubSearch_ServerClick clears the total, requires both dates of the second pair and at
    ''' least one eClaim bill type, then runs LoadPaymentAmt. The Try turns that method's thrown
    ''' date errors into warnings.
    ''' </summary>
    Protected Sub btnSubSearch_ServerClick(sender As Object, e As EventArgs) Handles btnSubSearch.ServerClick
        lblamt.Text = "0"
        hdnamt.Value = "0"
        divtotaamt.Style("display") = "none"
        If txtFromDate.Value = "" Then
            RunScript("ShowError('Warning','Please enter From date');", False)
            Exit Sub
        End If
        If txtToDate.Value = "" Then
            RunScript("ShowError('Warning','Please enter To date');", False)
            Exit Sub
        End If
        If chksBil.Checked = True Or chksIp.Checked = True Or _
         chksOpc.Checked = True Or chksOpd.Checked = True Or _
         chksPbl.Checked = True Then
            Try
                LoadPaymentAmt()
            Catch ex As Exception
                RunScript("ShowError('Warning','" & HttpUtility.JavaScriptStringEncode(ex.Message) & "');", False)
            End Try
        Else
            RunScript("ShowError('Warning','Please select any bill type');", False)
        End If
    End Sub
#End Region


    ''' <summary>
    ''' SaveError writes one message to ReportFolder\Errorlog.txt under the site root, deleting any
    ''' existing file first, so the file holds only the latest message. btnSave_Click calls it just
    ''' before throwing its date errors.
    ''' </summary>
    Public Sub SaveError(ByVal strerror As String)
        Dim path As String
        path = HttpContext.Current.Server.MapPath("~") & "\ReportFolder\"
        path += "Errorlog.txt"
        If IO.File.Exists(path) Then
            Kill(path)
        End If

        Dim sw As StreamWriter = IO.File.CreateText(path)
        sw.WriteLine(strerror)

        sw.Close()
    End Sub
#Region "Function Html"
    ''' <summary>
    ''' LoadClaims is a page method. Being Shared, it reaches no controls or page fields, so
    ''' everything comes from its parameters. It returns an HTML fragment for one reference: a
    ''' header with reference, module and net total, a table of bills with patient and amount, and a
    ''' total row. With no rows it returns a "No Data Found" block instead.
    ''' </summary>
    <System.Web.Services.WebMethod()>
    Public Shared Function LoadClaims(ByVal sRefNo As String, ByVal spayDate As String, ByVal scusCode As String, ByVal sModule As String,
                                      ByVal rremno As String, ByVal Schkval As Boolean, ByVal smhcode As String) As String
        Dim _dtAppl As New DataTable
        Dim eClaimBLLObj As New EClaimBLL

        Dim isvalidDt As Boolean
        Dim _fromDte As New DateTime
        Dim sWork, rowcount, Chkstyle, hosMultis As String
        Dim ds As New DataSet
        Dim _genFun As New GenFunction
        Dim i As Integer

        Dim insBll As New InsuranceBLL
        Dim Sfrmdate As Date = Nothing
        Dim amtFormat As String
        amtFormat = insBll.FormatDecimal
        ' The pay date must match "dd/MM/yyyy hh:mm:ss tt", for example "05/03/2024 02:30:00 PM".
        ' It is required only when Schkval is False. When Schkval is True and the text does not
        ' parse, _fromDte stays at DateTime.MinValue and is passed on as is.
        isvalidDt = DateTime.TryParseExact(spayDate, "dd/MM/yyyy hh:mm:ss tt", CultureInfo.InvariantCulture, DateTimeStyles.AdjustToUniversal, _fromDte)
        If Schkval = False Then
            If Not isvalidDt Then
                Throw New Exception("Error  in From Date")
            End If
        End If
        ' The business-layer call sits outside the Try, so its exceptions reach the caller without
        ' being logged here.
        _dtAppl = eClaimBLLObj.LoadClaims(sRefNo, scusCode, sModule, rremno, Schkval, eClaimBLLObj.GetMultihosp, smhcode, _fromDte)
        Try
            If Not IsNothing(_dtAppl) AndAlso _dtAppl.Rows.Count > 0 Then
                ' The net total is a DataTable.Compute sum over Netamt, formatted with the pattern
                ' from FormatDecimal. The same sum is repeated in the closing total row.
                sWork = "<div style='background-color: lightgray;z-index:1000;padding: 7px; height: 17px;'>" +
                  "<label class='NewTitle' style='padding:2%'>Reference # : <b> " & HttpUtility.HtmlEncode(sRefNo) & " </b></label>" +
                  "<label class='NewTitle' style='padding:2%'>Module : <b> " & HttpUtility.HtmlEncode(sModule) & " </b></label>" +
                "<label class='NewTitle' style='padding:2%'>Net Amount : <b> " & Format(_dtAppl.Compute("Sum(Netamt)", ""), amtFormat) &
                " </b></label></div>"
                sWork = sWork + "<div  style='height:85%;overflow:auto;margin-top: 0px;width:100%;float:left'>"
                sWork = sWork & "<table id='tblIns' class='CommonTable' cellspacing=0 cellpadding=0 " _
                    & "style='width:100%;colour:black; border:none;margin-top:0px;padding: 5px;'>"
                sWork = sWork & "<tr class='HeadStyle' style='width:100%;height:20px' > " _
                       & " <th scope='col' Style='text-align: left !important;' class='' > " _
                     & "<span>Sl#</span>" _
                 & "</th>"
                sWork = sWork & "<th scope='col' Style='text-align: left !important;' class='' >" _
                   & "<span>Bill #</span></th>" _
                   & "<th Style='text-align: left !important;' class='' >" _
                  & "<span>Bill Date</span></th>"
                sWork = sWork & "<th Style='text-align: left !important;' class='' >" _
                   & "<span>Patient ID</span></th>"

                sWork = sWork & "<th Style='text-align: left !important;' class='' >" _
                   & "<span>Patient Name</span></th>"
                sWork = sWork & "<th scope='col' Style='text-align: right !important;' class='' >" _
                   & "<span>Amount</span></th>"
                sWork = sWork & " </tr>"

                For i = 0 To _dtAppl.Rows.Count - 1

                    sWork = sWork & "<tr title='ItemClass' style='height:25px' >"

                    sWork = sWork & "<td Style='text-align: left !important;width:2%' >" & i + 1 & "</td>"
                    ' Text values are HTML-encoded before they enter the markup. Each bill cell
                    ' also carries hidden inputs with that row's remittance number, the reference,
                    ' the module and its BMCSLNO serial.
                    sWork = sWork & "<td  Style='text-align: left !important;' >" + "<label class='NewButton'>" & HttpUtility.HtmlEncode(IIf(IsDBNull(_dtAppl.Rows(i)("BILLNO")), "", _dtAppl.Rows(i)("BILLNO"))) & " </label>" +
                                    "<input type='hidden' id='hidRemNo' value='" & HttpUtility.HtmlEncode(_dtAppl.Rows(i)("REM_NO")) & "'/>" +
                                    "<input type='hidden' id='hidRefNo' value='" & HttpUtility.HtmlEncode(sRefNo) & "'/> " +
                                    "<input type='hidden' id='hidModule' value='" & HttpUtility.HtmlEncode(sModule) & "'/>" +
                                    "<input type='hidden' id='hidslNo' value='" & HttpUtility.HtmlEncode(_dtAppl.Rows(i)("BMCSLNO")) & "'/>" +
                                    "</td>"
                    sWork = sWork & "<td Style='text-align: left !important;' >" & HttpUtility.HtmlEncode(IIf(IsDBNull(_dtAppl.Rows(i)("BILLDATE")), "", _dtAppl.Rows(i)("BILLDATE"))) & "</td>"
                    sWork = sWork & "<td Style='text-align: left !important;' >" & HttpUtility.HtmlEncode(IIf(IsDBNull(_dtAppl.Rows(i)("PT_NO")), "", _dtAppl.Rows(i)("PT_NO"))) & "</td>"
                    ' The patient cell joins SAC_ALIAS and PTC_PTNAME with a space. ToString turns
                    ' a null in either column into empty text.
                    sWork = sWork & "<td Style='text-align: left !important;'>" & HttpUtility.HtmlEncode(_dtAppl.Rows(i)("SAC_ALIAS").ToString + " " + _dtAppl.Rows(i)("PTC_PTNAME").ToString) & "</td>"
                    sWork = sWork & "<td Style='text-align: right !important;'>" & Format(_dtAppl.Rows(i)("Netamt"), amtFormat) & "</td>"
                    sWork = sWork & "</tr>"
                Next
                ' A VB For loop leaves i at Rows.Count after its last pass, so this test holds
                ' whenever rows were written, and the total row is always appended.
                If i = _dtAppl.Rows.Count Then

                    sWork = sWork & "<tr title='' >"

                    sWork = sWork & "<td Style='text-align: left !important;' ></td>"
                    sWork = sWork & "<td Style='text-align: left !important;' ></td>"
                    sWork = sWork & "<td Style='text-align: left !important;' ></td>"
                    sWork = sWork & "<td Style='text-align: left !important;' ></td>"

                    sWork = sWork & "<td Style='text-align: right !important;Font-weight: bold;color: darkmagenta;' >Net Amount</td>"

                    sWork = sWork & "<td Style='text-align: right !important;Font-weight: bold;color: darkmagenta;'>" & Format(_dtAppl.Compute("Sum(Netamt)", ""), amtFormat) & "</td>"

                    sWork = sWork & "</tr>"
                End If

                sWork = sWork & "</table>"
                sWork = sWork & "  </div>"
                sWork = sWork & ""
            Else
                sWork = "<div style='margin-top:35px' class='cssNoContent'>No Data Found.</div>"
            End If
            LoadClaims = sWork
        Catch ex As Exception

            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            ' The error is logged and then rethrown so the client call receives the failure.
            Throw
        End Try
    End Function


    ''' <summary>
    ''' LoadDetails is a Shared page method that returns the activity lines of one bill as HTML. The
    ''' header shows reference, remittance, module, bill number and, when present, bill date. Each
    ''' line has CPT code, denial code, procedure and three amounts, followed by a row of sums. With
    ''' no lines it returns a "not found" block.
    ''' </summary>
    <System.Web.Services.WebMethod()>
    Public Shared Function LoadDetails(ByVal sRefNo As String, ByVal sRemNo As String, ByVal sBillNo As String, ByVal sModule As String, ByVal sSlno As String,
                                       ByVal SchkRejval As Boolean, ByVal smhcode As String) As String
        Dim eClaimBLLObj As New EClaimBLL
        Dim _dtAppl As New DataTable
        Dim sMessage, sSlnos As String
        Dim sWork As String = ""
        Dim PayDate As Date = Nothing
        Dim clsinvoicelist As New ClassInvoices
        Dim ds As New DataSet
        Dim i As Integer

        Dim insBll As New InsuranceBLL
        Dim amtFormat As String = insBll.FormatDecimal
        Dim dsNew As New DataSet
        _dtAppl = eClaimBLLObj.LoadDetails(sRemNo, sRefNo, sBillNo, SchkRejval)
        Try
            If Not IsNothing(_dtAppl) AndAlso _dtAppl.Rows.Count > 0 Then
                Dim Module_Type As String
                Dim module_No As String
                Module_Type = ""
                module_No = ""
                ' sSlno is used as the invoice number for the service-description lookup below.
                module_No = sSlno
                ' Module codes are mapped for GetInvoiceDetails: IPC becomes IP and OPC becomes
                ' OP, while PBL, BIL and OPR pass through unchanged. Any other code leaves
                ' Module_Type empty.
                If sModule = "IPC" Then
                    Module_Type = "IP"
                ElseIf sModule = "OPC" Then
                    Module_Type = "OP"
                ElseIf sModule = "PBL" Then
                    Module_Type = "PBL"
                ElseIf sModule = "BIL" Then
                    Module_Type = "BIL"
                ElseIf sModule = "OPR" Then
                    Module_Type = "OPR"
                End If

                dsNew.Clear()
                ' The first table of the returned set supplies service descriptions for the loop.
                ' It is read without a check, so it must exist.
                dsNew = clsinvoicelist.GetInvoiceDetails(Module_Type, module_No, "", "", "")


                ' IIf evaluates both branches, so the bill-date label is built even when BillDATE
                ' is null. In that case it is discarded in favour of empty text.
                sWork = "<div style='background-color: lightgray;padding-bottom: 16px;padding-top: 3px;z-index:1000;'>" + "<label class='NewTitle' style='padding:2%'>Reference # : <b> " & HttpUtility.HtmlEncode(sRefNo) & " </b></label>" +
                     "<label class='NewTitle' style='padding:2%'>Remittance # : <b> " & HttpUtility.HtmlEncode(sRemNo) & " </b></label>" +
                  "<label class='NewTitle' style='padding:2%'>Module : <b> " & HttpUtility.HtmlEncode(sModule) & " </b> </label>" & "<label class='NewTitle' style='padding:2%'>Bill # : <b> " & HttpUtility.HtmlEncode(sBillNo) & " </b></label>" &
                    IIf(IsDBNull(_dtAppl.Rows(0)("BillDATE")), "", "<label class='NewTitle' style='padding:2%'>Bill Date : <b> " & HttpUtility.HtmlEncode(_dtAppl.Rows(0)("BillDATE")) & "</b></label>") &
                    "</div>"
                sWork = sWork + "<div  style='height:85%;overflow:auto;width:100%;float:left'>"
                sWork = sWork & "<table id='tblDetails' cellspacing=0 cellpadding=0 class='CommonTable ' " _
                     & "style='width:100%;colour:black; border:none;margin-top:0px'>"
                sWork = sWork & "<tr class='HeadStyle' style='width:100%;height:20px' > " _
                       & " <th scope='col' Style='text-align: left !important;' class='' > " _
                     & "<span>Sl#</span>" _
                 & "</th>"
                sWork = sWork & " <th scope='col' Style='text-align: left !important;' class='' > " _
                     & "<span>CPT Code</span></th>"
                sWork = sWork & " <th scope='col' Style='text-align: left !important;' class='' > " _
                    & "<span>DenialCode</span></th>"
                sWork = sWork & " <th scope='col' Style='text-align: left !important;' class='' > " _
                     & "<span>Procedure</span></th>"
                sWork = sWork & " <th scope='col' Style='text-align: right !important;' class='' > " _
                     & "<span>Claim Amount</span></th>"
                sWork = sWork & " <th scope='col' Style='text-align: right !important;' class='' > " _
                     & "<span>Paid Amount</span></th>"
                sWork = sWork & " <th scope='col' Style='text-align: right !important;' class='' > " _
                     & "<span>Rejected Amount</span></th>"
                sWork = sWork & "</tr>"

                For i = 0 To _dtAppl.Rows.Count - 1
                    Dim rowservate As DataRow()
                    sWork = sWork & "<tr title='' >"
                    sWork = sWork & "<td Style='text-align: left !important;' >" & i + 1 & "</td>"
                    sWork = sWork & "<td Style='text-align: left !important;' >" & HttpUtility.HtmlEncode(IIf(IsDBNull(_dtAppl.Rows(i)("Cpt_Code")), "", _dtAppl.Rows(i)("Cpt_Code"))) & "</td>"
                    sWork = sWork & "<td Style='text-align: left !important;' >" & HttpUtility.HtmlEncode(IIf(IsDBNull(_dtAppl.Rows(i)("DenialCode")), "", _dtAppl.Rows(i)("DenialCode"))) & "</td>"

                    ' Each line's ACTIVITYID is looked up in the invoice table with a quoted
                    ' Activityid filter. The first match supplies SERVDESC; with no match the
                    ' Procedure cell stays blank.
                    rowservate = dsNew.Tables(0).Select("Activityid='" & _dtAppl.Rows(i)("ACTIVITYID") & "' ")
                    If rowservate.Length > 0 Then
                        sWork = sWork & "<td Style='text-align: left !important;' >" & HttpUtility.HtmlEncode(IIf(IsDBNull(rowservate(0)("SERVDESC")), "", rowservate(0)("SERVDESC"))) & "</td>"
                    Else
                        sWork = sWork & "<td Style='text-align: left !important;' ></td>"
                    End If


                    ' Claim, Paid and Rejected amounts come from the Netamount, Copay and Rej
                    ' columns. A null passes an empty string to Format.
                    sWork = sWork & "<td Style='text-align: right !important;' >" & Format(IIf(IsDBNull(_dtAppl.Rows(i)("Netamount")), "", _dtAppl.Rows(i)("Netamount")), amtFormat) & "</td>"
                    sWork = sWork & "<td Style='text-align: right !important;' >" & Format(IIf(IsDBNull(_dtAppl.Rows(i)("Copay")), "", _dtAppl.Rows(i)("Copay")), amtFormat) & "</td>"
                    sWork = sWork & "<td Style='text-align: right !important;' >" & Format(IIf(IsDBNull(_dtAppl.Rows(i)("Rej")), "", _dtAppl.Rows(i)("Rej")), amtFormat) & "</td>"
                    sWork = sWork & "</tr>"

                Next
                ' The footer puts Compute sums of Netamount, Copay and Rej under their three
                ' headers, after three blank cells and a label.
                If i = _dtAppl.Rows.Count Then


                    sWork = sWork & "<tr title='' >"

                    sWork = sWork & "<td Style='text-align: left !important;' ></td>"
                    sWork = sWork & "<td Style='text-align: left !important;' ></td>"
                    sWork = sWork & "<td Style='text-align: left !important;' ></td>"

                    sWork = sWork & "<td Style='text-align: right !important;Font-weight: bold;color: darkmagenta;' >Net Amount</td>"

                    sWork = sWork & "<td Style='text-align: right !important;Font-weight: bold;color: darkmagenta;'>" & Format(_dtAppl.Compute("Sum(Netamount)", ""), amtFormat) & "</td>"

                    sWork = sWork & "<td Style='text-align: right !important;Font-weight: bold;color: darkmagenta;'>" & Format(_dtAppl.Compute("Sum(Copay)", ""), amtFormat) & "</td>"
                    sWork = sWork & "<td Style='text-align: right !important;Font-weight: bold;color: darkmagenta;'>" & Format(_dtAppl.Compute("Sum(Rej)", ""), amtFormat) & "</td>"

                    sWork = sWork & "</tr>"
                End If

                sWork = sWork & "</table>"
                sWork = sWork & "  </div>"
            Else
                sWork = "<div style='margin-top:35px' class='cssNoContent'>Insurance Details Not Found.</div>"
            End If
            LoadDetails = sWork
        Catch ex As Exception
            Dim _genFun1 As New GenFunction
            _genFun1.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            Throw
        End Try

    End Function

    ''' <summary>
    ''' LoadWritOff is a Shared page method that returns a customer's write-off lines for one module
    ''' and pay date as HTML. The pay date must parse in "dd/MM/yyyy hh:mm:ss tt" form, otherwise it
    ''' throws before any query.
    ''' </summary>
    <System.Web.Services.WebMethod()>
    Public Shared Function LoadWritOff(ByVal spayDate As String, ByVal scusCode As String, ByVal scusName As String, ByVal sModule As String, ByVal smhcode As String) As String
        Dim eClaimBLLObj As New EClaimBLL
        Dim _dtAppl As New DataTable
        Dim insBll As New InsuranceBLL
        Dim isvalidDt As Boolean
        Dim _fromDte As Date
        Dim sWork, strcustName, rowcount, Chkstyle, amtFormat, hosMultis As String

        Dim clsinvoicelist As New ClassInvoices
        Dim lDecimals As String
        Dim _genFun As New GenFunction
        Dim ds As New DataSet
        Dim _dbfn As New ClassDbFunctions
        Dim Scolname, sFeeDetail As String
        Dim i As Integer


        Dim sCurr As String

        sWork = ""
        sFeeDetail = ""
        sCurr = ""

        amtFormat = insBll.FormatDecimal

        isvalidDt = DateTime.TryParseExact(spayDate, "dd/MM/yyyy hh:mm:ss tt", CultureInfo.InvariantCulture, DateTimeStyles.AdjustToUniversal, _fromDte)
        If Not isvalidDt Then
            Throw New Exception("Error  in From Date")
        End If
        hosMultis = eClaimBLLObj.GetMultihosp
        ' This overload takes module, customer, date, hospital codes and mhcode, unlike the
        ' five-argument call in LoadWriteoffAmt.
        _dtAppl = eClaimBLLObj.Getwriteoffdetails(sModule, scusCode, _fromDte, hosMultis, smhcode)
        Try


            If Not IsNothing(_dtAppl) AndAlso _dtAppl.Rows.Count > 0 Then

                sWork = "<div style='background-color: lightgray;padding-bottom: 16px;padding-top: 3px;z-index:1000;'>" +
                  "<label class='NewTitle' style='padding:2%'>Customer : <b> " & HttpUtility.HtmlEncode(scusName) & "</b></label>" +
                  "<label class='NewTitle' style='padding:2%'>Date : <b> " & _fromDte.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InstalledUICulture) & " </b></label>" +
                  "<label class='NewTitle' style='padding:2%'>Module : <b> " & HttpUtility.HtmlEncode(sModule) & " </b></label>" +
                  "<label class='NewTitle' style='padding:2%'>Net Amount : <b> " & Format(_dtAppl.Compute("Sum(Writeoffamt)", ""), amtFormat) & " </b> </label>" +
                "</div>"
                sWork = sWork + "<div  style='height:85%;overflow:auto;width:100%;float:left'>"
                sWork = sWork & "<table id='tblDetails' cellspacing=0 cellpadding=0 class='CommonTable' style='width:100%;colour:black; border:none;margin-top:0px'>"

                sWork = sWork & "<tr class='HeadStyle' style='width:100%;height:20px' > " _
                         & " <th scope='col' Style='text-align: left !important;' class='' > " _
                       & "<span>Sl#</span>" _
                   & "</th>"
                sWork = sWork & " <th scope='col' Style='text-align: left !important;' class='' > " _
                        & "<span>Remittance #</span></th>"
                sWork = sWork & " <th scope='col' Style='text-align: left !important;' class='' > " _
                      & "<span>Reference #</span></th>"
                sWork = sWork & " <th scope='col' Style='text-align: left !important;' class='' > " _
                       & "<span>Bill #</span></th>"
                sWork = sWork & " <th scope='col' Style='text-align: left !important;' class='' > " _
                       & "<span>Patient ID</span></th>"
                sWork = sWork & " <th scope='col' Style='text-align: left !important;' class='' > " _
                     & "<span>Patient Name</span></th>"
                sWork = sWork & " <th scope='col' Style='text-align: left !important;' class='' > " _
                     & "<span>Bill Date</span></th>"
                sWork = sWork & " <th scope='col' Style='text-align: right !important;' class='' > " _
                     & "<span>Write Off Amount</span></th>"
                sWork = sWork & " </tr>"
                Dim Billdate As Date
                For i = 0 To _dtAppl.Rows.Count - 1
                    sWork = sWork & "<tr title='' >"
                    sWork = sWork & "<td Style='text-align: left !important;' >" & i + 1 & "</td>"
                    sWork = sWork & "<td Style='text-align: left !important;' >" & HttpUtility.HtmlEncode(IIf(IsDBNull(_dtAppl.Rows(i)("REM_NO")), "", _dtAppl.Rows(i)("REM_NO"))) & "</td>"
                    sWork = sWork & "<td Style='text-align: left !important;' >" & HttpUtility.HtmlEncode(IIf(IsDBNull(_dtAppl.Rows(i)("REFERENCENO")), "", _dtAppl.Rows(i)("REFERENCENO"))) & "</td>"
                    sWork = sWork & "<td Style='text-align: left !important;' >" & HttpUtility.HtmlEncode(IIf(IsDBNull(_dtAppl.Rows(i)("BillNo")), "", _dtAppl.Rows(i)("BillNo"))) & "</td>"
                    sWork = sWork & "<td Style='text-align: left !important;' >" & HttpUtility.HtmlEncode(IIf(IsDBNull(_dtAppl.Rows(i)("PT_NO")), "", _dtAppl.Rows(i)("PT_NO"))) & "</td>"
                    ' The patient cell joins SAC_ALIAS and PTC_NAME with a space. Only PTC_NAME is
                    ' checked for null here.
                    sWork = sWork & "<td Style='text-align: left !important;' >" & HttpUtility.HtmlEncode(_dtAppl.Rows(i)("SAC_ALIAS") & " " & IIf(IsDBNull(_dtAppl.Rows(i)("PTC_NAME")), "", _dtAppl.Rows(i)("PTC_NAME"))) & "</td>"
                    ' A null bill date becomes Nothing, which is Date.MinValue. IIf evaluates both
                    ' branches, so GetDateString still runs on that value, but its text is dropped
                    ' in favour of "".
                    Billdate = IIf(IsDBNull(_dtAppl.Rows(i)("BILLDATE")), Nothing, _dtAppl.Rows(i)("BILLDATE"))
                    sWork = sWork & "<td Style='text-align: left !important;' >" & IIf(IsDBNull(_dtAppl.Rows(i)("BILLDATE")), "", _genFun.GetDateString(Billdate, "dd/MM/yyyy")) & "</td>"
                    sWork = sWork & "<td Style='text-align: right !important;' >" & Format(IIf(IsDBNull(_dtAppl.Rows(i)("Writeoffamt")), "", _dtAppl.Rows(i)("Writeoffamt")), amtFormat) & "</td>"
                    sWork = sWork & "</tr>"
                Next
                ' The closing row sums Writeoffamt under the last column, after six blank cells
                ' and the label.
                If i = _dtAppl.Rows.Count Then
                    sWork = sWork & "<tr title='' >"
                    sWork = sWork & "<td Style='text-align: left !important;' ></td>"
                    sWork = sWork & "<td Style='text-align: left !important;' ></td>"
                    sWork = sWork & "<td Style='text-align: left !important;' ></td>"
                    sWork = sWork & "<td Style='text-align: left !important;' ></td>"
                    sWork = sWork & "<td Style='text-align: left !important;' ></td>"
                    sWork = sWork & "<td Style='text-align: left !important;' ></td>"
                    sWork = sWork & "<td Style='text-align: right !important;Font-weight: bold;color: darkmagenta;' >Net Amount</td>"
                    sWork = sWork & "<td Style='text-align: right !important;Font-weight: bold;color: darkmagenta;'>" & Format(_dtAppl.Compute("Sum(Writeoffamt)", ""), amtFormat) & "</td>"
                    sWork = sWork & "</tr>"
                End If
                sWork = sWork & "</table>"
                sWork = sWork & "  </div>"
            Else
                sWork = "<div style='margin-top:35px' class='cssNoContent'>Insurance Details Not Found.</div>"
            End If
            LoadWritOff = sWork


        Catch ex As Exception
            Dim _genFun1 As New GenFunction
            _genFun1.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            Throw
        End Try

    End Function
#End Region

#Region "Save Payment"
    ''' <summary>
    ''' btnSave_Click saves the selected rows of whichever list the mode radio shows. Payment mode
    ''' sends the checked eClaim bills with the receipt's keys to SavePayment and reacts to its
    ''' status string. Write-off mode sends the checked write-off rows to SaveWriteoff. Any
    ''' exception is logged without a message to the user.
    ''' </summary>
    Protected Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.ServerClick
        Dim eClaimBLLObj As New EClaimBLL
        Dim _dt As New DataTable

        Try

            Dim remno, Cuscode, Mhcode, strdateco As String
            Dim _dtrcc As DataTable
            Dim chkval As Boolean
            Dim amout, BalAmount, remval As Double
            Dim paydate, strfdate, strtdate1, Amout_Type As String
            Dim PayDate1 As Date
            Dim refno, module_Name, rcno, FinancialYear, rcccslno, strref As String
            Dim rccslno, hosgetmulti As String
            Dim rcamt, netbillamt As Double
            Dim isvalidDt As Boolean
            Dim mastDtoList As List(Of RecpcollectionDetlDto)
            Dim masterinfoDto As RecpcollectionDto
            Dim sResult As String
            Dim masterrecinfo As RecpcollectionDetlDto
            Dim Chkmsg As Boolean
            Dim excludeNegative As Boolean
            ' hdnamt carries the selected total across the postback, so it is copied into the
            ' label before the checks below read it.
            lblamt.Text = hdnamt.Value
            If Val(lblamt.Text) > 0 Then
                divtotaamt.Style("display") = "normal"
            End If

            rccslno = Request.QueryString("value")
            If rdoPayment.Checked = True Then
                strfdate = txtFromDate.Value
                strtdate1 = txtToDate.Value
                If txtFromDate.Value = "" Then
                    RunScript("ShowError('Warning','From date cannot be blank');", False)
                    txtFromDate.Focus()
                    Exit Sub
                End If
                If txtToDate.Value = "" Then
                    RunScript("ShowError('Warning','To date cannot be blank');", False)
                    txtToDate.Focus()
                    Exit Sub
                End If

                ' Commas are stripped before Val because Val stops at the first character that is
                ' not part of a number. "1,250.50" would give 1 unstripped and 1250.5 stripped.
                BalAmount = Val(lblBalanceAmt.InnerHtml.Replace(",", ""))
                amout = Val(lblTotalAmt.InnerHtml.Replace(",", ""))
                If chkrej.Checked = False Then
                    ' Outside rejection mode a non-zero total is required. The "0" text check
                    ' catches the reset value, and CDbl catches a formatted zero such as "0.00".
                    If lblamt.Text = "0" Then
                        RunScript("ShowError('Warning','Please select atleast one reference #');", False)
                        Exit Sub
                    ElseIf CDbl(lblamt.Text) = 0 Then
                        RunScript("ShowError('Warning','RA settled balancce amount found zero, Select another reference');", False)
                        Exit Sub
                    End If
                End If
            Else
                strfdate = txtDateFrom.Value
                strtdate1 = txtDateTo.Value
                ' In write-off mode, a label of "0" means no row has been selected.
                If lblamt.Text = "0" Then
                    RunScript("ShowError('Warning','Please select atleast one customer');", False)
                    Exit Sub
                End If
                If txtDateFrom.Value = "" Then
                    RunScript("ShowError('Warning','From date cannot be blank');", False)
                    txtFromDate.Focus()
                    Exit Sub
                End If
                If txtDateTo.Value = "" Then
                    RunScript("ShowError('Warning','To date cannot be blank');", False)
                    txtToDate.Focus()
                    Exit Sub
                End If
            End If
            hosgetmulti = eClaimBLLObj.GetprocColl()
            FinancialYear = fdte.Year
            netbillamt = 0
            _dtrcc = New DataTable()
            If rdoPayment.Checked = True Then
                If Val(lblBalanceAmt.InnerText.Replace(",", "")) < Val(lblamt.Text.Replace(",", "")) Then
                    RunScript("ShowError('Warning','Balance amount is less than selected amount');", False)
                End If
                ' hdnRcptSlno, set by grdPayment_RowCommand, picks the receipt. Its Rcc_Slno,
                ' Rc_No and cu_code fill every detail DTO below, with a null read as "". With no
                ' row returned, they stay Nothing.
                _dtrcc = eClaimBLLObj.GetRecpcollectionmastdetl(hdnRcptSlno.Value)
                If _dtrcc.Rows.Count > 0 Then
                    rcccslno = IIf(IsDBNull(_dtrcc.Rows(0)("Rcc_Slno")), "", _dtrcc.Rows(0)("Rcc_Slno"))
                    rcno = IIf(IsDBNull(_dtrcc.Rows(0)("Rc_No")), "", _dtrcc.Rows(0)("Rc_No"))
                    Cuscode = IIf(IsDBNull(_dtrcc.Rows(0)("cu_code")), "", _dtrcc.Rows(0)("cu_code"))
                End If

                masterinfoDto = New RecpcollectionDto()
                mastDtoList = New List(Of RecpcollectionDetlDto)

                ' Only rows whose accept box is checked become DTOs; unchecked rows are skipped by
                ' Continue For.
                For i As Integer = 0 To grdEclaims.Rows.Count - 1
                    masterrecinfo = New RecpcollectionDetlDto
                    chkval = DirectCast(grdEclaims.Rows(i).FindControl("chkaccept"), HtmlControls.HtmlInputCheckBox).Checked
                    If chkval = True Then
                    Else
                        Continue For
                    End If
                    If chkval = True Then
                        refno = DirectCast(grdEclaims.Rows(i).FindControl("txtrefno"), TextBox).Text.Trim
                        PayDate = DirectCast(grdEclaims.Rows(i).FindControl("lblPayDate"), Label).Text.Trim
                        remno = DirectCast(grdEclaims.Rows(i).FindControl("hdnremno"), HiddenField).Value.Trim


                        ' In rejection mode a pay date that fails to parse is allowed, and
                        ' PayDate1 stays DateTime.MinValue. Outside rejection mode it is logged to
                        ' the error file and thrown.
                        isvalidDt = DateTime.TryParseExact(PayDate, "dd/MM/yyyy hh:mm:ss tt", CultureInfo.InvariantCulture, DateTimeStyles.AdjustToUniversal, PayDate1)
                        If chkrej.Checked = False Then
                            If Not isvalidDt Then
                                SaveError("Error in From Date")
                                Throw New Exception("Error  in From Date")
                            End If
                        End If
                        module_Name = DirectCast(grdEclaims.Rows(i).FindControl("lblModul"), Label).Text.Trim

                        ' Each DTO repeats the receipt-level values (batch number, receipt serial
                        ' and number, customer, original total and balance) next to its own
                        ' module, remittance number and reference.
                        masterrecinfo.Batchno = lblBno.InnerHtml
                        masterrecinfo.Modules = module_Name
                        masterrecinfo.cuscode = Cuscode
                        masterrecinfo.PayDate1 = PayDate1
                        masterrecinfo.remno = remno
                        masterrecinfo.strferenceno = refno
                        masterrecinfo.chkrej = chkrej.Checked
                        masterrecinfo.rccslno = rcccslno
                        masterrecinfo.MHcode = hdnmhcode.Value
                        masterrecinfo.rcno = rcno
                        masterrecinfo.orginaltot = amout
                        masterrecinfo.oribalamt = BalAmount
                        mastDtoList.Add(masterrecinfo)

                    End If
                Next
                masterinfoDto.RequestedComponents = mastDtoList
                If Chksearchnegamtreq.Checked = True Then
                    excludeNegative = True
                Else
                    excludeNegative = False
                End If
                sResult = eClaimBLLObj.SavePayment(masterinfoDto, excludeNegative)
                ' "Balance 0" means nothing was left to settle. The page returns to the receipt
                ' list, resets the second date pair to today and rebinds the receipts.
                If sResult = "Balance 0" Then
                    RunScript("ShowError('Warning','Balance amount found zero');", False)
                    lblReceipt.InnerText = "Receipt Details"
                    tblbatchno.Style("display") = "none"
                    divSearchResult.Style("display") = "block"
                    tblcustsearch.Style("display") = "normal"
                    divReceipthead.Style("display") = "block"
                    divpaymentdetails.Style("display") = "none"
                    divpayment.Style("display") = "normal"
                    divPantientInfoTop.Style("display") = "none"
                    divtotaamt.Style("display") = "none"
                    lblamt.Text = ""
                    hdnamt.Value = ""
                    divsave.Style("display") = "none"
                    txtFromDate.Value = Format(Date.Now, "dd/MM/yyyy")
                    txtToDate.Value = Format(Date.Now, "dd/MM/yyyy")
                    BindGrid()
                    Exit Sub
                End If

                If sResult = "1" Then
                    Dim Balance As Double
                    ' On success the remaining balance of the receipt batch is read back. If it is
                    ' non-zero, the new balance is shown and the pending list reloads on the same
                    ' panel. If it is zero, the page returns to the receipt list.
                    Balance = eClaimBLLObj.GetRcnBalAmt(rcccslno, lblBno.InnerHtml)

                    If Balance <> 0 Then

                        lblBalanceAmt.InnerHtml = Balance
                        RunScript("ShowError('Warning','Balance amount not found zero, search another reference #');", False)
                        btnSubSearch_ServerClick(Me, EventArgs.Empty)
                        Exit Sub
                    Else
                        RunScript("ShowError('Info','Updated successfully');", False)
                        lblReceipt.InnerText = "Receipt Details"
                        tblbatchno.Style("display") = "none"
                        divSearchResult.Style("display") = "block"
                        tblcustsearch.Style("display") = "normal"
                        divReceipthead.Style("display") = "block"
                        divpaymentdetails.Style("display") = "none"
                        divpayment.Style("display") = "normal"
                        divPantientInfoTop.Style("display") = "none"
                        divtotaamt.Style("display") = "none"
                        lblamt.Text = ""
                        hdnamt.Value = ""
                        divsave.Style("display") = "none"
                        BindGrid()
                        Exit Sub
                    End If
                Else
                    RunScript("ShowError('Error','Updation Failed');", False)
                End If
            Else
                'write off section
                masterinfoDto = New RecpcollectionDto()
                mastDtoList = New List(Of RecpcollectionDetlDto)
                Dim chkcount As Integer = 0
                For i As Integer = 0 To grdWriteOff.Rows.Count - 1
                    masterrecinfo = New RecpcollectionDetlDto
                    chkval = DirectCast(grdWriteOff.Rows(i).FindControl("chkCancel"), CheckBox).Checked
                    If chkval = True Then
                    Else
                        Continue For
                    End If
                    If chkval = True Then

                        chkcount = chkcount + 1
                        ' Write-off DTOs carry only customer code, module, the pay date from cell
                        ' 4 and the hospital code.
                        Cuscode = DirectCast(grdWriteOff.Rows(i).FindControl("lblcustcode"), Label).Text.Trim
                        module_Name = DirectCast(grdWriteOff.Rows(i).FindControl("lblModule"), Label).Text.Trim
                        PayDate = grdWriteOff.Rows(i).Cells(4).Text.Trim

                        ' Here the pay date must parse in every case. A failure is written by
                        ' SaveError and thrown to the outer catch, which only logs it.
                        isvalidDt = DateTime.TryParseExact(PayDate, "dd/MM/yyyy hh:mm:ss tt", CultureInfo.InvariantCulture, DateTimeStyles.AdjustToUniversal, PayDate1)
                        If Not isvalidDt Then
                            SaveError("Error in pay Date")
                            Throw New Exception("Error  in Pay Date")
                        End If
                        masterrecinfo.cuscode = Cuscode
                        masterrecinfo.Modules = module_Name
                        masterrecinfo.PayDate1 = PayDate1
                        masterrecinfo.MHcode = hdnmhcode.Value
                        mastDtoList.Add(masterrecinfo)
                    End If
                Next

                ' At least one checked row is needed. The client table script is registered again
                ' because returning early skips the normal reload.
                If chkcount = 0 Then
                    RunScript("ShowError('Warning','Please select any row');", False)
                    RunScript("SetDatatableForWriteOff();", False)
                    Exit Sub
                End If
                masterinfoDto.RequestedComponents = mastDtoList
                Dim sResultWriteoff As String
                sResultWriteoff = eClaimBLLObj.SaveWriteoff(masterinfoDto)
                If sResultWriteoff = "1" Then
                    RunScript("ShowError('Info','Updated successfully');", False)


                    divWritoff.Style("display") = "none"
                    divSearch.Style("display") = "none"
                    divtotaamt.Style("display") = "none"
                    ' btnSearch_ServerClick reloads the write-off list. rdowriteoff stays checked
                    ' and the bill-type boxes keep their state, so it takes the write-off branch
                    ' again.
                    btnSearch_ServerClick(Me, EventArgs.Empty)

                Else
                    RunScript("ShowError('Error','Updation Failed');", False)
                End If

            End If
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
#End Region

#Region "Grid RowDataBound"
    ''' <summary>
    ''' grdPayment_RowDeleting is an empty handler. With it, a Delete command on grdPayment passes
    ''' without the exception a GridView raises when RowDeleting is unhandled and no data source
    ''' control is attached.
    ''' </summary>
    Protected Sub grdPayment_RowDeleting(sender As Object, e As GridViewDeleteEventArgs) Handles grdPayment.RowDeleting
    End Sub
    ''' <summary>
    ''' grdPayment_RowDataBound places the header row in a thead section and formats amount cells 6
    ''' to 13 with hdndecimal decimals, so "1250.5" with 2 becomes "1,250.50". A cell whose text
    ''' does not convert to a number throws; the catch logs it, and that row's later cells keep
    ''' their raw text.
    ''' </summary>
    Protected Sub grdPayment_RowDataBound(sender As Object, e As GridViewRowEventArgs) Handles grdPayment.RowDataBound
        Try
            If grdPayment.Rows.Count > 0 Then
                grdPayment.HeaderRow.TableSection = TableRowSection.TableHeader
            End If
            If e.Row.RowType = DataControlRowType.DataRow Then
                e.Row.Cells(6).Text = FormatNumber(e.Row.Cells(6).Text, hdndecimal.Value)
                e.Row.Cells(7).Text = FormatNumber(e.Row.Cells(7).Text, hdndecimal.Value)
                e.Row.Cells(8).Text = FormatNumber(e.Row.Cells(8).Text, hdndecimal.Value)
                e.Row.Cells(9).Text = FormatNumber(e.Row.Cells(9).Text, hdndecimal.Value)
                e.Row.Cells(10).Text = FormatNumber(e.Row.Cells(10).Text, hdndecimal.Value)
                e.Row.Cells(11).Text = FormatNumber(e.Row.Cells(11).Text, hdndecimal.Value)
                e.Row.Cells(12).Text = FormatNumber(e.Row.Cells(12).Text, hdndecimal.Value)
                e.Row.Cells(13).Text = FormatNumber(e.Row.Cells(13).Text, hdndecimal.Value)
            End If
        Catch ex As Exception
            Dim _genFun1 As New GenFunction
            _genFun1.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' grdWriteOff_RowDataBound formats only the amount in cell 5, under the same thead and decimal
    ''' rules as the receipt grid.
    ''' </summary>
    Protected Sub grdWriteOff_RowDataBound(sender As Object, e As GridViewRowEventArgs) Handles grdWriteOff.RowDataBound
        Try
            If grdWriteOff.Rows.Count > 0 Then
                grdWriteOff.HeaderRow.TableSection = TableRowSection.TableHeader
            End If
            If e.Row.RowType = DataControlRowType.DataRow Then
                e.Row.Cells(5).Text = FormatNumber(e.Row.Cells(5).Text, hdndecimal.Value)
            End If
        Catch ex As Exception
            Dim _genFun1 As New GenFunction
            _genFun1.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' grdEclaims_RowDataBound formats cells 9 to 12 during DataBind. LoadPaymentAmt then adds its
    ''' copay parentheses to the already formatted text of cells 9 and 11.
    ''' </summary>
    Protected Sub grdEclaims_RowDataBound(sender As Object, e As GridViewRowEventArgs) Handles grdEclaims.RowDataBound
        Try
            If grdEclaims.Rows.Count > 0 Then
                grdEclaims.HeaderRow.TableSection = TableRowSection.TableHeader
            End If
            If e.Row.RowType = DataControlRowType.DataRow Then
                e.Row.Cells(9).Text = FormatNumber(e.Row.Cells(9).Text, hdndecimal.Value)
                e.Row.Cells(12).Text = FormatNumber(e.Row.Cells(12).Text, hdndecimal.Value)
                e.Row.Cells(11).Text = FormatNumber(e.Row.Cells(11).Text, hdndecimal.Value)
                e.Row.Cells(10).Text = FormatNumber(e.Row.Cells(10).Text, hdndecimal.Value)

            End If
        Catch ex As Exception
            Dim _genFun1 As New GenFunction
            _genFun1.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try

    End Sub
#End Region
#Region "Page Class : Clear"
    ''' <summary>
    ''' btnClear_ServerClick, in payment mode, resets the first date pair and the customer and
    ''' empties the receipt grid. In write-off mode it undoes every lock btnSearch_ServerClick set,
    ''' resets the dates and empties the write-off grid. Any exception is ignored.
    ''' </summary>
    Protected Sub btnClear_ServerClick(sender As Object, e As EventArgs) Handles btnClear.ServerClick
        Try
            Dim _generalfunction As New GenFunction
            If rdoPayment.Checked = True Then
                grdPayment.DataSource = Nothing

                txtDateFrom.Value = _generalfunction.GetDateString(DateTime.Now, "dd/MM/yyyy")
                txtDateTo.Value = _generalfunction.GetDateString(DateTime.Now, "dd/MM/yyyy")
                txtCustomer.Value = ""
                hdnCustmer.Value = ""
                grdPayment.DataBind()
                divReceipthead.Style("display") = "none"
                divSearchResult.Style("display") = "none"

                RunScript("ShowDate();", False)
            ElseIf rdowriteoff.Checked = True Then
                txtDateFrom.Disabled = False
                txtDateTo.Disabled = False
                txtDateFrom.Value = _generalfunction.GetDateString(DateTime.Now, "dd/MM/yyyy")
                txtDateTo.Value = _generalfunction.GetDateString(DateTime.Now, "dd/MM/yyyy")
                btnClear.Style("display") = "none"
                btnSearch.Style("display") = "normal"
                chkIp.Disabled = False
                chkBilling.Disabled = False
                chkPharmacy.Disabled = False
                chkOpConsolidate.Disabled = False
                chkOpDirect.Disabled = False

                rdoPayment.Enabled = True
                rdowriteoff.Enabled = True
                grdWriteOff.DataSource = Nothing
                grdWriteOff.DataBind()
                divReceipthead.Style("display") = "none"
                divSearchResult.Style("display") = "none"

                RunScript("ShowDate();", False)
            End If
        Catch ex As Exception
        End Try

    End Sub
#End Region

#Region "Grid Pagination"
    ''' <summary>
    ''' SetPager makes grdWriteOff and grdEclaims render accessible header cells, and assigns head
    ''' and foot sections to their header and pager rows. Each row is checked for Nothing first,
    ''' because those rows do not exist until the grid has been bound. It runs at the end of every
    ''' Page_Load and after the write-off total changes.
    ''' </summary>
    Private Sub SetPager()
        Try

            grdWriteOff.UseAccessibleHeader = True

            If Not IsNothing(grdWriteOff.HeaderRow) Then
                grdWriteOff.HeaderRow.TableSection = TableRowSection.TableHeader
            End If
            If Not IsNothing(grdWriteOff.TopPagerRow) Then
                grdWriteOff.TopPagerRow.TableSection = TableRowSection.TableHeader
            End If
            If Not IsNothing(grdWriteOff.BottomPagerRow) Then
                grdWriteOff.BottomPagerRow.TableSection = TableRowSection.TableFooter
            End If

            grdEclaims.UseAccessibleHeader = True

            If Not IsNothing(grdEclaims.HeaderRow) Then
                grdEclaims.HeaderRow.TableSection = TableRowSection.TableHeader
            End If
            If Not IsNothing(grdEclaims.TopPagerRow) Then
                grdEclaims.TopPagerRow.TableSection = TableRowSection.TableHeader
            End If
            If Not IsNothing(grdEclaims.BottomPagerRow) Then
                grdEclaims.BottomPagerRow.TableSection = TableRowSection.TableFooter
            End If
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try


    End Sub
#End Region

End Class
