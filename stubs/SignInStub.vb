' STAND-IN for the larger program's sign-in, which is not part of this page. It asks for a user code only
' (no password), looks the user up in the users table, sets the session keys that the lab pages read
' (UserCode, UserName, HoCode, LbCode) and returns to the page that sent the user here.
Imports System.Web
Imports System.Web.SessionState
Imports Cylaza.Mediware.CAS.Core

Public Class SignInStub
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim returnUrl As String = If(context.Request("ReturnUrl"), "")
        Dim message As String = ""
        If context.Request.HttpMethod = "POST" Then
            Dim user As DataTable = Database.GetTable("SELECT user_code AS UserCode, user_name AS UserName, ho_code AS HoCode, " &
                                                      "lb_code AS LbCode FROM users WHERE user_code = @p0",
                                                      context.Request.Form("UserCode"))
            If user.Rows.Count > 0 Then
                For Each key As String In {"UserCode", "UserName", "HoCode", "LbCode"}
                    context.Session(key) = user.Rows(0)(key)
                Next
                If returnUrl.StartsWith("/") Then
                    context.Response.Redirect(returnUrl, False)
                    Return
                End If
                message = "<p>Signed in as " & HttpUtility.HtmlEncode(context.Session("UserName")) & ".</p>"
            Else
                message = "<p class=""error"">Unknown user code.</p>"
            End If
        End If
        context.Response.ContentType = "text/html"
        context.Response.Write("<!DOCTYPE html><html><head><title>Sign in</title></head><body><h1>Sign in</h1>" & message &
                               "<form method=""post""><input type=""hidden"" name=""ReturnUrl"" value=""" & HttpUtility.HtmlAttributeEncode(returnUrl) & """ />" &
                               "<label>User code <input name=""UserCode"" /></label> <input type=""submit"" value=""Sign in"" /></form></body></html>")
    End Sub

End Class
