Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain

''' <summary>The save and the reads of LabResultBLL on the real database.</summary>
Public Class LabResultBLLTests
    ''' <summary>
    ''' LabResultBLL keeps no state, so one instance serves every test.
    ''' </summary>
    Private ReadOnly bll As New LabResultBLL

    <Fact>
    Public Sub SavedSensitivityIsReadBackAndARemovedRowIsNotWritten()
        Dim bill As String = NewBill()
        Dim result As CultureSensitivityResult = NewResult(bill)
        ' Doubled as the page sends it; it is read back below as a single quote.
        result.Smear = "Gram''s stain"
        result.AntibioticResultList.Add(Sensitivity("AB1", "4", "S", 19))
        ' Flagged Remove, so the save must not write it.
        result.AntibioticResultList.Add(Sensitivity("AB2", "", "", 0, remove:=True))

        Assert.Equal("T", bll.SaveCultruSesitvityResult(result).ReturnStatus)

        Dim entry As DataTable = bll.GetAntiBioticEntry(bill, "1", "CSU")
        Dim amikacin As DataRow = entry.Select("AN_CODE = 'AB1'").Single()
        ' The values are compared as strings because the columns come back with different types.
        Assert.Equal({"1", "4", "S", "19"}, {amikacin("Saved"), amikacin("MRC_MIC1"), amikacin("MRC_SEN1"), amikacin("MRN_ZONE1")}.Select(Function(v) v.ToString()))
        ' AB2 is still listed from the panel, but with saved 0.
        Assert.Equal(0, entry.Select("AN_CODE = 'AB2'").Single()("Saved"))
        ' Only the AB1 row was stored.
        Assert.Equal(1L, Scalar("SELECT count(*) FROM culture_sensitivity s JOIN culture_result c USING (mrc_slno) WHERE c.bmc_slno = @p0", bill))
        Assert.Equal("Gram's stain", bll.GetCultureAndSencitivityGenInfoLoad(bill, "1", "CSU", "N"c).Rows(0)("MRC_SMEAR"))
    End Sub

    <Fact>
    Public Sub FlagsAreStoredAndAnApprovedResultIsNotSavedAgain()
        Dim bill As String = NewBill()
        Dim first As CultureSensitivityResult = NewResult(bill)
        first.ProvisionalResult = "Y"
        first.HideResult = "Y"
        Assert.Equal("T", bll.SaveCultruSesitvityResult(first).ReturnStatus)
        ' Arguments by position: bill, unused code, lab MB, hospital H1, procedure CSU, count 1;
        ' the two trailing values fall into the unused ParamArray.
        Dim test As DataRow = bll.GetNormalValueResult(bill, "", "MB", "H1", "CSU", "1", "", "").Rows(0)
        Assert.Equal({"Y", "Y"}, {test("tsc_checked"), test("TSC_RESULTHIDE")})

        Dim again As CultureSensitivityResult = NewResult(bill)
        again.LabNo = "L2"
        ' The first save stored tsc_checked "Y", so this save is refused before any write.
        again = bll.SaveCultruSesitvityResult(again)
        Assert.Equal({"C", "Culture & Sensitivity - Urine"}, {again.ReturnStatus, again.Returnremark})
        ' The lab number is still the first save's value, so nothing of the refused save was
        ' stored.
        Assert.Equal("L1", bll.GetCultureAndSencitivityGenInfoLoad(bill, "1", "CSU", "N"c).Rows(0)("MRC_LABNO"))
    End Sub

    <Fact>
    Public Sub AFailingSaveIsRolledBack()
        Dim bill As String = NewBill()
        Dim result As CultureSensitivityResult = NewResult(bill)
        ' The save cannot store a sensitivity row with this code, so the whole save must fail.
        result.AntibioticResultList.Add(Sensitivity("NO-SUCH", "4", "S", 19))

        Assert.Equal("F", bll.SaveCultruSesitvityResult(result).ReturnStatus)
        Assert.Equal(0, bll.GetCultureAndSencitivityGenInfoLoad(bill, "1", "CSU", "N"c).Rows.Count)
        ' tsc_entered is still "N", so the final test_result update was rolled back along with the
        ' rest.
        Assert.Equal("N", Scalar("SELECT tsc_entered FROM test_result WHERE bmc_slno = @p0", bill))
    End Sub

    <Fact>
    Public Sub AntibioticsGivenAreInsertedUpdatedAndASavedRemovedOneDeleted()
        Dim bill As String = NewBill()
        Dim result As CultureSensitivityResult = NewResult(bill)
        result.AntibioticsList.Add(New Antibiotics With {.AntibioticCode = "AB1", .Doze = "1 g", .Duration = "5 days"})
        result.AntibioticsList.Add(New Antibiotics With {.AntibioticCode = "AB3", .Doze = "250 mg", .Duration = "3 days"})
        ' Neither flag is set, so both antibiotics are inserted.
        bll.SaveCultruSesitvityResult(result)

        result = NewResult(bill)
        ' Saved and Removed together delete AB1; AB3 with Saved only has its doze updated.
        result.AntibioticsList.Add(New Antibiotics With {.AntibioticCode = "AB1", .Saved = True, .Removed = True})
        result.AntibioticsList.Add(New Antibiotics With {.AntibioticCode = "AB3", .Doze = "500 mg", .Duration = "3 days", .Saved = True})
        Assert.Equal("T", bll.SaveCultruSesitvityResult(result).ReturnStatus)

        Dim given As DataTable = bll.GetAntibioticsForResult(bill, "1", "CSU", "N"c)
        ' Only AB3 remains, with the new doze; 1 and 0 are the constant Saved and Removed columns
        ' of the query.
        Assert.Equal({"AB3|500 mg|1|0"}, given.Rows.Cast(Of DataRow).Select(
                     Function(r) String.Join("|", r("AntbioticsCode"), r("Doze"), r("Saved"), r("Removed"))))
    End Sub

    <Fact>
    Public Sub ResultVerificationListsEnteredResultsAndHonoursTheWhereText()
        Dim bill As String = NewBill()
        AddTest(bill, "2", "CBC")
        AddTest(bill, "3", "CSB")
        ' Only counts 1 and 2 are marked entered, so count 3 (CSB) must not be listed.
        Scalar("UPDATE test_result SET tsc_entered = 'Y' WHERE bmc_slno = @p0 AND bmc_cnt IN ('1', '2')", bill)

        ' The values after the bill fall into GetResultVerification's unused ParamArray.
        Dim codes = Function(where As String) bll.GetResultVerification("", "MB", where, "H1", bill, "", False, False, False).
                        Rows.Cast(Of DataRow).Select(Function(r) r("TSC_PDCODESUB").ToString())
        ' Rows come ordered by bmc_cnt, so CSU (count 1) comes before CBC (count 2).
        Assert.Equal({"CSU", "CBC"}, codes(""))
        ' The appended text is applied to TESTRESULT's columns, and here only the CSU row passes
        ' the report-type filter.
        Assert.Equal({"CSU"}, codes(" and TESTRESULT.PDC_TESTREPTYPE in ('L') "))
    End Sub
End Class
