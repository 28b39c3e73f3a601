''' <summary>Based on Write off: pending insurer write-offs, their sum, posting to collection and Clear.</summary>
Public Class WriteOffTests

    Private Shared ReadOnly BillTypes As String() = {"chkIp", "chkOpConsolidate", "chkOpDirect", "chkPharmacy", "chkBilling"}

    ''' <summary>Signed in and searched on Write off, with only the given bill-type boxes ticked.</summary>
    Private Shared Function Searched(ParamArray ticked As String()) As PageClient
        Return SearchedAs("ACCOUNTS", ticked)
    End Function

    Private Shared Function SearchedAs(user As String, ParamArray ticked As String()) As PageClient
        Dim page As PageClient = PageClient.SignedIn(user)
        ' Every bill-type box is posted: a ticked box as "on" and an unticked one as Nothing. The
        ' extra Filter pair picks the write-off mode, the radio with id rdowriteoff.
        page.Click("btnSearch", BillTypes.Select(Function(box) (box, If(ticked.Contains(box), "on", Nothing))).
                                 Append(("Filter", "rdowriteoff")).ToArray())
        Return page
    End Function

    ''' <summary>The prefix (grdWriteOff$ctlNN$) of each listed row.</summary>
    Private Shared Function Rows(page As PageClient) As IEnumerable(Of String)
        ' The rows are found by their hidden customer field, and "hCusCode" is cut from its name
        ' to leave the prefix. For example, "grdWriteOff$ctl02$hCusCode" becomes
        ' "grdWriteOff$ctl02$", and the row's other fields are then read by appending their names
        ' to it.
        Return page.Inputs("$hCusCode").Select(Function(tag) PageClient.Attr(tag, "name").Replace("hCusCode", ""))
    End Function

    Private Shared Function RowOf(page As PageClient, customer As String, moduleCode As String) As String
        ' This gives Nothing when no row matches and throws when two rows match. The tests
        ' therefore rely on each customer, pay date and module showing as one grouped row.
        Return Rows(page).SingleOrDefault(Function(row) page.Value(row & "hCusCode") = customer AndAlso page.Value(row & "hModule") = moduleCode)
    End Function

    Private Shared Function Tick(page As PageClient, row As String) As String
        ' The tick is posted as a click on the row's own check box, with that box set to "on".
        Return page.Click(row & "chkCancel", (row & "chkCancel", "on"))
    End Function

    <Fact>
    Public Sub Search_lists_the_pending_write_offs_of_the_chosen_bill_types_by_customer_pay_date_and_module()
        Dim c1 As String = NewCode("W"), c2 As String = NewCode("W")
        Db.Customer(c1) : Db.Customer(c2)
        WriteOff(c1, "IPC", Date.Today.AddHours(9), c1 & "-1", 40)
        WriteOff(c1, "IPC", Date.Today.AddHours(9), c1 & "-2", 60)
        WriteOff(c1, "PBL", Date.Today.AddHours(9), c1 & "-3", 25)
        WriteOff(c2, "OPR", Date.Today.AddHours(11), c2 & "-1", 70)
        WriteOff(c2, "OPR", Date.Today.AddHours(12), c2 & "-2", 30)
        ' A posted write-off drops out of the list, so c2 keeps only its 11:00 bill and shows one
        ' row.
        Execute("UPDATE writeoff SET posted = 'Y' WHERE billno = @p0", c2 & "-2")

        ' IP and OP Direct on the check boxes are the modules IPC and OPR of the data.
        Dim page As PageClient = Searched("chkIp", "chkOpDirect")
        Assert.NotNull(RowOf(page, c1, "IPC"))
        ' The two IPC bills of c1 share a pay date, so they form one row of 40 + 60 = 100.00.
        Assert.Contains("100.00", page.Html)
        Assert.Equal(PageClient.Today & " 09:00:00 AM", page.Value(RowOf(page, c1, "IPC") & "hPayDate"))
        ' PBL is not shown under IP or OP Direct. The search that follows shows that it belongs to
        ' the pharmacy box.
        Assert.Null(RowOf(page, c1, "PBL"))
        Assert.NotNull(RowOf(page, c2, "OPR"))
        Assert.Single(page.Inputs("$hCusCode").Where(Function(tag) PageClient.Attr(tag, "value") = c2))
        ' After a search, the bill-type boxes and the mode radio are locked and Clear is shown.
        Assert.Contains("disabled=""disabled""", page.Inputs("chkIp").Single())
        Assert.Contains("disabled", Regex.Match(page.Html, "<input[^>]*id=""rdowriteoff""[^>]*>").Value)
        Assert.Matches("id=""btnClear""[^>]*display: ?block", page.Html)

        Dim pharmacy As PageClient = Searched("chkPharmacy")
        Assert.NotNull(RowOf(pharmacy, c1, "PBL"))
        Assert.Null(RowOf(pharmacy, c1, "IPC"))
    End Sub

    <Fact>
    Public Sub Search_checks_the_bill_type_and_no_data()
        Dim page As PageClient = Searched()
        Assert.Equal({"Warning: Please select any bill type"}, page.Messages())
        page = Searched("chkIp")
        ' Clear unlocks the boxes, so the next search can post its own date range. Since the box
        ' is no longer locked, the chkIp tick from before is still posted.
        page.Click("btnClear")
        page.Click("btnSearch", ("txtDateFrom", "01/01/2001"), ("txtDateTo", "01/01/2001"))
        Assert.Contains("No Data found.", page.Html)
    End Sub

    <Fact>
    Public Sub Ticking_rows_shows_the_sum_of_their_amounts()
        Dim c As String = NewCode("W")
        Db.Customer(c)
        WriteOff(c, "BIL", Date.Today.AddHours(8), c & "-1", 12.5D)
        WriteOff(c, "BIL", Date.Today.AddHours(10), c & "-2", 30)
        Dim page As PageClient = Searched("chkBilling")
        ' The two BIL bills have different pay times, so they are separate rows, and each one is
        ' picked by the end of its pay date.
        Dim paidAt = Function(time As String) Rows(page).First(Function(row) page.Value(row & "hCusCode") = c AndAlso page.Value(row & "hPayDate").EndsWith(time))
        Tick(page, paidAt(" 08:00:00 AM"))
        ' The 12.50 bill alone gives the sum 12.50; ticking the second row then adds 30 to make
        ' 42.50.
        Assert.Equal("12.50", page.Value("hdnamt"))
        Tick(page, paidAt(" 10:00:00 AM"))
        Assert.Equal("42.50", page.Value("hdnamt"))
        ' The sum is kept both in the hidden hdnamt and in the visible lblamt.
        Assert.Matches("id=""lblamt""[^>]*>42.50<", page.Html)
    End Sub

    <Fact>
    Public Sub Saving_posts_the_ticked_write_offs_to_collection_and_the_others_stay()
        Dim c1 As String = NewCode("W"), c2 As String = NewCode("W")
        Db.Customer(c1) : Db.Customer(c2)
        WriteOff(c1, "OPC", Date.Today.AddHours(9), c1 & "-1", 40)
        WriteOff(c1, "OPC", Date.Today.AddHours(9), c1 & "-2", 60)
        WriteOff(c2, "OPC", Date.Today.AddHours(9), c2 & "-1", 70)
        WriteOff(c1, "PBL", Date.Today.AddHours(9), c1 & "-3", 25)
        Dim page As PageClient = Searched("chkOpConsolidate")
        ' One ticked row stands for both of c1's OPC bills, so saving posts both of them. That is
        ' why two posted rows are counted below.
        Tick(page, RowOf(page, c1, "OPC"))
        page.Click("btnSave")
        Assert.Equal({"Info: Updated successfully"}, page.Messages())
        Assert.Equal(2L, CLng(Scalar("SELECT count(*) FROM writeoff WHERE cu_code = @p0 AND module = 'OPC' AND posted = 'Y'", c1)))
        ' c2's row was not ticked, so its write-off stays unposted.
        Assert.Equal("N", CStr(Scalar("SELECT posted FROM writeoff WHERE cu_code = @p0", c2)))
        ' After saving, the grid is filled again without the posted row.
        Assert.Null(RowOf(page, c1, "OPC"))
        Assert.NotNull(RowOf(page, c2, "OPC"))
        ' The search ran again with the same, locked bill types.
        Assert.Null(RowOf(page, c1, "PBL"))
    End Sub

    <Fact>
    Public Sub Saving_asks_for_a_row_and_for_a_customer()
        Dim c As String = NewCode("W")
        Db.Customer(c)
        WriteOff(c, "IPC", Date.Today.AddHours(9), c & "-1", 40)
        Dim page As PageClient = Searched("chkIp")
        page.Click("btnSave")
        Assert.Equal({"Warning: Please select any row"}, page.Messages())
        ' Posting hdnamt as "0" gets past the row check, which shows that the customer check comes
        ' after it.
        page.Click("btnSave", ("hdnamt", "0"))
        Assert.Equal({"Warning: Please select atleast one customer"}, page.Messages())
        Assert.Equal("N", CStr(Scalar("SELECT posted FROM writeoff WHERE cu_code = @p0", c)))
    End Sub

    <Fact>
    Public Sub Saving_is_refused_once_the_users_group_loses_the_right()
        Dim c As String = NewCode("W"), user As String = NewCode("U"), group As String = NewCode("G")
        Db.Customer(c)
        WriteOff(c, "IPC", Date.Today.AddHours(9), c & "-1", 40)
        Execute("INSERT INTO users (username, grp_id, ho_code) VALUES (@p0, @p1, 'H01')", user, group)
        Execute("INSERT INTO user_rights (grp_id, module, submenu_id) VALUES (@p0, 'INS', '1201')", group)
        Dim page As PageClient = SearchedAs(user, "chkIp")
        Tick(page, RowOf(page, c, "IPC"))
        ' The right is taken away after the row is ticked, so permission is checked again at save
        ' time and not only when the page is opened.
        Execute("DELETE FROM user_rights WHERE grp_id = @p0", group)
        page.Click("btnSave")
        Assert.Equal({"Warning: Permission Denied"}, page.Messages())
        ' A refused save leaves the write-off unposted.
        Assert.Equal("N", CStr(Scalar("SELECT posted FROM writeoff WHERE cu_code = @p0", c)))
    End Sub

    <Fact>
    Public Sub Clear_restores_the_form_in_both_modes()
        Dim c As String = NewCode("W")
        Db.Customer(c)
        WriteOff(c, "IPC", Date.Today.AddHours(9), c & "-1", 40)
        Dim page As PageClient = Searched("chkIp")
        ' Clear sets the date back to today, unlocks the boxes and the radio, empties the grid and
        ' shows Search again.
        page.Click("btnClear")
        Assert.Equal(PageClient.Today, page.Value("txtDateFrom"))
        Assert.DoesNotContain("disabled", page.Inputs("chkIp").Single())
        Assert.DoesNotContain("disabled", Regex.Match(page.Html, "<input[^>]*id=""rdowriteoff""[^>]*>").Value)
        Assert.Null(RowOf(page, c, "IPC"))
        Assert.Matches("id=""btnSearch""[^>]*display: ?normal", page.Html)

        ' Here the search posts no Filter, so Clear is also checked in the other mode, where the
        ' hidden customer field must be emptied.
        Dim payment As PageClient = PageClient.SignedIn("ACCOUNTS")
        payment.Click("btnSearch", ("txtCustomer", c), ("hdnCustmer", c), ("txtDateFrom", "01/01/2001"))
        payment.Click("btnClear")
        Assert.Equal(PageClient.Today, payment.Value("txtDateFrom"))
        Assert.True(String.IsNullOrEmpty(payment.Value("hdnCustmer")))
    End Sub

    <Fact>
    Public Sub Write_off_details_list_the_bills_of_the_row()
        Dim c As String = NewCode("W")
        Db.Customer(c)
        WriteOff(c, "IPC", Date.Today.AddHours(9), c & "-1", 40)
        WriteOff(c, "IPC", Date.Today.AddHours(9), c & "-2", 60)
        WriteOff(c, "IPC", Date.Today.AddHours(10), c & "-3", 5)
        ' A bill with no bill date must not be shown as the default date 01/01/0001.
        Execute("UPDATE writeoff SET billdate = NULL WHERE billno = @p0", c & "-2")
        Dim page As PageClient = PageClient.SignedIn("ACCOUNTS")
        ' The details method is called directly with the row's pay date, customer and module. For
        ' this reason, the bill paid at 10:00 is left out and only 40 + 60 = 100.00 is listed.
        Dim html As String = page.PageMethod("LoadWritOff",
            $"{{""spayDate"":""{PageClient.Today} 09:00:00 AM"",""scusCode"":""{c}"",""scusName"":""Insurer {c}"",""sModule"":""IPC"",""smhcode"":""H01""}}")
        Assert.Contains(c & "-1", html)
        Assert.Contains(c & "-2", html)
        Assert.DoesNotContain(c & "-3", html)
        Assert.Contains("100.00", html)
        Assert.Contains("Patient " & c & "-1", html)
        Assert.DoesNotContain("01/01/0001", html)
    End Sub

End Class
