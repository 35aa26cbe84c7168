Imports System.IO
Imports System.Net
Imports System.Text.RegularExpressions

''' <summary>Uses the site behind nginx as a browser does: keeps the session cookie, follows redirects and posts
''' the page's form back with its hidden fields and every enabled field, as it stands in the last page.</summary>
Public Class Browser
    Public Const Site As String = "http://127.0.0.1:8080"
    Private ReadOnly cookies As New CookieContainer
    Public Property Html As String
    Public Property Url As String

    ''' <summary>Signed in through the sign-in stand-in as the user, or not signed in with Nothing.</summary>
    Public Sub New(Optional userCode As String = "U1")
        If userCode IsNot Nothing Then Send(Site & "/SignIn.aspx", New Dictionary(Of String, String) From {{"UserCode", userCode}})
    End Sub

    Public Function Open(bmcSlno As String, Optional bmcCnt As String = "1", Optional pdCode As String = "CSU") As String
        Return Send(String.Format("{0}/LabResult/CultureAndSensitivityResultEntry.aspx?BmcSlno={1}&bmcCnt={2}&PdCode={3}", Site, bmcSlno, bmcCnt, pdCode))
    End Function

    Public Function Send(address As String, Optional form As Dictionary(Of String, String) = Nothing) As String
        Dim request As HttpWebRequest = WebRequest.Create(New Uri(New Uri(If(Url, Site)), address))
        request.CookieContainer = cookies
        If form IsNot Nothing Then
            request.Method = "POST"
            request.ContentType = "application/x-www-form-urlencoded"
            Using writer As New StreamWriter(request.GetRequestStream())
                writer.Write(String.Join("&", form.Select(Function(f) Uri.EscapeDataString(f.Key) & "=" & Uri.EscapeDataString(If(f.Value, "")))))
            End Using
        End If
        Using response As HttpWebResponse = request.GetResponse(), reader As New StreamReader(response.GetResponseStream())
            Url = response.ResponseUri.ToString()
            Html = reader.ReadToEnd()
        End Using
        Return Html
    End Function

    ''' <summary>Posts the form back with __EVENTTARGET set; the given fields are added to or replace the form's.</summary>
    Public Function PostBack(eventTarget As String, Optional fields As Dictionary(Of String, String) = Nothing) As String
        Dim form As Dictionary(Of String, String) = FormFields(False)
        form("__EVENTTARGET") = eventTarget
        For Each field In If(fields, New Dictionary(Of String, String))
            form(FieldName(field.Key)) = field.Value
        Next
        Return Send(Url, form)
    End Function

    ''' <summary>Clicks an image button of the antibiotics-given grid (imgAdd, imgEdit, imgDelete, imgclear; the n-th of its kind).</summary>
    Public Function ClickImage(id As String, Optional fields As Dictionary(Of String, String) = Nothing, Optional n As Integer = 0) As String
        Dim name As String = Regex.Matches(Html, "name=""([^""]*\$" & id & ")""").Cast(Of Match)().ElementAt(n).Groups(1).Value
        Dim all As New Dictionary(Of String, String)(If(fields, New Dictionary(Of String, String))) From {{name & ".x", "5"}, {name & ".y", "5"}}
        Return PostBack("", all)
    End Function

    ''' <summary>Save: the Save button submits through the hidden btnTempSave.</summary>
    Public Function Save(fields As Dictionary(Of String, String)) As String
        Return PostBack("", New Dictionary(Of String, String)(fields) From {{"btnTempSave", "Submit"}})
    End Function

    ''' <summary>The full name of the field whose name is or ends with $ + the given one (the first such).</summary>
    Public Function FieldName(name As String) As String
        Dim found As Match = Regex.Match(Html, "name=""((?:[^""]*\$)?" & Regex.Escape(name) & ")""")
        Return If(found.Success, found.Groups(1).Value, name)
    End Function

    ''' <summary>A field's value as the page shows it, disabled or not.</summary>
    Public Function Value(name As String) As String
        Dim fields As Dictionary(Of String, String) = FormFields(True)
        Return If(fields.ContainsKey(FieldName(name)), fields(FieldName(name)), Nothing)
    End Function

    ''' <summary>The values of the fields of a grid's rows whose names end with $ + the given one.</summary>
    Public Function Values(name As String) As String()
        Return FormFields(True).Where(Function(f) f.Key.EndsWith("$" & name)).Select(Function(f) f.Value).ToArray()
    End Function

    ''' <summary>The text of the element with the id, trimmed.</summary>
    Public Function Text(id As String) As String
        Return WebUtility.HtmlDecode(Regex.Match(Html, "id=""" & id & """[^>]*>([^<]*)<").Groups(1).Value).Trim()
    End Function

    ''' <summary>The attributes of the tag of the element with the id.</summary>
    Public Function Tag(id As String) As String
        Return Regex.Match(Html, "<[^>]*\bid=""" & id & """[^>]*>").Value
    End Function

    Private Function FormFields(withDisabled As Boolean) As Dictionary(Of String, String)
        Dim fields As New Dictionary(Of String, String)
        For Each element As Match In Regex.Matches(Html, "<(input)\b([^>]*)>|<(textarea)\b([^>]*)>(.*?)</textarea>|<(select)\b([^>]*)>(.*?)</select>",
                                                   RegexOptions.Singleline)
            Dim kind As String = element.Groups(1).Value & element.Groups(3).Value & element.Groups(6).Value
            Dim attributes As Dictionary(Of String, String) = Regex.Matches(element.Groups(2).Value & element.Groups(4).Value & element.Groups(7).Value,
                                                                            "([\w-]+)=""([^""]*)""").Cast(Of Match)().
                GroupBy(Function(a) a.Groups(1).Value.ToLowerInvariant()).ToDictionary(Function(a) a.Key, Function(a) WebUtility.HtmlDecode(a.First().Groups(2).Value))
            If Not attributes.ContainsKey("name") OrElse (attributes.ContainsKey("disabled") AndAlso Not withDisabled) Then Continue For
            Dim type As String = If(attributes.ContainsKey("type"), attributes("type"), "")
            Select Case kind
                Case "textarea"
                    fields(attributes("name")) = WebUtility.HtmlDecode(Regex.Replace(element.Groups(5).Value, "^\r?\n", ""))
                Case "select"
                    Dim options As Match() = Regex.Matches(element.Groups(8).Value, "<option( selected=""selected"")? value=""([^""]*)""").Cast(Of Match)().ToArray()
                    Dim chosen As Match = If(options.FirstOrDefault(Function(o) o.Groups(1).Success), options.FirstOrDefault())
                    fields(attributes("name")) = chosen?.Groups(2).Value
                Case Else
                    If type = "submit" OrElse type = "button" OrElse type = "image" Then Continue For
                    If type = "checkbox" AndAlso Not attributes.ContainsKey("checked") Then Continue For
                    fields(attributes("name")) = If(attributes.ContainsKey("value"), attributes("value"), If(type = "checkbox", "on", ""))
            End Select
        Next
        Return fields
    End Function
End Class
