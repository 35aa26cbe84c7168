Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>A culture and sensitivity result of one test of a bill, as the entry page saves it.</summary>
    Public Class CultureSensitivityResult
        Public Property MRCSlno As String
        ''' <summary>
        ''' BillNo, BmcCnt and PdCode together pick the test: they are culture_result's upsert key,
        ''' and PdCode also matches test_result's tsc_pdcodesub.
        ''' </summary>
        Public Property BillNo As String
        Public Property BmcCnt As String
        Public Property PdCode As String
        Public Property LabNo As String
        ''' <summary>
        ''' MrcSite, ClinicalDetails, DiagnosisDetails, Smear and Openion come with doubled quotes;
        ''' the save turns each '' back into ' before storing.
        ''' </summary>
        Public Property MrcSite As String
        Public Property ReceiptDate As Date
        Public Property CllectedDate As Date
        Public Property MrdDate As Date
        ''' <summary>
        ''' Empty code values (specimen, investigation, organisms, growths, EntryDone) are stored as
        ''' NULL.
        ''' </summary>
        Public Property SpecimenCode As String
        Public Property InvestigationCode As String
        Public Property ClinicalDetails As String
        Public Property DiagnosisDetails As String
        Public Property Smear As String
        Public Property CenterLine As Char
        Public Property NosoComial As Char
        Public Property OrgCode1 As String
        Public Property OrgCode2 As String
        Public Property OrgCode3 As String
        Public Property OrgCode4 As String
        Public Property Growth1 As String
        Public Property Growth2 As String
        Public Property Growth3 As String
        Public Property Growth4 As String
        Public Property Openion As String
        Public Property EntryDone As String
        ''' <summary>Y approved, P provisional, N neither.</summary>
        Public Property ProvisionalResult As String
        ''' <summary>
        ''' Stored unchanged in tsc_resulthide.
        ''' </summary>
        Public Property HideResult As String
        Public Property MultiHospitalCode As String
        Public Property UserCode As String
        Public Property OuCode As String
        ''' <summary>
        ''' Both lists start empty, so the save can loop over them without a null check.
        ''' </summary>
        Public Property AntibioticResultList As New List(Of AntibioticResult)
        Public Property AntibioticsList As New List(Of Antibiotics)
        ''' <summary>T saved, F failed, C already verified.</summary>
        Public Property ReturnStatus As String
        ''' <summary>
        ''' Filled only with status C, with the procedure name of the approved test.
        ''' </summary>
        Public Property Returnremark As String
    End Class

End Namespace
