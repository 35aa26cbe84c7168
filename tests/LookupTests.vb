''' <summary>The lookup handler behind the name fields' autocomplete.</summary>
Public Class LookupTests

    <Fact>
    Public Sub AListAndATermGiveTheMatchingCodesAndNames()
        ' A browser built with Nothing never signs in. The handler still answers, and the term
        ' COCC matches inside "Staphylococcus", giving one JSON row.
        Dim page As New Browser(Nothing)
        page.Send(Browser.Site & "/LabResult/Lookup.ashx?list=organism&term=COCC")
        Assert.Equal("[{""code"":""OR3"",""name"":""Staphylococcus aureus""}]", page.Html)
    End Sub

    <Fact>
    Public Sub AnUnknownListIsRefused()
        Dim page As New Browser(Nothing)
        ' HttpWebRequest throws WebException on a 400 reply, so the status is read from the
        ' exception's response.
        Dim refused = Assert.Throws(Of System.Net.WebException)(Sub() page.Send(Browser.Site & "/LabResult/Lookup.ashx?list=users&term=a"))
        Assert.Equal(400, CInt(CType(refused.Response, System.Net.HttpWebResponse).StatusCode))
    End Sub
End Class
