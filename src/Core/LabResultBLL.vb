Imports Cylaza.Mediware.CAS.Domain
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>Reads and saves lab results. Arguments that a caller passes and that select nothing here are taken as unused.</summary>
    Public Class LabResultBLL

        Private Const CultureKey As String = "c.bmc_slno = @p0 AND c.bmc_cnt = @p1 AND c.pd_code = @p2"

        ''' <summary>The lab's settings; both "N" where the lab has none.</summary>
        Public Function GetLabParameter(ByVal hoCode As String, ByVal lbCode As String) As LABParameterSettingDTO
            ' These "N" defaults stay when the lab has no lab_parameter row; when several rows
            ' match, only the first is read.
            Dim parameter As New LABParameterSettingDTO With {.WorkListRequired = "N"c, .SCRequired = "N"c}
            Dim table As DataTable = GetTable("SELECT worklist_required, sc_required FROM lab_parameter WHERE ho_code = @p0 AND lb_code = @p1", hoCode, lbCode)
            If table.Rows.Count > 0 Then
                parameter.WorkListRequired = table.Rows(0)("worklist_required")
                parameter.SCRequired = table.Rows(0)("sc_required")
            End If
            Return parameter
        End Function

        ''' <summary>The patient, bill and sample of one test of a bill.</summary>
        Public Function GetNormalValueResult(ByVal bmcSlno As String, ByVal unusedCode As String, ByVal lbCode As String, ByVal hoCode As String,
                                             ByVal pdCode As String, ByVal bmcCnt As String, ByVal ParamArray unused() As Object) As DataTable
            ' The parameters are bound in a different order from the arguments: bill, count,
            ' procedure, lab, hospital fill @p0 to @p4. The inner joins give no row when the bill,
            ' the hospital or the procedure row is missing.
            Return GetTable("SELECT t.tsc_pdcodesub, b.bm_no, b.sac_alias, b.ptc_name, b.doc_name, b.pt_no, b.bmc_ipop, b.ptc_sex, " &
                            "b.ptn_yearage, b.ptn_monthage, b.ptn_dayage, h.hospitalname, t.smc_slno, t.tsc_worklistno, b.ttc_pttype, " &
                            "t.tsc_checked, t.tsc_resulthide, p.pdc_desc AS mainprocedure, t.smc_date, b.bmd_coll, b.bmd_date " &
                            "FROM test_result t JOIN bill b ON b.bmc_slno = t.bmc_slno JOIN hospital h ON h.ho_code = b.ho_code " &
                            "JOIN procedure p ON p.pd_code = t.pd_code " &
                            "WHERE t.bmc_slno = @p0 AND t.bmc_cnt = @p1 AND t.pd_code = @p2 AND t.lb_code = @p3 AND b.ho_code = @p4",
                            bmcSlno, bmcCnt, pdCode, lbCode, hoCode)
        End Function

        ''' <summary>The lab technician that the user is: LTC_DESC, LT_CODE.</summary>
        Public Function GetDefaultLabTechnician(ByVal userCode As String) As DataTable
            ' Gives no row when the user code belongs to no technician.
            Return GetTable("SELECT ltc_desc, lt_code FROM lab_technician WHERE user_code = @p0", userCode)
        End Function

        ''' <summary>The saved culture result of a test, with the names of its codes; no row before the first save.</summary>
        Public Function GetCultureAndSencitivityGenInfoLoad(ByVal bmcSlno As String, ByVal bmcCnt As String, ByVal pdCode As String,
                                                            ByVal ParamArray unused() As Object) As DataTable
            ' The loop builds the four organism and growth groups. For index 2 it adds
            ' "o2.orc_desc AS organism2, c.or_code2, g2.grc_desc AS growth2, c.gr_code2" and LEFT
            ' JOINs aliased o2 and g2, so an empty code still returns the row, with a NULL name.
            Dim columns As String = "", joins As String = ""
            For index As Integer = 1 To 4
                columns &= String.Format(", o{0}.orc_desc AS organism{0}, c.or_code{0}, g{0}.grc_desc AS growth{0}, c.gr_code{0}", index)
                joins &= String.Format(" LEFT JOIN organism o{0} ON o{0}.or_code = c.or_code{0} LEFT JOIN growth g{0} ON g{0}.gr_code = c.gr_code{0}", index)
            Next
            ' Every join is a LEFT JOIN, so only the culture_result row found by CultureKey has to
            ' exist; missing specimen, investigation or technician codes just give NULL names.
            Return GetTable("SELECT c.mrc_slno, c.mrc_labno, c.mrc_site, c.mrd_receipt, c.clinical_detl, c.mrc_diagnosis, s.smc_desc, c.sm_code, " &
                            "i.mic_desc, c.mi_code, c.mrc_smear, c.mrd_colldate, c.centralline, c.nosocomial" & columns & ", c.mrc_opinion, l.ltc_desc, c.mrc_done " &
                            "FROM culture_result c LEFT JOIN specimen s ON s.sm_code = c.sm_code LEFT JOIN investigation i ON i.mi_code = c.mi_code " &
                            "LEFT JOIN lab_technician l ON l.lt_code = c.mrc_done" & joins & " WHERE " & CultureKey, bmcSlno, bmcCnt, pdCode)
        End Function

        ''' <summary>The antibiotics given that are saved with the result; Saved 1, Removed 0.</summary>
        Public Function GetAntibioticsForResult(ByVal bmcSlno As String, ByVal bmcCnt As String, ByVal pdCode As String,
                                                ByVal ParamArray unused() As Object) As DataTable
            ' Saved is fixed at 1 and Removed at 0, so rows read back count as stored. With these
            ' flags the next SaveCultruSesitvityResult updates or deletes them instead of
            ' inserting them again. The inner join on antibiotic drops any given row whose code
            ' has no antibiotic entry.
            Return GetTable("SELECT a.anc_desc AS antbioticsname, g.an_code AS antbioticscode, g.doze, g.duration, 1 AS saved, 0 AS removed " &
                            "FROM culture_antibiotic_given g JOIN culture_result c ON c.mrc_slno = g.mrc_slno JOIN antibiotic a ON a.an_code = g.an_code " &
                            "WHERE " & CultureKey & " ORDER BY g.an_code", bmcSlno, bmcCnt, pdCode)
        End Function

        ''' <summary>Every antibiotic of the sensitivity panel with the values saved for the test, if any.</summary>
        Public Function GetAntiBioticEntry(ByVal bmcSlno As String, ByVal bmcCnt As String, ByVal pdCode As String) As DataTable
            ' Starts from the antibiotic table, so the whole panel is listed. With no saved result
            ' the subquery yields NULL, no sensitivity row matches, and every row has saved 0 and
            ' NULL values. The subquery returns at most one id, because the upsert's ON CONFLICT
            ' target needs a unique key on bill, count and procedure.
            Return GetTable("SELECT a.an_code, a.anc_desc, a.anc_minimum, CASE WHEN s.an_code IS NULL THEN 0 ELSE 1 END AS saved, 0 AS removed, " &
                            "s.mrc_mic1, s.mrc_mic2, s.mrc_mic3, s.mrc_mic4, s.mrc_sen1, s.mrc_sen2, s.mrc_sen3, s.mrc_sen4, s.mrc_sen5, " &
                            "s.mrn_zone1, s.mrn_zone2, s.mrn_zone3, s.mrn_zone4 FROM antibiotic a LEFT JOIN culture_sensitivity s ON s.an_code = a.an_code " &
                            "AND s.mrc_slno = (SELECT c.mrc_slno FROM culture_result c WHERE " & CultureKey & ") ORDER BY a.anc_desc", bmcSlno, bmcCnt, pdCode)
        End Function

        ''' <summary>The entered results of a bill in the lab; extraWhere is appended as given and names the rows TESTRESULT.</summary>
        Public Function GetResultVerification(ByVal unusedCode As String, ByVal lbCode As String, ByVal extraWhere As String, ByVal hoCode As String,
                                              ByVal bmcSlno As String, ByVal ParamArray unused() As Object) As DataTable
            ' Wrapping the query as TESTRESULT lets extraWhere use its column names, such as " and
            ' TESTRESULT.PDC_TESTREPTYPE in ('L') ". That text follows the fixed conditions
            ' directly, so it must be empty or begin with AND. The procedure is joined on the
            ' sub-test code, so the report type is the sub-test's.
            Return GetTable("SELECT * FROM (SELECT t.bmc_slno, t.bmc_cnt, b.bm_no, t.pd_code, t.tsc_pdcodesub, p.pdc_testreptype, " &
                            "p.pdc_testreptype AS pdc_reptype, p.pg_code, t.smc_slno, t.tsc_printed, t.tsc_resulthide, t.tsc_entered, t.lb_code, b.ho_code " &
                            "FROM test_result t JOIN bill b ON b.bmc_slno = t.bmc_slno JOIN procedure p ON p.pd_code = t.tsc_pdcodesub) TESTRESULT " &
                            "WHERE TESTRESULT.tsc_entered = 'Y' AND TESTRESULT.lb_code = @p0 AND TESTRESULT.ho_code = @p1 AND TESTRESULT.bmc_slno = @p2 " &
                            extraWhere & " ORDER BY TESTRESULT.bmc_cnt", lbCode, hoCode, bmcSlno)
        End Function

        ''' <summary>The entered results of a bill, for the preview of all of them.</summary>
        Public Function GetSelectedResultForTempPrint(ByVal bmcSlno As String) As DataTable
            ' Gives the same rows as GetResultVerification but with no lab or hospital filter; the
            ' hide flag comes back as tsc_resulthideparam.
            Return GetTable("SELECT t.bmc_slno, t.bmc_cnt, b.bm_no, t.pd_code, t.tsc_pdcodesub, p.pdc_testreptype, p.pg_code, t.smc_slno, " &
                            "t.tsc_printed, t.tsc_resulthide AS tsc_resulthideparam FROM test_result t JOIN bill b ON b.bmc_slno = t.bmc_slno " &
                            "JOIN procedure p ON p.pd_code = t.tsc_pdcodesub WHERE t.bmc_slno = @p0 AND t.tsc_entered = 'Y' ORDER BY t.bmc_cnt", bmcSlno)
        End Function

        ''' <summary>
        ''' Each entry holds the table, the code column and the name column, in that order, which
        ''' fill {0}, {1} and {2} in GetLookup. Only these fixed names ever enter the SQL text.
        ''' </summary>
        Private Shared ReadOnly LookupLists As New Dictionary(Of String, String()) From {
            {"specimen", {"specimen", "sm_code", "smc_desc"}}, {"investigation", {"investigation", "mi_code", "mic_desc"}},
            {"organism", {"organism", "or_code", "orc_desc"}}, {"growth", {"growth", "gr_code", "grc_desc"}},
            {"technician", {"lab_technician", "lt_code", "ltc_desc"}}, {"antibiotic", {"antibiotic", "an_code", "anc_desc"}}}

        ''' <summary>The code and name of the entries of a master list (specimen, investigation, organism, growth,
        ''' technician, antibiotic) whose name holds the term; an unknown list is refused.</summary>
        Public Function GetLookup(ByVal listName As String, ByVal term As String) As DataTable
            ' Nothing is tested first because ContainsKey throws on a Nothing key; both cases end
            ' in ArgumentException, which LookupHandler answers with status 400.
            If listName Is Nothing OrElse Not LookupLists.ContainsKey(listName) Then Throw New ArgumentException("Unknown list: " & listName)
            Dim list As String() = LookupLists(listName)
            ' For "growth" this becomes SELECT gr_code AS code, grc_desc AS name FROM growth WHERE
            ' grc_desc ILIKE '%' || @p0 || '%' ORDER BY grc_desc LIMIT 20. ILIKE ignores case, and
            ' an empty term matches every name, so the first 20 names come back.
            Return GetTable(String.Format("SELECT {1} AS code, {2} AS name FROM {0} WHERE {2} ILIKE '%' || @p0 || '%' ORDER BY {2} LIMIT 20",
                                          list), term)
        End Function

        ''' <summary>Saves the result, its sensitivity rows and its antibiotics given in one transaction. ReturnStatus is
        ''' C (with the verified test in Returnremark) when the result was approved before, F when the save fails, else T.</summary>
        Public Function SaveCultruSesitvityResult(ByVal result As CultureSensitivityResult) As CultureSensitivityResult
            ' One connection and one transaction carry the whole save; the Using disposes both on
            ' every path, including the early return for an approved test, which never commits.
            Using connection As NpgsqlConnection = OpenConnection(), transaction As NpgsqlTransaction = connection.BeginTransaction()
                Try
                    ' run returns the first column of the first row; only the upsert uses it, to
                    ' get mrc_slno back through RETURNING.
                    Dim run = Function(sql As String, values() As Object) NewCommand(connection, sql, values).ExecuteScalar()
                    Dim test As New DataTable
                    ' FOR UPDATE OF t locks the test row until commit or rollback. A second save
                    ' of the same test therefore waits and then sees the first save's tsc_checked.
                    ' The test is found by tsc_pdcodesub, while culture_result keys on pd_code;
                    ' both take PdCode.
                    Using reader As NpgsqlDataReader = NewCommand(connection, "SELECT t.tsc_checked, p.pdc_desc FROM test_result t " &
                            "JOIN procedure p ON p.pd_code = t.tsc_pdcodesub WHERE t.bmc_slno = @p0 AND t.bmc_cnt = @p1 AND t.tsc_pdcodesub = @p2 FOR UPDATE OF t",
                            {result.BillNo, result.BmcCnt, result.PdCode}).ExecuteReader()
                        test.Load(reader)
                    End Using
                    ' Only an approved test ("Y") stops the save; "P", "N" or a missing test row
                    ' go on. Returnremark gets the procedure name, for example "Culture &
                    ' Sensitivity - Urine".
                    If test.Rows.Count > 0 AndAlso test.Rows(0)("tsc_checked") = "Y" Then
                        result.ReturnStatus = "C"
                        result.Returnremark = test.Rows(0)("pdc_desc")
                        Return result
                    End If
                    ' The page doubles the quotes of its free texts for SQL literals; parameters take the plain text.
                    Dim plain = Function(text As String) If(text, "").Replace("''", "'")
                    ' Empty or Nothing codes are stored as NULL rather than as '', so a
                    ' SpecimenCode of "" saves sm_code as NULL.
                    Dim code = Function(value As String) If(String.IsNullOrEmpty(value), CObj(DBNull.Value), value)
                    With result
                        ' The key order gives both the column list and the parameter numbers,
                        ' since Keys and Values enumerate in the same order. The update list skips
                        ' the first three keys, so these must stay bill, count and procedure, the
                        ' conflict columns.
                        Dim header As New Dictionary(Of String, Object) From {
                            {"bmc_slno", .BillNo}, {"bmc_cnt", .BmcCnt}, {"pd_code", .PdCode}, {"mrc_labno", .LabNo}, {"mrc_site", plain(.MrcSite)},
                            {"mrd_receipt", .ReceiptDate}, {"mrd_colldate", .CllectedDate}, {"mrd_date", .MrdDate},
                            {"sm_code", code(.SpecimenCode)}, {"mi_code", code(.InvestigationCode)}, {"clinical_detl", plain(.ClinicalDetails)},
                            {"mrc_diagnosis", plain(.DiagnosisDetails)}, {"mrc_smear", plain(.Smear)}, {"centralline", CStr(.CenterLine)},
                            {"nosocomial", CStr(.NosoComial)}, {"or_code1", code(.OrgCode1)}, {"or_code2", code(.OrgCode2)}, {"or_code3", code(.OrgCode3)},
                            {"or_code4", code(.OrgCode4)}, {"gr_code1", code(.Growth1)}, {"gr_code2", code(.Growth2)}, {"gr_code3", code(.Growth3)},
                            {"gr_code4", code(.Growth4)}, {"mrc_opinion", plain(.Openion)}, {"mrc_done", code(.EntryDone)}, {"user_code", .UserCode}}
                        Dim names As String() = header.Keys.ToArray()
                        ' There are 26 columns, bound as @p0 to @p25. On a resave the 23 columns
                        ' after the key are overwritten from EXCLUDED. RETURNING gives the
                        ' mrc_slno of the new or existing row, so the following steps run the same
                        ' way on a first save and on a later one.
                        Dim mrcSlno As Object = run("INSERT INTO culture_result (" & String.Join(", ", names) & ") VALUES (" &
                                                    String.Join(", ", names.Select(Function(n, i) "@p" & i)) & ") ON CONFLICT (bmc_slno, bmc_cnt, pd_code) DO UPDATE SET " &
                                                    String.Join(", ", names.Skip(3).Select(Function(n) n & " = EXCLUDED." & n)) & " RETURNING mrc_slno",
                                                    header.Values.ToArray())
                        ' Sensitivity rows are replaced as a whole: all are deleted and then each
                        ' row not flagged Remove is inserted. A removed row is simply never
                        ' written, whatever its Saved flag.
                        run("DELETE FROM culture_sensitivity WHERE mrc_slno = @p0", {mrcSlno})
                        For Each row As AntibioticResult In .AntibioticResultList.Where(Function(r) Not r.Remove)
                            ' The VALUES list has no column list, so it depends on
                            ' culture_sensitivity's column order: mrc_slno, antibiotic code, MIC
                            ' 1-4, sensitivity 1-5, zone 1-4, 15 in all. A rejected row throws
                            ' into the Catch, which undoes the whole save.
                            run("INSERT INTO culture_sensitivity VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12, @p13, @p14)",
                                {mrcSlno, row.AntibioCode, row.MIC1, row.MIC2, row.MIC3, row.MIC4, row.SENSI1, row.SENSI2, row.SENSI3, row.SENSI4, row.SENSI5,
                                 row.ZONE1, row.ZONE2, row.ZONE3, row.ZONE4})
                        Next
                        ' Each given antibiotic is applied by its flags. Removed and Saved deletes
                        ' it; Removed alone does nothing, because it was never stored; Saved
                        ' updates doze and duration; neither inserts it. Stored rows missing from
                        ' the list stay as they are.
                        For Each given As Antibiotics In .AntibioticsList
                            If given.Removed Then
                                If given.Saved Then run("DELETE FROM culture_antibiotic_given WHERE mrc_slno = @p0 AND an_code = @p1", {mrcSlno, given.AntibioticCode})
                            ElseIf given.Saved Then
                                run("UPDATE culture_antibiotic_given SET doze = @p2, duration = @p3 WHERE mrc_slno = @p0 AND an_code = @p1",
                                    {mrcSlno, given.AntibioticCode, given.Doze, given.Duration})
                            Else
                                ' The VALUES list is positional again: mrc_slno, antibiotic code,
                                ' doze, duration.
                                run("INSERT INTO culture_antibiotic_given VALUES (@p0, @p1, @p2, @p3)", {mrcSlno, given.AntibioticCode, given.Doze, given.Duration})
                            End If
                        Next
                        ' Runs last, inside the transaction, so the test is marked entered only
                        ' together with the rest. ProvisionalResult becomes tsc_checked, so saving
                        ' "Y" makes every later save return C.
                        run("UPDATE test_result SET tsc_entered = 'Y', tsc_checked = @p3, tsc_resulthide = @p4 " &
                            "WHERE bmc_slno = @p0 AND bmc_cnt = @p1 AND tsc_pdcodesub = @p2", {.BillNo, .BmcCnt, .PdCode, .ProvisionalResult, .HideResult})
                    End With
                    transaction.Commit()
                    ' "T" is set only after Commit succeeds; a failing Commit lands in the Catch
                    ' and gives "F".
                    result.ReturnStatus = "T"
                Catch ex As Exception
                    ' The rollback undoes the upsert, the sensitivity rows, the antibiotics given
                    ' and the test flags together, so tsc_entered keeps its earlier value.
                    transaction.Rollback()
                    ' Every exception stops here; the caller sees only "F", while the message and
                    ' the stack trace go to error.log.
                    Call New GenFunction().AddToLogFile("Method : SaveCultruSesitvityResult , Exception: " & ex.Message, ex)
                    result.ReturnStatus = "F"
                End Try
            End Using
            ' Returns the same object that was passed in, with ReturnStatus set, and with
            ' Returnremark too when the status is C.
            Return result
        End Function

    End Class

End Namespace
