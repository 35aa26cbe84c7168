Imports System.Configuration
Imports Cylaza.Mediware.CAS.Domain
Imports Npgsql

''' <summary>Rows of the tests' own, each test a bill of its own on the database that start.sh set up with its sample data.</summary>
Public Module TestData

    Public Function Scalar(sql As String, ParamArray values() As Object) As Object
        Using connection As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("LabDb").ConnectionString)
            connection.Open()
            Dim command As New NpgsqlCommand(sql, connection)
            For index As Integer = 0 To values.Length - 1
                command.Parameters.AddWithValue("p" & index, values(index))
            Next
            Return command.ExecuteScalar()
        End Using
    End Function

    ''' <summary>A new bill of the lab with one culture test (CSU) on line 1; returns its number.</summary>
    Public Function NewBill(Optional ptType As String = "GE", Optional ipOp As String = "O", Optional sex As String = "M",
                            Optional years As Integer = 34, Optional months As Integer = 2, Optional days As Integer = 0,
                            Optional lbCode As String = "MB") As String
        Dim bmcSlno As String = "T" & Guid.NewGuid().ToString("N").Substring(0, 9)
        Scalar("INSERT INTO bill VALUES (@p0, 'B-' || @p0, 'H1', 'P-' || @p0, 'Mr', 'Test Patient', @p1, @p2, @p3, @p4, 'Dr. Test', @p5, @p6, " &
               "'2026-12-01 08:00', '2026-12-01 08:30')", bmcSlno, sex, years, months, days, ipOp, ptType)
        AddTest(bmcSlno, "1", "CSU", lbCode)
        Return bmcSlno
    End Function

    Public Sub AddTest(bmcSlno As String, bmcCnt As String, pdCode As String, Optional lbCode As String = "MB")
        Scalar("INSERT INTO test_result (bmc_slno, bmc_cnt, pd_code, tsc_pdcodesub, lb_code, smc_slno, smc_date, tsc_worklistno) " &
               "VALUES (@p0, @p1, @p2, @p2, @p3, 'S-' || @p0, '2026-12-01 09:15', 'WL-' || @p1)", bmcSlno, bmcCnt, pdCode, lbCode)
    End Sub

    ''' <summary>A result for line 1 (CSU) of the bill with what a save needs, as the page fills it.</summary>
    Public Function NewResult(bmcSlno As String) As CultureSensitivityResult
        Return New CultureSensitivityResult With {
            .BillNo = bmcSlno, .BmcCnt = "1", .PdCode = "CSU", .LabNo = "L1", .SpecimenCode = "SP1", .InvestigationCode = "IN1",
            .OrgCode1 = "OR1", .Growth1 = "GR3", .EntryDone = "LT1", .ReceiptDate = #12/1/2026#, .CllectedDate = #12/1/2026 9:15:00 AM#,
            .MrdDate = Date.Now, .CenterLine = "N"c, .NosoComial = "N"c, .ProvisionalResult = "N", .HideResult = "N", .UserCode = "U1"}
    End Function

    ''' <summary>A sensitivity row with MIC, S/R/MS and zone for organism 1.</summary>
    Public Function Sensitivity(code As String, mic As String, sensitive As String, zone As Integer, Optional remove As Boolean = False) As AntibioticResult
        Return New AntibioticResult With {.AntibioCode = code, .MIC1 = mic, .MIC2 = "", .MIC3 = "", .MIC4 = "", .SENSI1 = sensitive, .SENSI2 = "",
                                          .SENSI3 = "", .SENSI4 = "", .SENSI5 = "", .ZONE1 = zone, .Remove = remove}
    End Function

    ''' <summary>The fields that a save through the page needs, as the lookups fill them.</summary>
    Public Function ValidEntry() As Dictionary(Of String, String)
        Return New Dictionary(Of String, String) From {
            {"txtSpecimen", "Urine"}, {"hidSpecimen", "SP1"}, {"txtInvestigation", "Aerobic culture"}, {"hidInvestigation", "IN1"},
            {"txtOrgan1", "Escherichia coli"}, {"hidOrgan1", "OR1"}, {"txtGroth1", "Heavy growth"}, {"hidGroth1", "GR3"}}
    End Function

    Public Function Fields(ParamArray pairs() As String) As Dictionary(Of String, String)
        Dim result As New Dictionary(Of String, String)
        For index As Integer = 0 To pairs.Length - 1 Step 2
            result(pairs(index)) = pairs(index + 1)
        Next
        Return result
    End Function

    Public Function Merge(first As Dictionary(Of String, String), second As Dictionary(Of String, String)) As Dictionary(Of String, String)
        Dim result As New Dictionary(Of String, String)(first)
        For Each field In second
            result(field.Key) = field.Value
        Next
        Return result
    End Function

End Module
