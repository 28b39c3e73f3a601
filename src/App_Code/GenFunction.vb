''' <summary>Helpers the pages share: the signed-in check, the error log and date text.</summary>
Public Class GenFunction

    ''' <summary>
    ''' Sends a request with no signed-in user to the sign-in page (web.config setting "SignInUrl"),
    ''' which returns to this page afterwards.
    ''' </summary>
    Public Sub CheckSession()
        Dim context As HttpContext = HttpContext.Current
        If String.IsNullOrEmpty(CStr(context.Session("UserName"))) Then
            Dim signIn As String = VirtualPathUtility.ToAbsolute(Configuration.ConfigurationManager.AppSettings("SignInUrl"))
            context.Response.Redirect(signIn & "?ReturnUrl=" & HttpUtility.UrlEncode(context.Request.RawUrl), True)
        End If
    End Sub

    ''' <summary>Appends a line to ReportFolder\Logfile.txt under the site.</summary>
    Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal userName As String, ByVal location As String)
        Dim path As String = IO.Path.Combine(HttpRuntime.AppDomainAppPath, "ReportFolder", "Logfile.txt")
        IO.File.AppendAllText(path, Date.Now.ToString("dd/MM/yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & " " & message & " " & userName & location & Environment.NewLine)
    End Sub

    Public Function GetDateString(ByVal value As Date, ByVal format As String) As String
        Return value.ToString(format, Globalization.CultureInfo.InvariantCulture)
    End Function

End Class
