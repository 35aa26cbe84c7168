Imports System.Web
Imports System.Web.Script.Serialization
Imports Cylaza.Mediware.CAS.Core

''' <summary>Answers ?list=..&amp;term=.. with the matching code/name pairs as JSON, for the page's autocomplete fields.</summary>
Public Class LookupHandler
    Implements IHttpHandler

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            ' The handler keeps no fields, so one instance can serve many requests.
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim table As DataTable
        Try
            ' A missing term becomes "", which matches every name and returns the first 20; a
            ' missing or unknown list raises ArgumentException.
            table = New LabResultBLL().GetLookup(context.Request("list"), If(context.Request("term"), ""))
        Catch ex As ArgumentException
            ' Only ArgumentException becomes a 400 with its message; any other error, such as a
            ' database failure, propagates.
            context.Response.StatusCode = 400
            context.Response.Write(ex.Message)
            Return
        End Try
        context.Response.ContentType = "application/json"
        ' Writes a JSON array of objects with code and name members, in the order of the lookup
        ' query.
        context.Response.Write(New JavaScriptSerializer().Serialize(
            table.Rows.Cast(Of DataRow).Select(Function(row) New With {.code = row("code"), .name = row("name")})))
    End Sub

End Class
