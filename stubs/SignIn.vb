Imports Npgsql

''' <summary>
''' Stand-in for the larger program's sign-in, which is not part of this project. ~/SignIn.ashx?user=NAME
''' signs in a user found in the users table: it sets Session("UserName"), Session("grpID") and
''' Session("HoCode") as the real sign-in does, then returns to ReturnUrl. Without a known user it
''' shows a form that asks for one. It checks no password.
''' </summary>
Public Class SignIn
    Implements IHttpHandler, SessionState.IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim userName As String = If(context.Request("user"), "").Trim().ToUpperInvariant()
        Dim returnUrl As String = If(context.Request("ReturnUrl"), "")
        Dim message As String = ""
        If userName <> "" Then
            Using con As New NpgsqlConnection(Configuration.ConfigurationManager.ConnectionStrings("CAS").ConnectionString),
                  cmd As New NpgsqlCommand("SELECT grp_id, ho_code FROM users WHERE username = @p0", con)
                cmd.Parameters.AddWithValue("p0", userName)
                con.Open()
                Using reader As NpgsqlDataReader = cmd.ExecuteReader()
                    If reader.Read() Then
                        context.Session("UserName") = userName
                        context.Session("grpID") = reader.GetString(0)
                        context.Session("HoCode") = reader.GetString(1)
                        ' Only a path on this site is followed.
                        context.Response.Redirect(If(returnUrl.StartsWith("/") AndAlso Not returnUrl.StartsWith("//"), returnUrl, "~/"), False)
                        Return
                    End If
                End Using
            End Using
            message = "<p style='color:#b00'>No such user: " & HttpUtility.HtmlEncode(userName) & "</p>"
        End If
        context.Response.ContentType = "text/html"
        context.Response.Write("<!DOCTYPE html><html><head><title>Sign in</title></head><body><h3>Sign in</h3>" & message &
                               "<form method='get'><input type='hidden' name='ReturnUrl' value='" & HttpUtility.HtmlAttributeEncode(returnUrl) & "'/>" &
                               "User <input name='user' autofocus/> <input type='submit' value='Sign in'/></form></body></html>")
    End Sub

End Class
