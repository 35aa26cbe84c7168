Imports Cylaza.Mediware.CAS.Core

''' <summary>Opening the page for a test of a bill: Page_Load, LoadRights, LoadRepeater, LoadLabResult.</summary>
Public Class OpenPageTests

    <Fact>
    Public Sub ShowsTheHeaderAndTheSavedResult()
        ' Each test makes its own bill, so rows saved by other tests never show on this page.
        Dim bill As String = NewBill()
        Dim result = NewResult(bill)
        result.Openion = "Repeat after therapy"
        result.AntibioticResultList.Add(Sensitivity("AB3", "2", "R", 14))
        result.AntibioticsList.Add(New Cylaza.Mediware.CAS.Domain.Antibiotics With {.AntibioticCode = "AB4", .Doze = "80 mg", .Duration = "5 days"})
        ' The result is saved through the business layer rather than the page, so opening the page
        ' afterwards tests only the loading path.
        Call New LabResultBLL().SaveCultruSesitvityResult(result)

        ' The default constructor signs in as U1 before the page is opened.
        Dim page As New Browser()
        page.Open(bill)

        ' Text reads an element's text up to the next tag. The P-, B- and S- prefixes come from
        ' NewBill and AddTest. The defaults of 34 years, 2 months and 0 days show as 34Y 2M, with
        ' the zero days left out.
        Assert.Equal({"P-" & bill, "Mr. Test Patient", "Male/34Y 2M", "B-" & bill, "S-" & bill, "Dr. Test", "OP", "01/12/2026",
                      "MES Medical College Hospital", "WL-1", "Culture & Sensitivity - Urine"},
                     {"DivPtId", "DivPtName", "DivPtAge", "DivBillNo", "DivSample", "DivDoctor", "DivpatType", "DivBillDate",
                      "DivHospitalClinic", "DivworkListNo", "lblProcedure"}.Select(AddressOf page.Text))
        ' Value reads FormFields(True), so disabled inputs count too. The hidden boxes hold the
        ' codes NewResult saved, such as SP1 and OR1, while the text boxes hold their names.
        Assert.Equal({"L1", "Urine", "SP1", "Aerobic culture", "Escherichia coli", "OR1", "Heavy growth", "01/12/2026",
                      "01/12/2026 09:15:00 AM", "Repeat after therapy", "Anna Joseph"},
                     {"txtLabNo", "txtSpecimen", "hidSpecimen", "txtInvestigation", "txtOrgan1", "hidOrgan1", "txtGroth1", "txtRecptDate",
                      "txtDateCol", "txtComments", "txtDoneBy"}.Select(AddressOf page.Value))
        ' the sensitivity grid lists the antibiotics by name: Amikacin, Ampicillin, Ciprofloxacin (3rd), ...
        Assert.Equal({"2", "R", "14"}, {"ctl03$txtMIC1", "ctl03$cmbSRMS1", "ctl03$txtZonIn1"}.Select(AddressOf page.Value))
        ' Only the page text is searched here. The next test finds the same name without any
        ' antibiotics-given row.
        Assert.Contains("Gentamicin", page.Html)
        ' FieldName returns the first field named hiddoze or ending in $hiddoze, so this reads the
        ' first such field's value.
        Assert.Equal("80 mg", page.Value("hiddoze"))
    End Sub

    <Fact>
    Public Sub LoadsASavedResultWithoutReceiptAndCollectionDates()
        Dim bill As String = NewBill()
        Call New LabResultBLL().SaveCultruSesitvityResult(NewResult(bill))
        ' The dates are cleared straight in culture_result after the save. The page must then load
        ' a row with both dates NULL and leave both boxes empty.
        Scalar("UPDATE culture_result SET mrd_receipt = NULL, mrd_colldate = NULL WHERE bmc_slno = @p0", bill)

        Dim page As New Browser()
        page.Open(bill)

        Assert.Contains("Gentamicin", page.Html)
        ' hidGroth1 returns GR3, the Growth1 code that NewResult set.
        Assert.Equal({"", "", "Escherichia coli", "GR3"}, {"txtRecptDate", "txtDateCol", "txtOrgan1", "hidGroth1"}.Select(AddressOf page.Value))
    End Sub

    ''' <summary>
    ''' VI shows VIP, VV shows VVIP and GE shows no mark. Age parts that are zero are dropped, so 0,
    ''' 0, 12 reads 12D and 0, 3, 1 reads 3M 1D.
    ''' </summary>
    <Theory>
    <InlineData("VI", "I", "F", 0, 0, 12, "VIP", "IP", "Female/12D")>
    <InlineData("VV", "O", "T", 5, 0, 0, "VVIP", "OP", "Transgender/5Y")>
    <InlineData("GE", "I", "X", 0, 3, 1, "", "IP", "Other/3M 1D")>
    Public Sub MarksThePatientTypeAndAge(ptType As String, ipOp As String, sex As String, years As Integer, months As Integer, days As Integer,
                                          mark As String, ipOpMark As String, age As String)
        Dim page As New Browser()
        page.Open(NewBill(ptType, ipOp, sex, years, months, days))

        Assert.Equal({mark, ipOpMark, age}, {page.Text("DivPtype"), page.Text("DivpatType"), page.Text("DivPtAge")})
        ' FormFields skips an unchecked box, so Value returns Nothing. A checked box with no value
        ' attribute reads "on", which ties a ticked hide box to having a mark.
        Assert.Equal(mark <> "", page.Value("chkHideResult") = "on")
    End Sub

    <Fact>
    Public Sub RightsSetWhatIsEnabled()
        ' The assertions below show that user U1 holds these rights and user U2 does not.
        Dim vip As String = NewBill("VI")
        Dim withRights As New Browser("U1")
        withRights.Open(vip)
        Dim without As New Browser("U2")
        without.Open(vip)

        For Each id As String In {"txtDoneBy", "chkProvisionalResult", "chkApproveResult", "btnPrint"}
            ' Tag returns the whole opening tag, so "disabled" is found anywhere among its
            ' attributes.
            Assert.DoesNotContain("disabled", withRights.Tag(id))
            Assert.Contains("disabled", without.Tag(id))
        Next
    End Sub

    <Fact>
    Public Sub LabParameterNHidesTheWorklistAndSampleBoxes()
        ' ON CONFLICT DO NOTHING lets the test run again on the same database without failing on
        ' rows it inserted before.
        Scalar("INSERT INTO users VALUES ('T-LB2', 'Lab Two', 'H1', 'LB2') ON CONFLICT DO NOTHING")
        Scalar("INSERT INTO lab_parameter VALUES ('H1', 'LB2', 'N', 'N') ON CONFLICT DO NOTHING")
        Dim page As New Browser("T-LB2")
        ' The bill's test line carries lab LB2, so the lab_parameter row for H1 and LB2 applies to
        ' it.
        page.Open(NewBill(lbCode:="LB2"))

        Assert.Equal("Male/34Y 2M", page.Text("DivPtAge"))
        Assert.DoesNotContain("DivworkList", page.Html)
        Assert.DoesNotContain("DvSample", page.Html)
        ' A bill of the default lab MB still shows DvSample, so the hiding comes from LB2's
        ' parameter row.
        Assert.Contains("DvSample", New Browser().Open(NewBill()))
    End Sub

    <Fact>
    Public Sub WithoutSignInGoesToTheSignIn()
        Dim page As New Browser(Nothing)
        ' Send follows redirects, so Url ends on the sign-in page, which carries the return
        ' address.
        page.Open(NewBill())

        Assert.StartsWith(Browser.Site & "/SignIn.aspx?ReturnUrl=", page.Url)
        ' The sign-in form posts U1 with the ReturnUrl it was given and lands back on the entry
        ' page. Substring(4) drops the "Mr. " before the name.
        page.Send(page.Url, Fields("UserCode", "U1", "ReturnUrl", page.Value("ReturnUrl")))
        Assert.Contains("CultureAndSensitivityResultEntry.aspx", page.Url)
        Assert.Equal("Test Patient", page.Text("DivPtName").Substring(4))
    End Sub
End Class
