Imports System.Web.SessionState
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

' What the page needs of the host it runs on (Mono's System.Web).
Partial Class LabResult_CultureAndSensitivityResultEntry
    ' The page reads the signed-in user from the session; the host gives a handler a session only when it asks for one.
    Implements IRequiresSessionState

    ' Mono's HtmlSelect empties its options whenever it is data-bound, even with no data source, so the S/R/MS
    ' selects of the sensitivity grid would lose the options of the markup; bound to a copy of them, they keep them.
    Private Sub ReptAntiBioticsEntry_ItemCreated(sender As Object, e As RepeaterItemEventArgs) Handles ReptAntiBioticsEntry.ItemCreated
        For Each control As System.Web.UI.Control In e.Item.Controls
            Dim list As HtmlSelect = TryCast(control, HtmlSelect)
            If list IsNot Nothing Then
                list.DataSource = list.Items.Cast(Of ListItem).ToList()
                list.DataTextField = "Text"
                list.DataValueField = "Value"
            End If
        Next
    End Sub
End Class
