Imports System.Configuration
Imports System.Globalization
Imports System.IO
Imports System.Web
Imports System.Web.Hosting
Imports System.Web.UI

Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>Helpers shared by the lab pages: session check, client scripts, error log, dates.</summary>
    Public Class GenFunction

        ''' <summary>Sends a request that has no signed-in user to the sign-in page and ends it.</summary>
        Public Sub CheckSession()
            Dim context As HttpContext = HttpContext.Current
            If context.Session("UserCode") Is Nothing Then
                Dim signIn As String = VirtualPathUtility.ToAbsolute(ConfigurationManager.AppSettings("SignInUrl"))
                context.Response.Redirect(signIn & "?ReturnUrl=" & HttpUtility.UrlEncode(context.Request.RawUrl), True)
            End If
        End Sub

        ''' <summary>Runs the script once the page or its UpdatePanel is loaded. The ScriptManager serves full and
        ''' partial postbacks alike, so the flag needs no branch; each call gets its own key and none is dropped.</summary>
        Public Sub RunScript(ByVal page As Page, ByVal script As String, ByVal partialPostBack As Boolean)
            ScriptManager.RegisterStartupScript(page, page.GetType(), Guid.NewGuid().ToString("N"), script, True)
        End Sub

        ''' <summary>Appends the message and the exception to error.log in the folder set by LogFolder.</summary>
        Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal ParamArray unused() As String)
            Dim folder As String = ConfigurationManager.AppSettings("LogFolder")
            If folder.StartsWith("~") Then folder = HostingEnvironment.MapPath(folder)
            Directory.CreateDirectory(folder)
            File.AppendAllText(Path.Combine(folder, "error.log"),
                               Date.Now.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & " " & message & Environment.NewLine &
                               If(ex Is Nothing, "", ex.ToString() & Environment.NewLine))
        End Sub

        ''' <summary>Parses the text with the given format and the invariant culture; says whether it could.</summary>
        Public Function ConvertToDate(ByVal text As String, ByRef value As Date, ByVal format As String) As Boolean
            Return Date.TryParseExact(text, format, CultureInfo.InvariantCulture, DateTimeStyles.None, value)
        End Function

    End Class

End Namespace
