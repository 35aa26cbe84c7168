Imports System.Text.RegularExpressions

''' <summary>Print (btnPrint_ServerClick) and View Previous (btnViewpreResult_ServerClick), read back from the preview stand-in.</summary>
Public Class PrintTests

    ''' <summary>A bill whose line 1 (CSU) is saved through the page, line 2 (CSB) entered and hidden, line 3 (CBC) entered and blocked.</summary>
    Private Shared Function EnteredBill(page As Browser) As String
        Dim bill As String = NewBill()
        AddTest(bill, "2", "CSB")
        AddTest(bill, "3", "CBC")
        Scalar("UPDATE test_result SET tsc_entered = 'Y', tsc_resulthide = CASE bmc_cnt WHEN '2' THEN 'Y' ELSE 'N' END, " &
               "tsc_printed = CASE bmc_cnt WHEN '3' THEN 'B' ELSE 'N' END WHERE bmc_slno = @p0 AND bmc_cnt <> '1'", bill)
        page.Open(bill)
        page.Save(ValidEntry())
        Return bill
    End Function

    ''' <summary>Follows the preview that the page opened; returns the sub-tests it lists.</summary>
    Private Shared Function Preview(page As Browser, url As String) As String()
        ' The page writes a PrintPreview script call rather than the preview itself. Send resolves
        ' the relative address against the current Url.
        Assert.Contains("PrintPreview('" & url & "')", page.Html)
        page.Send(url)
        ' Each table row's third cell is taken as the sub-test code. The [^<]* pattern skips cells
        ' that hold further markup.
        Return Regex.Matches(page.Html, "<tr><td>[^<]*</td><td>[^<]*</td><td>([^<]*)</td>").Cast(Of Match).Select(Function(m) m.Groups(1).Value).ToArray()
    End Function

    <Fact>
    Public Sub PrintPreviewsThisTestsResult()
        Dim page As New Browser()
        Dim bill As String = EnteredBill(page)
        page.PostBack("btnPrint")

        Assert.Equal({"CSU"}, Preview(page, "ResultPrintPreview.aspx?Page=ResultPrint"))
        ' The bill number appears in the preview with the B- prefix that NewBill gives it.
        Assert.Contains("<td>B-" & bill & "</td>", page.Html)
    End Sub

    <Fact>
    Public Sub ViewPreviousPreviewsTheBillsResultsThatTheUserMaySee()
        Dim withRight As New Browser("U1")
        Dim bill As String = EnteredBill(withRight)
        withRight.PostBack("btnViewpreResult")
        ' With the right, U1 sees the hidden CSB too, but not the CBC line marked B.
        Assert.Equal({"CSU", "CSB"}, Preview(withRight, "ResultPrintPreview.aspx?Page=ResultPreview&PrintStat=N&Mode=P"))
        Assert.Contains("Page: ResultPreview, Mode: P", withRight.Html)

        Dim without As New Browser("U2")
        without.Open(bill)
        without.PostBack("btnViewpreResult")
        ' U2 opens the same bill, and View Previous leaves out the hidden CSB.
        Assert.Equal({"CSU"}, Preview(without, "ResultPrintPreview.aspx?Page=ResultPreview&PrintStat=N&Mode=P"))
    End Sub

    <Fact>
    Public Sub AHiddenResultIsPrintedOnlyWithTheRight()
        Dim bill As String = NewBill()
        ' Here the only line is marked entered and hidden directly, with no page save.
        Scalar("UPDATE test_result SET tsc_entered = 'Y', tsc_resulthide = 'Y' WHERE bmc_slno = @p0", bill)
        Dim without As New Browser("U2")
        without.Open(bill)
        without.PostBack("btnPrint")
        ' The message is matched in full, including its trailing space.
        Assert.Contains("ShowError('Warning','Sorry you have no permission to view hidden or blocked results ')", without.Html)

        Dim withRight As New Browser("U1")
        withRight.Open(bill)
        withRight.PostBack("btnPrint")
        ' With the right, U1 gets the preview of the hidden line.
        Assert.Equal({"CSU"}, Preview(withRight, "ResultPrintPreview.aspx?Page=ResultPrint"))
    End Sub

    <Fact>
    Public Sub WithoutEnteredResultsThereIsNothingToPreview()
        Dim page As New Browser()
        page.Open(NewBill())
        page.PostBack("btnPrint")
        ' With nothing entered, Print gives a warning while View Previous gives an error.
        Assert.Contains("ShowError('Warning','Entry completed results not found ')", page.Html)
        page.PostBack("btnViewpreResult")
        Assert.Contains("ShowError('Error','No result found ')", page.Html)
    End Sub
End Class
