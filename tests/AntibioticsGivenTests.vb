''' <summary>The antibiotics-given grid: RptItemDetails_ItemCommand and RptItemDetails_ItemDataBound.</summary>
Public Class AntibioticsGivenTests

    ''' <summary>
    ''' Fills the footer fields and clicks imgAdd in a single postback; hidantbioticscode carries
    ''' the picked code, and an empty one means no antibiotic was picked.
    ''' </summary>
    Private Shared Sub Add(page As Browser, name As String, code As String, Optional doze As String = "1 g", Optional duration As String = "5 days")
        page.ClickImage("imgAdd", Fields("txtantbioticsname", name, "hidantbioticscode", code, "txtdoze", doze, "txtduration", duration))
    End Sub

    <Fact>
    Public Sub AddedAntibioticsAreSavedWithTheResult()
        Dim bill As String = NewBill()
        Dim page As New Browser()
        page.Open(bill)
        Add(page, "Amikacin", "AB1")
        Add(page, "Gentamicin", "AB4", "80 mg", "3 days")
        ' Adding only changes the grid; nothing reaches the database before Save.
        Assert.Equal({"AB1", "AB4"}, page.Values("hidantibioticscodes"))

        page.Save(ValidEntry())
        Assert.Contains("Data saved successfully", page.Html)
        page.Open(bill)
        Assert.Equal({"AB1", "AB4"}, page.Values("hidantibioticscodes"))
        Assert.Equal({"1 g", "80 mg"}, page.Values("hiddoze"))
        ' After reopening, the rows come from the database with hidSaved 1, so the next save
        ' updates them instead of inserting them.
        Assert.Equal({"1", "1"}, page.Values("hidSaved"))
    End Sub

    <Fact>
    Public Sub AnAntibioticMustBePickedAndListedOnce()
        Dim page As New Browser()
        page.Open(NewBill())
        Add(page, "Amikacin", "")
        Assert.Contains("ShowError('Warning','Please select a valid antibiotic')", page.Html)
        Assert.Empty(page.Values("hidantibioticscodes"))

        Add(page, "Amikacin", "AB1")
        ' The same code again is refused, so the first row keeps its 1 g doze.
        Add(page, "Amikacin", "AB1", "2 g")
        Assert.Contains("ShowError('Warning','Antibiotic already added')", page.Html)
        Assert.Equal({"1 g"}, page.Values("hiddoze"))
    End Sub

    <Fact>
    Public Sub EditUpdatesTheRowThroughTheFooter()
        Dim page As New Browser()
        page.Open(NewBill())
        Add(page, "Amikacin", "AB1")
        page.ClickImage("imgEdit")
        Assert.Equal("Amikacin", page.Value("txtantbioticsname"))
        ' While editing, the name field is disabled; Tag finds it by its client id, which is the
        ' field name with $ replaced by _.
        Assert.Contains("disabled", page.Tag(page.FieldName("txtantbioticsname").Replace("$", "_")))

        ' Clicking imgAdd while editing replaces the edited row, so there is still one AB1 row,
        ' now with 2 g.
        page.ClickImage("imgAdd", Fields("hidantbioticscode", "AB1", "txtantbioticsname", "Amikacin", "txtdoze", "2 g", "txtduration", "7 days"))
        Assert.Equal({"AB1"}, page.Values("hidantibioticscodes"))
        Assert.Equal({"2 g"}, page.Values("hiddoze"))
    End Sub

    <Fact>
    Public Sub ADeletedSavedAntibioticIsRemovedAtTheNextSave()
        Dim bill As String = NewBill()
        Dim page As New Browser()
        page.Open(bill)
        Add(page, "Amikacin", "AB1")
        Add(page, "Gentamicin", "AB4")
        page.Save(ValidEntry())
        page.Open(bill)

        ' Deleting only marks the stored Amikacin row; the database still holds both rows until
        ' the next save.
        page.ClickImage("imgDelete")
        Assert.Equal({"AB4"}, page.Values("hidantibioticscodes"))
        Assert.Equal(2L, Scalar("SELECT count(*) FROM culture_antibiotic_given g JOIN culture_result c USING (mrc_slno) WHERE c.bmc_slno = @p0", bill))

        ' An empty field set saves the form as it was loaded, with the deleted row marked.
        page.Save(New Dictionary(Of String, String))
        Assert.Contains("Data saved successfully", page.Html)
        page.Open(bill)
        Assert.Equal({"AB4"}, page.Values("hidantibioticscodes"))
    End Sub
End Class
