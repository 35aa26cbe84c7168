' STAND-IN for the larger program's report screen (ResultPrintPreview.aspx), which renders the chosen results.
' It lists the rows that the entry page put into Session("PrintData") and the Page and Mode it was opened with.
Imports System.Web
Imports System.Web.SessionState

Public Class ResultPrintPreviewStub
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim html As New System.Text.StringBuilder("<!DOCTYPE html><html><head><title>Result preview</title></head><body><h1>Result preview</h1>")
        html.AppendFormat("<p>Page: {0}, Mode: {1}</p>", HttpUtility.HtmlEncode(context.Request("Page")), HttpUtility.HtmlEncode(context.Request("Mode")))
        Dim rows As DataTable = TryCast(context.Session("PrintData"), DataTable)
        If rows Is Nothing OrElse rows.Rows.Count = 0 Then
            html.Append("<p>Nothing to print.</p>")
        Else
            html.Append("<table><tr><th>Bill no</th><th>Test</th><th>Sub-test</th><th>Report type</th><th>Sample no</th></tr>")
            For Each row As DataRow In rows.Rows
                html.Append("<tr>")
                For Each column As String In {"BmNo", "PdCode", "PdSubCode", "REPTYPE", "SMC_SLNO"}
                    html.Append("<td>").Append(HttpUtility.HtmlEncode(row(column).ToString())).Append("</td>")
                Next
                html.Append("</tr>")
            Next
            html.Append("</table>")
        End If
        context.Response.ContentType = "text/html"
        context.Response.Write(html.Append("</body></html>").ToString())
    End Sub

End Class
