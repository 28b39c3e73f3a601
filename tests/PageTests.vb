Imports System.Net

''' <summary>Opening the page: the signed-in check, the rights and what Page_Load fills in.</summary>
Public Class PageTests

    <Fact>
    Public Sub Page_opens_for_a_user_whose_group_has_the_right()
        ' ACCOUNTS is a user whose group holds the page's right.
        Dim page As PageClient = PageClient.SignedIn("ACCOUNTS")
        For Each box As String In {"txtDateFrom", "txtDateTo", "txtFromDate", "txtToDate"}
            ' All four date boxes open on today.
            Assert.Equal(PageClient.Today, page.Value(box))
        Next
        ' hdndecimal holds the hospital's decimal count (2), and hdnmhcode holds the hospital code
        ' set at sign-in.
        Assert.Equal("2", page.Value("hdndecimal"))
        Assert.Equal("H01", page.Value("hdnmhcode"))
        Assert.Empty(page.Messages())
        For Each label As String In {"<label for=""rdoPayment"">Payment</label>", "<label for=""rdowriteoff"">Write off</label>",
                                     "<label for=""chkIp"">IP</label>", "<label for=""chkBilling"">Billing</label>", "Including Fully Allocated"}
            Assert.Contains(label, page.Html)
        Next
        Assert.Contains("btnSearch", page.Html)
    End Sub

    <Fact>
    Public Sub Rights_deny_a_group_without_the_right_and_let_the_super_user_pass()
        Dim user As String = NewCode("U")
        ' A fresh user in a group with no right to this page.
        Execute("INSERT INTO users (username, grp_id, ho_code) VALUES (@p0, 'NORIGHT', 'H01')", user)
        Dim denied As PageClient = PageClient.SignedIn(user)
        Assert.Equal({"Warning: Permission Denied"}, denied.Messages())
        ' The denied page shows exactly one warning and leaves the hospital code empty.
        Assert.True(String.IsNullOrEmpty(denied.Value("hdnmhcode")))

        ' SUPERUSER passes without a rights row.
        Dim superUser As PageClient = PageClient.SignedIn("SUPERUSER")
        Assert.Empty(superUser.Messages())
        Assert.Equal("H01", superUser.Value("hdnmhcode"))
    End Sub

    <Fact>
    Public Sub A_request_with_no_signed_in_user_goes_to_the_sign_in()
        ' Redirects are not followed, so the 302 itself and its Location can be checked.
        Dim client As New PageClient(followRedirects:=False)
        Dim answer = client.Send(New HttpRequestMessage(HttpMethod.Get, PageClient.PagePath))
        Assert.Equal(HttpStatusCode.Redirect, answer.StatusCode)
        ' The comparison ignores case because the hex escapes in the encoded path may be upper or
        ' lower case.
        Assert.Equal("/SignIn.ashx?ReturnUrl=" & WebUtility.UrlEncode(PageClient.PagePath), answer.Headers.Location.OriginalString, ignoreCase:=True)
    End Sub

End Class
