''' <summary>Saving a result through the page: btnTempSave_Click.</summary>
Public Class SaveTests

    <Fact>
    Public Sub ANewResultIsSavedAndShownAgain()
        Dim bill As String = NewBill()
        Dim page As New Browser()
        ' The page is opened first, because Save posts back the last page's form with its hidden
        ' fields.
        page.Open(bill)
        ' what the user typed and the lookups filled; the grid's inputs of organisms 1 and 2 are open (EnableAll)
        page.Save(Merge(ValidEntry(), Fields("txtLabNo", "M-17", "txtSite", "Catheter", "txtOrgan2", "Klebsiella pneumoniae", "hidOrgan2", "OR2",
                                             "chkCentrlLine", "on", "ctl01$txtMIC1", "4", "ctl01$cmbSRMS1", "S", "ctl01$txtZonIn1", "19",
                                             "ctl02$txtMIC2", "16", "ctl02$cmbSRMS2", "R", "ctl02$txtZonIn2", "9")))
        ' The success message comes from the postback page itself.
        Assert.Contains("ShowError('Info','Data saved successfully ')", page.Html)

        ' Opening again with a GET reloads from the database, so the checks read stored values,
        ' not the posted form.
        page.Open(bill)
        Assert.Equal({"M-17", "Catheter", "Klebsiella pneumoniae", "OR2", "on"},
                     {"txtLabNo", "txtSite", "txtOrgan2", "hidOrgan2", "chkCentrlLine"}.Select(AddressOf page.Value))
        ' Rows ctl01 and ctl02 hold the MIC, S/R and zone values for organisms 1 and 2.
        ' ctl03$txtMIC1 stays empty, so only the filled rows were stored.
        Assert.Equal({"4", "S", "19", "16", "R", "9", ""},
                     {"ctl01$txtMIC1", "ctl01$cmbSRMS1", "ctl01$txtZonIn1", "ctl02$txtMIC2", "ctl02$cmbSRMS2", "ctl02$txtZonIn2", "ctl03$txtMIC1"}.Select(AddressOf page.Value))
        ' After the save the Print button is no longer disabled.
        Assert.DoesNotContain("disabled", page.Tag("btnPrint"))
    End Sub

    ''' <summary>
    ''' The rows cover a missing code, an organism or growth given without the one before it, and an
    ''' impossible date, 31/02.
    ''' </summary>
    <Theory>
    <InlineData("hidSpecimen", "", "", "", "Please enter specimen")>
    <InlineData("hidInvestigation", "", "", "", "Please enter investigation")>
    <InlineData("txtOrgan1", "", "", "", "Please enter 1 st organism")>
    <InlineData("txtDateCol", "", "", "", "Please enter collected date")>
    <InlineData("txtOrgan3", "Staphylococcus aureus", "hidOrgan3", "OR3", "Cannot save organism 3 with out organism 2")>
    <InlineData("hidGroth1", "", "hidGroth2", "GR1", "Cannot save growth 2 with out growth 1")>
    <InlineData("txtRecptDate", "31/02/2026", "", "", "Error  Invalid reciept date")>
    Public Sub EachCheckStopsTheSaveWithItsMessage(field As String, value As String, otherField As String, otherValue As String, message As String)
        Dim bill As String = NewBill()
        Dim page As New Browser()
        page.Open(bill)
        ' With no second field given, txtSite is sent empty so that Fields still gets pairs.
        page.Save(Merge(ValidEntry(), Fields(field, value, If(otherField = "", "txtSite", otherField), otherValue)))

        Assert.Contains(message, page.Html)
        ' tsc_entered stays N, so the failed check stopped the save before the line was marked
        ' entered.
        Assert.Equal("N", Scalar("SELECT tsc_entered FROM test_result WHERE bmc_slno = @p0", bill))
    End Sub

    <Fact>
    Public Sub ProvisionalAndHideAreStored()
        Dim bill As String = NewBill()
        Dim page As New Browser()
        page.Open(bill)
        page.Save(Merge(ValidEntry(), Fields("chkProvisionalResult", "on", "chkHideResult", "on")))

        ' || joins the two flags, so provisional (tsc_checked P) with hide (tsc_resulthide Y)
        ' reads PY.
        Assert.Equal("PY", Scalar("SELECT tsc_checked || tsc_resulthide FROM test_result WHERE bmc_slno = @p0", bill))
        ' The page returned by the save still shows both boxes ticked.
        Assert.Equal({"on", "on"}, {page.Value("chkProvisionalResult"), page.Value("chkHideResult")})
    End Sub

    <Fact>
    Public Sub AnApprovedResultCannotBeSavedAgain()
        Dim bill As String = NewBill()
        Dim page As New Browser()
        page.Open(bill)
        ' Approving stores tsc_checked Y, and hide stays N.
        page.Save(Merge(ValidEntry(), Fields("chkApproveResult", "on", "txtLabNo", "L1")))
        Assert.Equal("YN", Scalar("SELECT tsc_checked || tsc_resulthide FROM test_result WHERE bmc_slno = @p0", bill))

        ' PostBack still sends every enabled field of the current page, with only txtLabNo
        ' changed. The save is refused because the line is verified.
        page.Save(Fields("txtLabNo", "changed"))
        Assert.Contains("ShowError('Warning','Cannot save the result, Culture & Sensitivity - Urine is already verified ')", page.Html)
        ' The stored lab number is still L1, so nothing was written.
        Assert.Equal("L1", Scalar("SELECT mrc_labno FROM culture_result WHERE bmc_slno = @p0", bill))
    End Sub
End Class
