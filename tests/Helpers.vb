Imports System.Globalization
Imports System.Net
Imports Npgsql

''' <summary>
''' A browser of the page: keeps the cookies and the last page, posts the form back as a browser
''' does (named inputs that are not disabled; check boxes and radio buttons only when checked).
''' </summary>
Public Class PageClient
    ''' <summary>
    ''' The SITE_URL environment variable overrides the local address.
    ''' </summary>
    Public Shared ReadOnly BaseUrl As String = If(Environment.GetEnvironmentVariable("SITE_URL"), "http://127.0.0.1:8080")
    ''' <summary>
    ''' Every page request goes to this path with the same query string.
    ''' </summary>
    Public Const PagePath As String = "/Insurance/AutoAllocation.aspx?Module=INS&Nsubmenuid=1201"

    ''' <summary>
    ''' Each PageClient has its own client and cookie container, so the session cookie set at
    ''' sign-in is carried on every later request.
    ''' </summary>
    Private ReadOnly _http As HttpClient
    Public Property Html As String = ""

    Public Sub New(Optional followRedirects As Boolean = True)
        ' followRedirects False lets a test read the redirect answer itself.
        _http = New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer, .AllowAutoRedirect = followRedirects}) With {.BaseAddress = New Uri(BaseUrl)}
    End Sub

    Public Shared Function SignedIn(user As String) As PageClient
        Dim client As New PageClient
        ' The sign-in handler signs the user in and redirects to PagePath; that redirect is
        ' followed, so Html holds the page as first opened. The user name goes into the URL
        ' unescaped.
        client.Html = client.Send(New HttpRequestMessage(HttpMethod.Get, "/SignIn.ashx?user=" & user & "&ReturnUrl=" & Uri.EscapeDataString(PagePath))).Content.ReadAsStringAsync().Result
        Return client
    End Function

    Public Function Send(request As HttpRequestMessage) As HttpResponseMessage
        ' Blocks on .Result, so each test runs as a plain synchronous method.
        Return _http.SendAsync(request).Result
    End Function

    Public Shared Function Attr(tag As String, name As String) As String
        ' The attribute must be double-quoted and preceded by whitespace, and the name is used
        ' inside the pattern as given.
        Dim m As Match = Regex.Match(tag, "\s" & name & "=""([^""]*)""", RegexOptions.IgnoreCase)
        ' The value is HTML-decoded, so value="a&amp;b" gives "a&b"; a missing attribute gives
        ' Nothing.
        Return If(m.Success, WebUtility.HtmlDecode(m.Groups(1).Value), Nothing)
    End Function

    ''' <summary>The input tags whose name contains part.</summary>
    Public Function Inputs(part As String) As List(Of String)
        ' The name is matched by substring, so "" returns every input and "$chkaccept" returns
        ' each grid row's box.
        Return Regex.Matches(Html, "<input\b[^>]*>").Cast(Of Match)().Select(Function(m) m.Value).
            Where(Function(tag) If(Attr(tag, "name"), "").Contains(part)).ToList()
    End Function

    Public Function Value(name As String) As String
        ' Needs an exact name match; First throws when no input has that name.
        Return Attr(Inputs(name).First(Function(tag) Attr(tag, "name") = name), "value")
    End Function

    Public Function Fields() As Dictionary(Of String, String)
        Dim result As New Dictionary(Of String, String)
        For Each tag As String In Inputs("")
            ' An input with no type is treated as a text box.
            Dim type As String = If(Attr(tag, "type"), "text").ToLowerInvariant()
            ' A disabled input is recognised only by the exact text disabled="disabled".
            If Attr(tag, "name") Is Nothing OrElse tag.Contains("disabled=""disabled""") OrElse type = "button" OrElse type = "submit" Then Continue For
            If (type = "checkbox" OrElse type = "radio") AndAlso Not tag.Contains("checked=""checked""") Then Continue For
            ' A checked box with no value attribute posts "on". Among inputs with the same name,
            ' the last one kept wins.
            result(Attr(tag, "name")) = If(Attr(tag, "value"), If(type = "checkbox" OrElse type = "radio", "on", ""))
        Next
        Return result
    End Function

    ''' <summary>Posts the form back; a change with the value Nothing leaves that field out (an unticked box).</summary>
    Public Function Post(extra As IEnumerable(Of (String, String)), ParamArray changes() As (Name As String, Value As String)) As String
        Dim form As Dictionary(Of String, String) = Fields()
        ' changes are applied before extra, so the event fields in extra override any change with
        ' the same name.
        For Each change In changes.Concat(extra)
            If change.Item2 Is Nothing Then form.Remove(change.Item1) Else form(change.Item1) = change.Item2
        Next
        Dim request As New HttpRequestMessage(HttpMethod.Post, PagePath) With {.Content = New FormUrlEncodedContent(form)}
        ' Html is replaced with the answer, so the next post starts from the new form and its
        ' hidden state.
        Html = Send(request).Content.ReadAsStringAsync().Result
        Return Html
    End Function

    ''' <summary>A server button of the page (an input type=button), as its onclick __doPostBack does.</summary>
    Public Function Click(target As String, ParamArray changes() As (Name As String, Value As String)) As String
        Return Post({("__EVENTTARGET", target), ("__EVENTARGUMENT", "")}, changes)
    End Function

    ''' <summary>A submit button in the page, such as a grid row's hidden lnkbatchno.</summary>
    Public Function Submit(name As String, ParamArray changes() As (Name As String, Value As String)) As String
        ' Posts the button's own name and value with an empty event target, as a browser does for
        ' a submit button.
        Return Post({("__EVENTTARGET", ""), ("__EVENTARGUMENT", ""), (name, Value(name))}, changes)
    End Function

    ''' <summary>The messages that the code-behind shows through ShowError, as "Kind: text".</summary>
    Public Function Messages() As List(Of String)
        ' A call whose text contains an apostrophe is not matched.
        Return Regex.Matches(Html, "ShowError\('(\w+)','([^']*)'\)").Cast(Of Match)().Select(Function(m) m.Groups(1).Value & ": " & m.Groups(2).Value).ToList()
    End Function

    Public Function PageMethod(name As String, json As String) As String
        Dim request As New HttpRequestMessage(HttpMethod.Post, "/Insurance/AutoAllocation.aspx/" & name) With {
            .Content = New StringContent(json, Text.Encoding.UTF8, "application/json")}
        Dim answer As String = Send(request).Content.ReadAsStringAsync().Result
        ' Page methods answer a JSON object whose "d" property holds the result string; the JSON
        ' sent must name the method's parameters.
        Return Text.Json.JsonDocument.Parse(answer).RootElement.GetProperty("d").GetString()
    End Function

    Public Shared ReadOnly Property Today As String
        Get
            ' Today's date in the dd/MM/yyyy form that the page's date boxes hold.
            Return Date.Today.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
        End Get
    End Property
End Class

''' <summary>The site's database: each test seeds rows under codes of its own.</summary>
Public Module Db
    ''' <summary>
    ''' The DB_CONNECTION environment variable overrides the local connection string.
    ''' </summary>
    Public ReadOnly ConnectionString As String = If(Environment.GetEnvironmentVariable("DB_CONNECTION"),
        "Host=127.0.0.1;Port=5432;Database=autoalloc;Username=autoalloc;Password=autoalloc")

    Public Function NewCode(prefix As String) As String
        ' The prefix is followed by 8 upper-case hex characters, so each test's codes differ from
        ' those of other runs and tests.
        Return prefix & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpperInvariant()
    End Function

    Public Function Scalar(sql As String, ParamArray values() As Object) As Object
        Using con As New NpgsqlConnection(ConnectionString), cmd As New NpgsqlCommand(sql, con)
            For i As Integer = 0 To values.Length - 1
                ' Values bind as p0, p1 and onwards in argument order, matching @p0, @p1 in the
                ' SQL.
                cmd.Parameters.AddWithValue("p" & i, values(i))
            Next
            ' Each call opens its own connection, so each statement stands alone and its change is
            ' visible to the site at once.
            con.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Public Sub Execute(sql As String, ParamArray values() As Object)
        Scalar(sql, values)
    End Sub

    Public Sub Customer(code As String)
        Execute("INSERT INTO customermast (cu_code, cu_name) VALUES (@p0, @p1)", code, "Insurer " & code)
    End Sub

    Public Sub Receipt(customer As String, rcNo As String, day As Date, cash As Decimal)
        ' Only the cash tender is set, always for hospital H01; the other columns take the table's
        ' defaults.
        Execute("INSERT INTO recpcollectionmast (rc_no, rcd_date, cu_code, mh_code, rcn_cash) VALUES (@p0, @p1, @p2, 'H01', @p3)", rcNo, day, customer, cash)
    End Sub

    Public Sub Remittance(customer As String, remNo As String, moduleCode As String, paid As Decimal, paid_at As Date)
        ' The reference number is always "REF" followed by the remittance number, and LoadClaims
        ' tests rely on that. The transaction date equals the pay date.
        Execute("INSERT INTO remittance (rem_no, referenceno, paydate, module, cu_code, mh_code, filename, transdate, actualamt) " &
                "VALUES (@p0, 'REF' || @p0, @p1, @p2, @p3, 'H01', @p0 || '.xml', @p1, @p4)", remNo, paid_at, moduleCode, customer, paid)
    End Sub

    Public Sub WriteOff(customer As String, moduleCode As String, paid_at As Date, billNo As String, amount As Decimal)
        ' The remittance, reference, patient number and patient name are all built from the bill
        ' number, and the bill date equals the pay date.
        Execute("INSERT INTO writeoff (cu_code, module, paydate, rem_no, referenceno, billno, pt_no, sac_alias, ptc_name, billdate, writeoffamt, mh_code) " &
                "VALUES (@p0, @p1, @p2, 'R' || @p3, 'REF' || @p3, @p3, 'P' || @p3, 'Mr.', 'Patient ' || @p3, @p2, @p4, 'H01')", customer, moduleCode, paid_at, billNo, amount)
    End Sub
End Module
