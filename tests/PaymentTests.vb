Imports System.Globalization

''' <summary>Based on Payment: receipts, their remittances, allocation, and the claims and bill details.</summary>
Public Class PaymentTests

    Private Shared Function Day(offset As Integer) As String
        ' Dates are written in the page's dd/MM/yyyy form, offset days from today.
        Return Date.Today.AddDays(offset).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
    End Function

    Private Shared Function At(hour As Integer) As Date
        ' Today at the given hour, so a seeded remittance falls inside the default date range.
        Return Date.Today.AddHours(hour)
    End Function

    Private Shared Function Searched(customer As String) As PageClient
        Dim page As PageClient = PageClient.SignedIn("ACCOUNTS")
        ' Both the visible customer box and the hidden code are filled, as the customer picker
        ' would fill them.
        page.Click("btnSearch", ("txtCustomer", customer), ("hdnCustmer", customer))
        Return page
    End Function

    ''' <summary>A customer with one receipt of cash paid today, opened on the page.</summary>
    Private Shared Function Opened(customer As String, cash As Decimal) As PageClient
        Receipt(customer, customer & "-RC", Date.Today, cash)
        Dim page As PageClient = Searched(customer)
        ' Single fails unless exactly one receipt is listed; submitting its lnkbatchno opens the
        ' receipt and lists the customer's remittances.
        page.Submit(PageClient.Attr(page.Inputs("lnkbatchno").Single(), "name"))
        Return page
    End Function

    ''' <summary>Ticks the remittances' rows, as the check boxes chkaccept do.</summary>
    Private Shared Function Ticked(page As PageClient, remNos As String()) As (String, String)()
        ' Each row's hidden remittance number is found by swapping the box's "$chkaccept" suffix
        ' for "$hdnremno". Only the rows whose number is in remNos are ticked, and the pairs are
        ' passed to Click as changes.
        Return page.Inputs("$chkaccept").Select(Function(tag) PageClient.Attr(tag, "name")).
            Where(Function(name) remNos.Contains(page.Value(name.Replace("$chkaccept", "$hdnremno")))).
            Select(Function(name) (name, "on")).ToArray()
    End Function

    Private Shared Function Balance(customer As String) As Decimal
        ' Expects the customer to have exactly one receipt.
        Return CDec(Scalar("SELECT rcn_chk + rcn_cash + rcn_dd + rcn_neft - rcn_allocated FROM recpcollectionmast WHERE cu_code = @p0", customer))
    End Function

    <Fact>
    Public Sub Receipt_search_lists_the_chosen_customers_receipts_dated_in_the_range()
        Dim chosen As String = NewCode("C"), other As String = NewCode("C")
        Db.Customer(chosen) : Db.Customer(other)
        Receipt(chosen, chosen & "-NEW", Date.Today, 1000)
        Receipt(chosen, chosen & "-OLD", Date.Today.AddDays(-10), 70)
        Receipt(other, other & "-NEW", Date.Today, 500)
        Dim page As PageClient = Searched(chosen)
        Assert.Contains(chosen & "-NEW", page.Html)
        ' The amount is shown with the hospital's two decimals and a group separator.
        Assert.Contains("1,000.00", page.Html)
        Assert.DoesNotContain(chosen & "-OLD", page.Html)
        Assert.DoesNotContain(other & "-NEW", page.Html)

        ' Only the from date changes; the customer fields come from the posted-back form.
        page.Click("btnSearch", ("txtDateFrom", Day(-10)))
        Assert.Contains(chosen & "-OLD", page.Html)
    End Sub

    <Fact>
    Public Sub Receipt_search_checks_the_customer_the_dates_and_no_data()
        Dim page As PageClient = PageClient.SignedIn("ACCOUNTS")
        ' The checks run in order: customer first, then the date order, then the "no data" answer
        ' for a customer without receipts.
        page.Click("btnSearch")
        Assert.Equal({"Warning: Please select any customer"}, page.Messages())

        Dim customer As String = NewCode("C")
        Db.Customer(customer)
        page.Click("btnSearch", ("txtCustomer", customer), ("hdnCustmer", customer), ("txtDateFrom", Day(1)))
        Assert.Equal({"Warning: From date should be less than To date"}, page.Messages())

        page.Click("btnSearch", ("txtDateFrom", Day(0)))
        Assert.Contains("No Data found", page.Html)
    End Sub

    <Fact>
    Public Sub Opening_a_receipt_shows_its_batch_and_lists_its_customers_open_remittances()
        Dim customer As String = NewCode("C"), other As String = NewCode("C")
        Db.Customer(customer) : Db.Customer(other)
        Remittance(customer, customer & "-1", "IPC", 300, At(10))
        Remittance(other, other & "-1", "IPC", 200, At(10))
        Dim page As PageClient = Opened(customer, 1000)
        ' The opened receipt's batch number and total are shown, and the balance equals the total
        ' because nothing is allocated yet.
        Assert.Matches(">" & customer & "-RC</label>", page.Html)
        Assert.Matches("id=""lblTotalAmt""[^>]*>1,000.00<", page.Html)
        Assert.Matches("id=""lblBalanceAmt""[^>]*>1,000.00<", page.Html)
        Assert.Contains(customer & "-1", page.Html)
        ' Pay dates appear in the 12-hour form built by GetPaymentAmt's to_char.
        Assert.Contains(Day(0) & " 10:00:00 AM", page.Html)
        Assert.DoesNotContain(other & "-1", page.Html)
    End Sub

    <Fact>
    Public Sub Sub_search_lists_by_bill_type_rejection_allocation_and_sign()
        Dim c As String = NewCode("C")
        Db.Customer(c)
        Remittance(c, c & "-IP", "IPC", 300, At(9))
        Remittance(c, c & "-OD", "OPR", 100, At(9))
        Remittance(c, c & "-REJ", "PBL", 0, At(9))
        Remittance(c, c & "-DONE", "BIL", 50, At(9))
        ' Settling the full 50 makes -DONE a fully allocated remittance.
        Execute("UPDATE remittance SET settledamt = 50, allocated = 'Y' WHERE rem_no = @p0", c & "-DONE")
        Remittance(c, c & "-NEG", "OPC", -40, At(9))
        Dim page As PageClient = Opened(c, 1000)
        Dim listed = Function(suffix As String) page.Html.Contains("value=""" & c & suffix & """")
        ' By default, paid remittances and negative ones are listed, while zero-paid (rejected)
        ' and fully allocated ones are not. The check looks for each remittance number as an input
        ' value.
        Assert.True(listed("-IP") AndAlso listed("-OD") AndAlso listed("-NEG"))
        Assert.False(listed("-REJ") OrElse listed("-DONE"))

        ' IP and OP Direct on the check boxes are the modules IPC and OPR of the data.
        page.Click("btnSubSearch", ("chksOpc", Nothing), ("chksPbl", Nothing), ("chksBil", Nothing), ("chksOpd", Nothing))
        Assert.True(listed("-IP"))
        Assert.False(listed("-OD") OrElse listed("-NEG"))
        page.Click("btnSubSearch", ("chksIp", Nothing), ("chksOpd", "on"))
        Assert.True(listed("-OD"))
        Assert.False(listed("-IP"))

        ' With chkrej ticked, only zero-paid remittances are listed, so the paid IPC and negative
        ' ones drop out.
        page.Click("btnSubSearch", ("chksIp", "on"), ("chksOpc", "on"), ("chksPbl", "on"), ("chksBil", "on"), ("chkrej", "on"))
        Assert.True(listed("-REJ"))
        Assert.False(listed("-IP") OrElse listed("-NEG"))

        ' chkStatus adds fully allocated remittances to the paid ones.
        page.Click("btnSubSearch", ("chkrej", Nothing), ("chkStatus", "on"))
        Assert.True(listed("-DONE") AndAlso listed("-IP"))

        ' Chksearchnegamtreq drops the remittance of -40.
        page.Click("btnSubSearch", ("chkStatus", Nothing), ("Chksearchnegamtreq", "on"))
        Assert.True(listed("-IP"))
        Assert.False(listed("-NEG"))
    End Sub

    <Fact>
    Public Sub Sub_search_checks_the_bill_type_and_the_dates()
        Dim c As String = NewCode("C")
        Db.Customer(c)
        Dim page As PageClient = Opened(c, 100)
        page.Click("btnSubSearch", ("chksIp", Nothing), ("chksOpc", Nothing), ("chksOpd", Nothing), ("chksPbl", Nothing), ("chksBil", Nothing))
        Assert.Equal({"Warning: Please select any bill type"}, page.Messages())
        page.Click("btnSubSearch", ("chksIp", "on"), ("txtFromDate", Day(1)))
        ' The expected texts must match exactly, including the trailing space here and the double
        ' space below.
        Assert.Equal({"Warning: From date should be less than To date "}, page.Messages())
        ' A from date written with a one-digit day is refused as an error in the date.
        page.Click("btnSubSearch", ("txtFromDate", "1/12/2026"))
        Assert.Equal({"Warning: Error  in From Date"}, page.Messages())
        page.Click("btnSubSearch", ("txtFromDate", Day(0)))
        Assert.Contains("No Data found.", page.Html)
    End Sub

    <Fact>
    Public Sub Allocating_less_than_the_receipt_keeps_a_balance_and_settles_the_remittances()
        Dim c As String = NewCode("C")
        Db.Customer(c)
        Remittance(c, c & "-1", "IPC", 300, At(10))
        Remittance(c, c & "-2", "OPC", 450, At(14))
        Dim page As PageClient = Opened(c, 1000)
        ' The receipt of 1000 covers 300 + 450 in full, leaving 250, so the page warns that the
        ' balance is not zero and stays on the receipt.
        page.Click("btnSave", Ticked(page, {c & "-1", c & "-2"}).Append(("hdnamt", "750.00")).ToArray())
        Assert.Equal({"Warning: Balance amount not found zero, search another reference #"}, page.Messages())
        Assert.Equal(250D, Balance(c))
        Assert.Equal(750D, CDec(Scalar("SELECT SUM(alloc_amt) FROM receipt_allocation WHERE cu_code = @p0", c)))
        Assert.Equal("Y", CStr(Scalar("SELECT string_agg(DISTINCT allocated, '') FROM remittance WHERE cu_code = @p0", c)))
        ' The balance label shows 250 without decimals, and the settled remittances are no longer
        ' listed.
        Assert.Matches("id=""lblBalanceAmt""[^>]*>250<", page.Html)
        Assert.DoesNotContain(c & "-1", page.Html)
    End Sub

    <Fact>
    Public Sub Allocating_more_than_the_receipt_spends_it_in_turn_and_returns_to_the_receipts()
        Dim c As String = NewCode("C")
        Db.Customer(c)
        Remittance(c, c & "-1", "IPC", 300, At(10))
        Remittance(c, c & "-2", "OPC", 450, At(14))
        Dim page As PageClient = Opened(c, 500)
        ' The receipt of 500 pays 300 to -1 and then 200 of -2's 450, so the receipt reaches 0.
        page.Click("btnSave", Ticked(page, {c & "-1", c & "-2"}).Append(("hdnamt", "750.00")).ToArray())
        Assert.Equal({"Warning: Balance amount is less than selected amount", "Info: Updated successfully"}, page.Messages())
        Assert.Equal(0D, Balance(c))
        Assert.Equal(200D, CDec(Scalar("SELECT settledamt FROM remittance WHERE rem_no = @p0", c & "-2")))
        ' -2 still has 250 outstanding, so it stays unallocated.
        Assert.Equal("N", CStr(Scalar("SELECT allocated FROM remittance WHERE rem_no = @p0", c & "-2")))
        Assert.Contains("Receipt Details", page.Html)

        ' Saving again with no balance gets the "found zero" warning.
        page.Click("btnSave", ("hdnamt", "1"), ("rdoPayment", "rdoPayment"))
        Assert.Equal({"Warning: Balance amount found zero"}, page.Messages())
    End Sub

    <Fact>
    Public Sub Saving_with_no_remittance_ticked_asks_for_one()
        Dim c As String = NewCode("C")
        Db.Customer(c)
        Remittance(c, c & "-1", "IPC", 300, At(10))
        Dim page As PageClient = Opened(c, 500)
        ' With no box ticked, nothing is allocated and the balance stays 500.
        page.Click("btnSave")
        Assert.Equal({"Warning: Please select atleast one reference #"}, page.Messages())
        Assert.Equal(500D, Balance(c))
    End Sub

    <Fact>
    Public Sub Close_returns_to_the_receipts_with_the_new_balance()
        Dim c As String = NewCode("C")
        Db.Customer(c)
        Dim page As PageClient = Opened(c, 800)
        ' Changing rcn_allocated directly lets the test check that closing re-reads the receipts.
        Execute("UPDATE recpcollectionmast SET rcn_allocated = 300 WHERE cu_code = @p0", c)
        page.Click("btnclose")
        Assert.Contains(c & "-RC", page.Html)
        Assert.Matches("<td[^>]*>500.00</td>", page.Html)
        ' The receipt list shows 800 - 300 = 500.00, and the batch table is hidden again.
        Assert.Matches("id=""tblbatchno""[^>]*display: ?none", page.Html)
    End Sub

    <Fact>
    Public Sub Claims_and_bill_details_of_a_remittance()
        Dim c As String = NewCode("C")
        Db.Customer(c)
        Remittance(c, c & "-1", "IPC", 300, At(10))
        ' Values are given in the tables' column order; the second name holds markup so that its
        ' HTML encoding can be checked.
        Execute("INSERT INTO remittance_claim VALUES (@p0, 71, @p1, now(), 'P1', 'Mr.', 'John Doe', 200), (@p0, 72, @p2, now(), 'P2', 'Ms.', 'Jane <i>Roe</i>', 100)", c & "-1", c & "-B1", c & "-B2")
        Execute("INSERT INTO remittance_activity VALUES (@p0, @p1, 'A1', '99213', NULL, 200, 150, 50)", c & "-1", c & "-B1")
        ' bill_slno 71 matches the sSlno sent below. ON CONFLICT lets the shared row survive
        ' repeated runs.
        Execute("INSERT INTO invoice_activity VALUES ('IP', 71, 'A1', 'Consultation') ON CONFLICT DO NOTHING")
        Dim page As PageClient = PageClient.SignedIn("ACCOUNTS")
        ' The pay date sent must match the seeded 10:00 pay date to the second, because Schkval
        ' false makes LoadClaims compare it exactly.
        Dim claims As String = page.PageMethod("LoadClaims",
            $"{{""sRefNo"":""REF{c}-1"",""spayDate"":""{Day(0)} 10:00:00 AM"",""scusCode"":""{c}"",""sModule"":""IPC"",""rremno"":""{c}-1"",""Schkval"":false,""smhcode"":""H01""}}")
        Assert.Contains(c & "-B1", claims)
        Assert.Contains(c & "-B2", claims)
        Assert.Contains("Mr. John Doe", claims)
        Assert.Contains("Ms. Jane &lt;i&gt;Roe&lt;/i&gt;", claims)
        ' 300.00 is the remittance's amount, shown with two decimals.
        Assert.Contains("300.00", claims)

        Dim details As String = page.PageMethod("LoadDetails",
            $"{{""sRefNo"":""REF{c}-1"",""sRemNo"":""{c}-1"",""sBillNo"":""{c}-B1"",""sModule"":""IPC"",""sSlno"":""71"",""SchkRejval"":false,""smhcode"":""H01""}}")
        Assert.Contains("99213", details)
        ' The description comes from invoice_activity, and 150.00 is the paid amount of activity
        ' A1.
        Assert.Contains("Consultation", details)
        Assert.Contains("150.00", details)
        Assert.DoesNotContain(c & "-B2", details)
    End Sub

End Class
