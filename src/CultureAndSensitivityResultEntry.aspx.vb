Imports System.Data
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain


Partial Class LabResult_CultureAndSensitivityResultEntry
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Business-layer instance used by LoadLabResult for every read it makes; the button handlers
    ''' create their own LabResultBLL instances instead.
    ''' </summary>
    Private _labBLL As New LabResultBLL
    ''' <summary>
    ''' Shared helper for session checks, client script registration, date parsing and error
    ''' logging, used by every handler in the page.
    ''' </summary>
    Private _genFn As New GenFunction

    ''' <summary>
    ''' Runs its full load only on the first request. It checks the session, loads rights into
    ''' ViewState, seeds default dates, binds the treatment repeater and then loads the saved
    ''' result. LoadRights must come before LoadLabResult, because LoadLabResult reads
    ''' ViewState("Rights") to enable controls. If any step throws, the remaining steps are skipped
    ''' and a generic error is shown. On postbacks the controls keep their state from ViewState, and
    ''' only the client DateTime() script is registered.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not Page.IsPostBack Then
            Try
                ' Check if the user still logged in 
                _genFn.CheckSession()
                LoadRights()
                ' Seeds defaults that LoadLabResult may later overwrite from the stored sample,
                ' bill or saved collection dates. The invariant culture and these exact patterns
                ' match what btnTempSave_Click passes to ConvertToDate, so a seeded value parses;
                ' for example 14:05:09 is written as 02:05:09 PM because of the 12-hour "hh" with
                ' "tt".
                txtRecptDate.Value = DateTime.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
                txtDateCol.Value = DateTime.Now.ToString("dd/MM/yyyy hh:mm:ss tt", Globalization.CultureInfo.InvariantCulture)
                ' Runs before LoadLabResult has filled HidBmcSlno and HidBmcCnt from the query
                ' string, so it queries with whatever the hidden fields hold at that point;
                ' LoadLabResult rebinds the repeater afterwards when its own query returns rows.
                LoadRepeater()
                _genFn.RunScript(Me, "$('#tab1').click();", False)
                LoadLabResult()
            Catch ex As Exception
                ' A fresh GenFunction is used here rather than _genFn; the user sees only a
                ' generic message, while the log gets the method name, exception text and raw
                ' request URL.
                Dim objGenFun As New GenFunction
                objGenFun.RunScript(Me, "ShowError('Error','Failed to load');", True)
                objGenFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message + " Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl + "", ex, "", "")
            Finally

            End Try
        End If
        ' Registered on every request, postbacks included, because it sits outside the IsPostBack
        ' check.
        _genFn.RunScript(Me, "DateTime();", True)
    End Sub
    ''' <summary>
    ''' Binds the antibiotic treatment repeater from the stored treatments for the bill held in the
    ''' hidden fields. When the query returns Nothing or no rows, an empty table with the same six
    ''' columns that RptItemDetails_ItemCommand builds is bound instead, so the repeater is
    ''' data-bound either way.
    ''' </summary>
    Private Sub LoadRepeater()
        Dim objTable As New DataTable
        Dim objMrBll As New LabResultBLL
        objTable.Columns.Add("AntbioticsName")
        objTable.Columns.Add("AntbioticsCode")
        objTable.Columns.Add("Doze")
        objTable.Columns.Add("Duration")
        objTable.Columns.Add("Saved")
        objTable.Columns.Add("Removed")
        ' Arguments come from the hidden fields, not from the query string as in LoadLabResult.
        Dim dt As DataTable = objMrBll.GetAntibioticsForResult(HidBmcSlno.Value, HidBmcCnt.Value, HidPD_CODE.Value, "N"c)
        If Not IsNothing(dt) Then
            If dt.Rows.Count > 0 Then
                RptItemDetails.DataSource = dt
                RptItemDetails.DataBind()
            Else
                RptItemDetails.DataSource = objTable
                RptItemDetails.DataBind()
            End If
        Else
            RptItemDetails.DataSource = objTable
            RptItemDetails.DataBind()
        End If

    End Sub
    ''' <summary>
    ''' Loads the user's menu rights for the "LR" module and keeps the DataTable in ViewState, so
    ''' LoadLabResult, btnTempSave_Click and btnPrint_ServerClick can test for a CMENU_UNIQUEID
    ''' entry on later postbacks without querying again. It then reads the lab parameter settings
    ''' for the session's hospital and lab to show or hide the worklist and sample panels.
    ''' </summary>
    Private Sub LoadRights()
        Dim dtMenu As DataTable
        Dim objMenuBLL As New MenuBLL
        Dim Lparameter As LABParameterSettingDTO
        Dim SCRequired As Char
        dtMenu = objMenuBLL.GetUserMenuData(Session("HoCode"), Session("UserCode"), Session("UserName"), "LR", "S", "")
        Me.ViewState("Rights") = dtMenu

        Dim objLabGenSettings As New LabResultBLL
        Lparameter = objLabGenSettings.GetLabParameter(Session("HoCode"), Session("LbCode"))

        ' Only "Y" shows the worklist panel; any other value hides it.
        Dim WorklistRequired As Char = Lparameter.WorkListRequired
        If WorklistRequired = "Y" Then
            DivworkList.Visible = True
        Else
            DivworkList.Visible = False
        End If
        SCRequired = Lparameter.SCRequired
        ' The sample panel works the other way round: only "N" hides it, and any other value, an
        ' empty one included, shows it.
        If SCRequired = "N" Then
            DvSample.Visible = False
        Else
            DvSample.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Handles the buttons of the treatment repeater. The repeater keeps no data source between
    ''' postbacks, so AddRow and DeleteItem rebuild a DataTable from the hidden fields rendered in
    ''' each item and bind it again. The six column names must stay the same as in LoadRepeater so
    ''' both tables bind to the same templates. The entry inputs are read from the repeater's last
    ''' child control, not from a data item.
    ''' </summary>
    Protected Sub RptItemDetails_ItemCommand(ByVal source As Object, ByVal e As System.Web.UI.WebControls.RepeaterCommandEventArgs) Handles RptItemDetails.ItemCommand
        Dim dtItem As New DataTable
        Dim drItem As DataRow
        _genFn.CheckSession()

        dtItem.Columns.Add("AntbioticsName")
        dtItem.Columns.Add("AntbioticsCode")
        dtItem.Columns.Add("Doze")
        dtItem.Columns.Add("Duration")
        dtItem.Columns.Add("Saved")
        dtItem.Columns.Add("Removed")
        Try
            Select Case e.CommandName
                Case "AddRow"
                    ' FindControl called on the first child of the repeater's last control
                    ' searches that child's naming container, which is the item holding the entry
                    ' inputs.
                    Dim Control As Control = RptItemDetails.Controls(RptItemDetails.Controls.Count - 1).Controls(0)
                    Dim hidAntB As HtmlInputHidden = DirectCast(Control.FindControl("hidantbioticscode"), HtmlInputHidden)
                    'check an antbiotic is selcted or not
                    If hidAntB.Value = "" Then
                        _genFn.RunScript(Me, "ShowError('Warning','Please select a valid antibiotic');", False)
                        Dim txtAnt As HtmlInputText = DirectCast(Control.FindControl("txtantbioticsname"), HtmlInputText)
                        txtAnt.Focus()
                        _genFn.RunScript(Me, "ActiveTab();EnableAll();loadTabs();", True)
                        Exit Sub
                    End If
                    Control = Nothing
                    With RptItemDetails
                        ' Every current item is copied, soft-deleted ones included, so their Saved
                        ' and Removed flags survive the rebind and still reach btnTempSave_Click.
                        For index = 0 To RptItemDetails.Items.Count - 1
                            drItem = dtItem.NewRow
                            drItem("AntbioticsName") = DirectCast(.Items(index).FindControl("hidantibioticsnames"), HtmlInputHidden).Value
                            drItem("AntbioticsCode") = DirectCast(.Items(index).FindControl("hidantibioticscodes"), HtmlInputHidden).Value
                            drItem("Doze") = DirectCast(.Items(index).FindControl("hiddoze"), HtmlInputHidden).Value
                            drItem("Duration") = DirectCast(.Items(index).FindControl("hidduration"), HtmlInputHidden).Value
                            drItem("Saved") = DirectCast(.Items(index).FindControl("hidSaved"), HtmlInputHidden).Value
                            drItem("Removed") = DirectCast(.Items(index).FindControl("hidRemoved"), HtmlInputHidden).Value
                            dtItem.Rows.Add(drItem)

                        Next
                    End With
                    Dim Control1 As Control = RptItemDetails.Controls(RptItemDetails.Controls.Count - 1).Controls(0)
                    ' Chooses between three outcomes for the code in the entry row. If the code is
                    ' already listed and hdnMode is "E" (set by EditItem), the existing row is
                    ' reused and edited in place, and the mode is reset. If the code is absent, or
                    ' at least one removed row carries it, a new row is made with Saved=0 and
                    ' Removed=0. Otherwise the add is refused as a duplicate. Example: with A live
                    ' and B removed, adding B appends a fresh B, adding A is refused, and adding A
                    ' after Edit updates A's Doze and Duration.
                    If dtItem.Select("AntbioticsCode='" & DirectCast(Control1.FindControl("hidantbioticscode"), HtmlInputHidden).Value & "'").Count <> 0 And hdnMode.Value = "E" Then
                        hdnMode.Value = ""
                        drItem = dtItem.Select("AntbioticsCode='" & DirectCast(Control1.FindControl("hidantbioticscode"), HtmlInputHidden).Value & "'").FirstOrDefault
                    ElseIf (dtItem.Select("AntbioticsCode='" & DirectCast(Control1.FindControl("hidantbioticscode"), HtmlInputHidden).Value & "'").Count = 0) Or (dtItem.Select("AntbioticsCode='" & DirectCast(Control1.FindControl("hidantbioticscode"), HtmlInputHidden).Value & "' AND Removed=1").Count <> 0) Then
                        drItem = dtItem.NewRow
                        drItem("Saved") = 0
                        drItem("Removed") = 0
                    Else
                        _genFn.RunScript(Me, "ShowError('Warning','Antibiotic already added');", False)
                        _genFn.RunScript(Me, "ActiveTab();EnableAll();loadTabs();", True)
                        DirectCast(Control1.FindControl("txtantbioticsname"), HtmlInputText).Focus()
                        Exit Sub
                    End If

                    ' These four values go into either the reused row in the edit case or the new
                    ' row.
                    drItem("AntbioticsName") = DirectCast(Control1.FindControl("txtantbioticsname"), HtmlInputText).Value
                    drItem("AntbioticsCode") = DirectCast(Control1.FindControl("hidantbioticscode"), HtmlInputHidden).Value
                    drItem("Doze") = DirectCast(Control1.FindControl("txtdoze"), HtmlInputText).Value
                    drItem("Duration") = DirectCast(Control1.FindControl("txtduration"), HtmlInputText).Value
                    ' The new-row test is evaluated again to decide whether drItem still needs
                    ' appending; a row reused for editing already belongs to dtItem.
                    If (dtItem.Select("AntbioticsCode='" & DirectCast(Control1.FindControl("hidantbioticscode"), HtmlInputHidden).Value & "'").Count = 0) Or (dtItem.Select("AntbioticsCode='" & DirectCast(Control1.FindControl("hidantbioticscode"), HtmlInputHidden).Value & "' AND Removed=1").Count <> 0) Then
                        dtItem.Rows.Add(drItem)
                    End If
                    DirectCast(Control1.FindControl("txtantbioticsname"), HtmlInputText).Focus()

                    Control1 = Nothing
                    ' AcceptChanges marks every row Unchanged before the table becomes the
                    ' repeater's new source.
                    dtItem.AcceptChanges()
                    RptItemDetails.DataSource = dtItem
                    RptItemDetails.DataBind()
                    _genFn.RunScript(Me, "$('#RptItemDetails_txtantbioticsname').focus();", True)
                ' Edit does not rebind. It finds the item whose hidItemSlno equals the command
                ' argument and copies its values into the entry inputs. It disables the name input
                ' so the code cannot change. hdnMode is set to "E" so the next AddRow updates that
                ' row instead of refusing it as a duplicate.
                Case "EditItem"
                    hdnMode.Value = "E"
                    With RptItemDetails
                        dtItem.Clear()
                        For index = 0 To RptItemDetails.Items.Count - 1
                            If e.CommandArgument = DirectCast(.Items(index).FindControl("hidItemSlno"), HtmlInputHidden).Value Then
                                Dim Control As Control = RptItemDetails.Controls(RptItemDetails.Controls.Count - 1).Controls(0)
                                DirectCast(Control.FindControl("txtantbioticsname"), HtmlInputText).Value = DirectCast(RptItemDetails.Items(index).FindControl("hidantibioticsnames"), HtmlInputHidden).Value
                                DirectCast(Control.FindControl("hidantbioticscode"), HtmlInputHidden).Value = DirectCast(RptItemDetails.Items(index).FindControl("hidantibioticscodes"), HtmlInputHidden).Value
                                DirectCast(Control.FindControl("txtdoze"), HtmlInputText).Value = DirectCast(RptItemDetails.Items(index).FindControl("hiddoze"), HtmlInputHidden).Value.Trim
                                DirectCast(Control.FindControl("txtduration"), HtmlInputText).Value = DirectCast(RptItemDetails.Items(index).FindControl("hidduration"), HtmlInputHidden).Value
                                DirectCast(Control.FindControl("txtantbioticsname"), HtmlInputText).Disabled = True
                                Control = Nothing
                            End If
                        Next
                    End With
                ' Delete rebuilds the table, keeping every item except the target unless the
                ' target has hidSaved equal to 1. A saved target is kept with Removed=1 so the
                ' save can send its removal, and RptItemDetails_ItemDataBound hides it; an unsaved
                ' target is dropped outright. Example: with item 1 saved and item 2 not, deleting
                ' 1 keeps both rows with 1 hidden, while deleting 2 leaves only 1.
                Case "DeleteItem"
                    With RptItemDetails
                        dtItem.Clear()
                        For index = 0 To RptItemDetails.Items.Count - 1
                            If e.CommandArgument <> DirectCast(.Items(index).FindControl("hidItemSlno"), HtmlInputHidden).Value Or DirectCast(.Items(index).FindControl("hidSaved"), HtmlInputHidden).Value = 1 Then
                                drItem = dtItem.NewRow
                                drItem("AntbioticsName") = DirectCast(.Items(index).FindControl("hidantibioticsnames"), HtmlInputHidden).Value
                                drItem("AntbioticsCode") = DirectCast(.Items(index).FindControl("hidantibioticscodes"), HtmlInputHidden).Value
                                drItem("Doze") = DirectCast(.Items(index).FindControl("hiddoze"), HtmlInputHidden).Value
                                drItem("Duration") = DirectCast(.Items(index).FindControl("hidduration"), HtmlInputHidden).Value
                                drItem("Saved") = DirectCast(.Items(index).FindControl("hidSaved"), HtmlInputHidden).Value
                                ' Only the target row gets Removed=1; the other rows keep their
                                ' posted flag.
                                If e.CommandArgument = DirectCast(.Items(index).FindControl("hidItemSlno"), HtmlInputHidden).Value Then
                                    drItem("Removed") = 1

                                Else
                                    drItem("Removed") = DirectCast(.Items(index).FindControl("hidRemoved"), HtmlInputHidden).Value
                                End If
                                drItem("Saved") = DirectCast(.Items(index).FindControl("hidSaved"), HtmlInputHidden).Value
                                dtItem.Rows.Add(drItem)

                            End If
                        Next
                        dtItem.AcceptChanges()
                        RptItemDetails.DataSource = dtItem
                        RptItemDetails.DataBind()
                    End With
                ' Empties the entry row and re-enables the name input that EditItem disabled; the
                ' table is not rebound.
                Case "ClearItem"
                    Dim Control As Control = RptItemDetails.Controls(RptItemDetails.Controls.Count - 1).Controls(0)
                    DirectCast(Control.FindControl("txtantbioticsname"), HtmlInputText).Value = String.Empty
                    DirectCast(Control.FindControl("hidantbioticscode"), HtmlInputHidden).Value = String.Empty
                    DirectCast(Control.FindControl("txtdoze"), HtmlInputText).Value = String.Empty
                    DirectCast(Control.FindControl("txtduration"), HtmlInputText).Value = String.Empty
                    DirectCast(Control.FindControl("txtantbioticsname"), HtmlInputText).Disabled = False
                    Control = Nothing
            End Select
        Catch ex As Exception
            ' A failure in any command is logged and reported generically, and the client refresh
            ' below still runs afterwards.
            _genFn.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message + " Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl + "", ex, "", "")
            _genFn.RunScript(Me, "ShowError('Error','Failed to complete the operation');", True)

        End Try
        ' Runs after every command that reaches the end, the failure path included; the early Exit
        ' Sub paths register the same script themselves.
        _genFn.RunScript(Me, "ActiveTab();EnableAll();loadTabs();", True)
    End Sub

    ''' <summary>
    ''' Data items whose hidRemoved is 1 are made invisible. They stay in Items, where ItemCommand
    ''' and btnTempSave_Click still read them, but they are not rendered. Header and footer items
    ''' are left alone.
    ''' </summary>
    Protected Sub RptItemDetails_ItemDataBound(sender As Object, e As System.Web.UI.WebControls.RepeaterItemEventArgs) Handles RptItemDetails.ItemDataBound
        If (e.Item.ItemType = ListItemType.Item) Or (e.Item.ItemType = ListItemType.AlternatingItem) Then
            If DirectCast(e.Item.FindControl("hidRemoved"), HtmlInputHidden).Value = 1 Then
                e.Item.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves the culture and sensitivity result. It first checks the required fields, parses the
    ''' dates and checks that the organism and growth slots are filled in order; each failed check
    ''' shows a warning, restores the client tabs and stops. It then fills a
    ''' CultureSensitivityResult with the header, one AntibioticResult per sensitivity row and one
    ''' Antibiotics per treatment row. That object goes to SaveCultruSesitvityResult, and its
    ''' ReturnStatus decides the message shown.
    ''' </summary>
    Protected Sub btnTempSave_Click(sender As Object, e As EventArgs) Handles btnTempSave.ServerClick
        Dim objCulture As New CultureSensitivityResult
        ' btnSave stays disabled while this runs; the Finally block re-enables it on every exit,
        ' an early Exit Sub included.
        btnSave.Disabled = True
        Dim objMrBll As New LabResultBLL
        _genFn.CheckSession()
        Try
            ' Both the visible text and its hidden code must be present; text alone means no code
            ' was chosen.
            If (txtSpecimen.Value.Trim.Length <= 0) Or (hidSpecimen.Value.Trim.Length <= 0) Then

                _genFn.RunScript(Me, "ShowError('Warning','Please enter specimen ');", True)
                _genFn.RunScript(Me, "EnableAll();loadTabs();", True)
                txtSpecimen.Focus()
                Exit Sub
            End If
            If (txtInvestigation.Value.Trim.Length <= 0) Or (hidInvestigation.Value.Trim.Length <= 0) Then
                _genFn.RunScript(Me, "ShowError('Warning','Please enter investigation ');", True)
                _genFn.RunScript(Me, "EnableAll();loadTabs();", True)
                txtInvestigation.Focus()
                Exit Sub
            End If
            If (txtOrgan1.Value.Trim.Length <= 0) Or (hidOrgan1.Value.Trim.Length <= 0) Then
                _genFn.RunScript(Me, "ShowError('Warning','Please enter 1 st organism ');", True)
                _genFn.RunScript(Me, "EnableAll();loadTabs();", True)
                txtOrgan1.Focus()
                Exit Sub
            End If
            If (txtDoneBy.Value.Trim.Length <= 0) Or (HidDoneby.Value.Trim.Length <= 0) Then
                _genFn.RunScript(Me, "ShowError('Warning','Please enter lab technician ');", True)
                _genFn.RunScript(Me, "EnableAll();loadTabs();", True)
                txtDoneBy.Focus()
                Exit Sub
            End If
            If txtDateCol.Value.Trim.Length <= 0 Then
                _genFn.RunScript(Me, "ShowError('Warning','Please enter collected date');", True)
                _genFn.RunScript(Me, "EnableAll();loadTabs();", True)
                txtDateCol.Focus()
                Exit Sub
            End If
            Dim recepDate As Date
            Dim colDate As Date
            Dim billDate As Date

            ' A parse failure throws into the Catch below, which shows the exception text to the
            ' user. The patterns match the ones the page writes in Page_Load and LoadLabResult.
            If Not _genFn.ConvertToDate(txtRecptDate.Value.Trim(), recepDate, "dd/MM/yyyy") Then
                Throw New Exception("Invalid reciept date")
            End If
            If Not _genFn.ConvertToDate(txtDateCol.Value.Trim(), colDate, "dd/MM/yyyy hh:mm:ss tt") Then
                Throw New Exception("Invalid collection date")
            End If
            ' An empty bill date passes; only a date that is present must parse as dd/MM/yyyy, the
            ' format LoadLabResult writes.
            If DivBillDate.InnerText.Trim.Length > 0 AndAlso Not _genFn.ConvertToDate(DivBillDate.InnerText.Trim, billDate, "dd/MM/yyyy") Then
                Throw New Exception("Error on bill date format ")
            End If
            ' Organism slots must be filled without gaps: a slot may only be set when the one
            ' before it is. Example: organisms 1 and 3 set with 2 empty fails at the organism 3
            ' check and focuses organism 2.
            If (hidOrgan1.Value.Trim.Length <= 0) And (hidOrgan2.Value.Trim.Length > 0) Then
                _genFn.RunScript(Me, "ShowError('Warning','Cannot save organism 2 with out organism 1 ');", True)
                _genFn.RunScript(Me, "EnableAll();loadTabs();", True)
                txtOrgan1.Focus()
                Exit Sub
            End If
            If (hidOrgan2.Value.Trim.Length <= 0) And (hidOrgan3.Value.Trim.Length > 0) Then
                _genFn.RunScript(Me, "ShowError('Warning','Cannot save organism 3 with out organism 2 ');", True)
                _genFn.RunScript(Me, "EnableAll();loadTabs();", True)
                txtOrgan2.Focus()
                Exit Sub
            End If
            If (hidOrgan3.Value.Trim.Length <= 0) And (hidOrgan4.Value.Trim.Length > 0) Then
                _genFn.RunScript(Me, "ShowError('Warning','Cannot save organism 4 with out organism 3 ');", True)
                _genFn.RunScript(Me, "EnableAll();loadTabs();", True)
                txtOrgan3.Focus()
                Exit Sub
            End If
            ' Growth has no required check of its own, so all four growth slots may stay empty;
            ' only gaps are refused, such as growth 2 without growth 1.
            If (hidGroth1.Value.Trim.Length <= 0) And (hidGroth2.Value.Trim.Length > 0) Then
                _genFn.RunScript(Me, "ShowError('Warning','Cannot save growth 2 with out growth 1 ');", True)
                _genFn.RunScript(Me, "EnableAll();loadTabs();", True)
                txtGroth1.Focus()
                Exit Sub
            End If
            If (hidGroth2.Value.Trim.Length <= 0) And (hidGroth3.Value.Trim.Length > 0) Then
                _genFn.RunScript(Me, "ShowError('Warning','Cannot save growth 3 with out growth 2 ');", True)
                _genFn.RunScript(Me, "EnableAll();loadTabs();", True)
                txtGroth2.Focus()
                Exit Sub
            End If
            If (hidGroth3.Value.Trim.Length <= 0) And (hidGroth4.Value.Trim.Length > 0) Then
                _genFn.RunScript(Me, "ShowError('Warning','Cannot save growth 4 with out growth 3 ');", True)
                _genFn.RunScript(Me, "EnableAll();loadTabs();", True)
                txtGroth3.Focus()
                Exit Sub
            End If
            With objCulture
                ' Approve wins over provisional: "Y" when approved, else "P" when marked
                ' provisional, else "N". LoadLabResult maps tsc_checked back to the two checkboxes
                ' with the same letters.
                If chkHideResult.Checked Then
                    .HideResult = "Y"
                Else
                    .HideResult = "N"
                End If
                If chkApproveResult.Checked Then
                    .ProvisionalResult = "Y"
                Else
                    If chkProvisionalResult.Checked Then
                        .ProvisionalResult = "P"

                    Else
                        .ProvisionalResult = "N"

                    End If
                End If
                ' Identifiers come from the hidden fields filled by LoadLabResult; BillNo takes
                ' HidBmcSlno.
                .MRCSlno = HIDMrcSlno.Value.Trim
                .BmcCnt = HidBmcCnt.Value.Trim
                .PdCode = HidPD_CODE.Value.Trim

                .SpecimenCode = hidSpecimen.Value.Trim
                .InvestigationCode = hidInvestigation.Value.Trim
                ' Free-text fields have single quotes doubled before being handed on; code fields
                ' are passed trimmed only.
                .Smear = txtSmearOrDeposit.Value.Trim.Replace("'", "''")
                .ReceiptDate = recepDate
                .OrgCode1 = hidOrgan1.Value.Trim
                .OrgCode2 = hidOrgan2.Value.Trim
                .OrgCode3 = hidOrgan3.Value.Trim
                .OrgCode4 = hidOrgan4.Value.Trim
                .Growth1 = hidGroth1.Value.Trim
                .Growth2 = hidGroth2.Value.Trim
                .Growth3 = hidGroth3.Value.Trim
                .Growth4 = hidGroth4.Value.Trim
                .EntryDone = HidDoneby.Value.Trim
                .BillNo = HidBmcSlno.Value.Trim
                ' MrdDate is the server's current time, not a value from the form.
                .MrdDate = DateTime.Now
                .CllectedDate = colDate
                .LabNo = txtLabNo.Value.Trim
                .ClinicalDetails = txtClDetails.Value.Trim.Replace("'", "''")
                .DiagnosisDetails = txtDiagnosis.Value.Trim.Replace("'", "''")
                .MrcSite = txtSite.Value.Trim.Replace("'", "''")
                ' IIf returns Object, so CChar turns the chosen "Y" or "N" into the Char the
                ' property takes.
                .CenterLine = CChar(IIf(chkCentrlLine.Checked, "Y", "N"))
                .NosoComial = CChar(IIf(chkNosoInfection.Checked, "Y", "N"))
                .Openion = txtComments.Value.Trim.Replace("'", "''")
                ' Hospital, user and lab codes come from the session, not from the form.
                .MultiHospitalCode = Session("HoCode")
                .UserCode = Session("UserCode")
                .OuCode = Session("LbCode")
                Dim obAnti As AntibioticResult
                Dim objAnts As Antibiotics
                ' Builds one AntibioticResult per row of the sensitivity grid, each marked as
                ' taken.
                For index = 0 To ReptAntiBioticsEntry.Items.Count - 1

                    obAnti = New AntibioticResult
                    With obAnti
                        .AntibioCode = DirectCast(ReptAntiBioticsEntry.Items(index).FindControl("hidAntiCode"), HtmlInputHidden).Value.Trim
                        .AntiTaken = "Y"c
                        .MIC1 = DirectCast(ReptAntiBioticsEntry.Items(index).FindControl("txtMIC1"), HtmlInputText).Value.Trim
                        .MIC2 = DirectCast(ReptAntiBioticsEntry.Items(index).FindControl("txtMIC2"), HtmlInputText).Value.Trim
                        .MIC3 = DirectCast(ReptAntiBioticsEntry.Items(index).FindControl("txtMIC3"), HtmlInputText).Value.Trim
                        .MIC4 = DirectCast(ReptAntiBioticsEntry.Items(index).FindControl("txtMIC4"), HtmlInputText).Value.Trim

                        ' A dropdown value counts only when an option after the first is selected;
                        ' otherwise an empty string is used.
                        .SENSI1 = IIf(DirectCast(ReptAntiBioticsEntry.Items(index).FindControl("cmbSRMS1"), HtmlSelect).SelectedIndex > 0, DirectCast(ReptAntiBioticsEntry.Items(index).FindControl("cmbSRMS1"), HtmlSelect).Value.Trim, "")
                        .SENSI2 = IIf(DirectCast(ReptAntiBioticsEntry.Items(index).FindControl("cmbSRMS2"), HtmlSelect).SelectedIndex > 0, DirectCast(ReptAntiBioticsEntry.Items(index).FindControl("cmbSRMS2"), HtmlSelect).Value.Trim, "")
                        .SENSI3 = IIf(DirectCast(ReptAntiBioticsEntry.Items(index).FindControl("cmbSRMS3"), HtmlSelect).SelectedIndex > 0, DirectCast(ReptAntiBioticsEntry.Items(index).FindControl("cmbSRMS3"), HtmlSelect).Value.Trim, "")
                        .SENSI4 = IIf(DirectCast(ReptAntiBioticsEntry.Items(index).FindControl("cmbSRMS4"), HtmlSelect).SelectedIndex > 0, DirectCast(ReptAntiBioticsEntry.Items(index).FindControl("cmbSRMS4"), HtmlSelect).Value.Trim, "")
                        .SENSI5 = IIf(DirectCast(ReptAntiBioticsEntry.Items(index).FindControl("cmbSRMS5"), HtmlSelect).SelectedIndex > 0, DirectCast(ReptAntiBioticsEntry.Items(index).FindControl("cmbSRMS5"), HtmlSelect).Value.Trim, "")

                        ' A blank zone becomes 0, which the removal test below treats as no value.
                        .ZONE1 = IIf(DirectCast(ReptAntiBioticsEntry.Items(index).FindControl("txtZonIn1"), HtmlInputText).Value.Trim.Length > 0, DirectCast(ReptAntiBioticsEntry.Items(index).FindControl("txtZonIn1"), HtmlInputText).Value.Trim, 0)
                        .ZONE2 = IIf(DirectCast(ReptAntiBioticsEntry.Items(index).FindControl("txtZonIn2"), HtmlInputText).Value.Trim.Length > 0, DirectCast(ReptAntiBioticsEntry.Items(index).FindControl("txtZonIn2"), HtmlInputText).Value.Trim, 0)
                        .ZONE3 = IIf(DirectCast(ReptAntiBioticsEntry.Items(index).FindControl("txtZonIn3"), HtmlInputText).Value.Trim.Length > 0, DirectCast(ReptAntiBioticsEntry.Items(index).FindControl("txtZonIn3"), HtmlInputText).Value.Trim, 0)
                        .ZONE4 = IIf(DirectCast(ReptAntiBioticsEntry.Items(index).FindControl("txtZonIn4"), HtmlInputText).Value.Trim.Length > 0, DirectCast(ReptAntiBioticsEntry.Items(index).FindControl("txtZonIn4"), HtmlInputText).Value.Trim, 0)
                        ' A blank Saved or Remove hidden field becomes False.
                        .Saved = IIf((DirectCast(ReptAntiBioticsEntry.Items(index).FindControl("hidSave"), HtmlInputHidden).Value.Trim.Length > 0), DirectCast(ReptAntiBioticsEntry.Items(index).FindControl("hidSave"), HtmlInputHidden).Value.Trim, False)
                        .Remove = IIf((DirectCast(ReptAntiBioticsEntry.Items(index).FindControl("hidRemove"), HtmlInputHidden).Value.Trim.Length > 0), DirectCast(ReptAntiBioticsEntry.Items(index).FindControl("hidRemove"), HtmlInputHidden).Value.Trim, False)
                    End With
                    ' Remove is recomputed from the entered values, replacing the hidden field. A
                    ' row with no MIC, no sensitivity choice and no zone above 0 is sent with
                    ' Remove=True, so clearing a row asks for its removal. Example: all MICs blank
                    ' but SENSI1 chosen gives Remove=False; everything blank with zones 0 gives
                    ' Remove=True.
                    If obAnti.MIC1.Trim.Length > 0 Or obAnti.MIC2.Trim.Length > 0 Or obAnti.MIC3.Trim.Length > 0 Or obAnti.MIC4.Trim.Length > 0 Or obAnti.SENSI1.Trim.Length > 0 Or obAnti.SENSI2.Trim.Length > 0 Or obAnti.SENSI3.Trim.Length > 0 Or obAnti.SENSI4.Trim.Length > 0 Or obAnti.SENSI5.Trim.Length > 0 Or obAnti.ZONE1 > 0 Or obAnti.ZONE2 > 0 Or obAnti.ZONE3 > 0 Or obAnti.ZONE4 > 0 Then
                        obAnti.Remove = False
                    Else
                        obAnti.Remove = True
                    End If
                    .AntibioticResultList.Add(obAnti)
                Next
                ' Every treatment item is sent, hidden soft-deleted ones included, so the save can
                ' act on their Removed and Saved flags.
                For index = 0 To RptItemDetails.Items.Count - 1
                    objAnts = New Antibiotics
                    With objAnts
                        .AntibioticCode = DirectCast(RptItemDetails.Items(index).FindControl("hidantibioticscodes"), HtmlInputHidden).Value.Trim
                        .AntiTaken = "Y"c
                        .Doze = DirectCast(RptItemDetails.Items(index).FindControl("hiddoze"), HtmlInputHidden).Value.Trim
                        .Duration = DirectCast(RptItemDetails.Items(index).FindControl("hidduration"), HtmlInputHidden).Value.Trim
                        ' The "0" and "1" strings written by RptItemDetails_ItemCommand convert to
                        ' False and True.
                        .Removed = CBool(DirectCast(RptItemDetails.Items(index).FindControl("hidRemoved"), HtmlInputHidden).Value.Trim)
                        .Saved = CBool(DirectCast(RptItemDetails.Items(index).FindControl("hidSaved"), HtmlInputHidden).Value.Trim)
                    End With
                    .AntibioticsList.Add(objAnts)
                Next

            End With

            ' The returned object replaces the local one. "F" reports a save error, "C" reports
            ' that Returnremark is already verified, and "T" reports success; any other status
            ' shows no message.
            objCulture = objMrBll.SaveCultruSesitvityResult(objCulture)
            If objCulture.ReturnStatus = "F" Then
                _genFn.RunScript(Me, "ShowError('Error','Error on save ');", True)
            ElseIf objCulture.ReturnStatus = "C" Then
                _genFn.RunScript(Me, "ShowError('Warning','Cannot save the result, " & objCulture.Returnremark & " is already verified ');", True)
            End If
            If objCulture.ReturnStatus = "T" Then
                _genFn.RunScript(Me, "ShowError('Info','Data saved successfully ');", True)
                Dim dtPrevresult As DataTable
                ' After success, the results of report type L are read again for the bill in the
                ' query string, and the form is reloaded through LoadLabResult.
                dtPrevresult = objMrBll.GetResultVerification("", HttpContext.Current.Session("LbCode"), " and TESTRESULT.PDC_TESTREPTYPE in ('L') ", HttpContext.Current.Session("HoCode"), Request("BmcSlno"), "", False, False, False)
                LoadLabResult()
                ' When results exist, the print button is enabled unless one of them is hidden and
                ' the user lacks ALLOW_TO_VIEW_HIDDEN_RESU. This replaces the state LoadLabResult
                ' has just set.
                If dtPrevresult.Rows.Count > 0 Then
                    Dim noOfPrint As Integer = 0
                    noOfPrint = CType(ViewState("Rights"), DataTable).Select("CMENU_UNIQUEID='ALLOW_TO_VIEW_HIDDEN_RESU'").Count
                    If dtPrevresult.Select("tsc_resulthide='Y'").Count > 0 Then
                        If noOfPrint > 0 Then
                            btnPrint.Disabled = False
                        Else
                            btnPrint.Disabled = True
                        End If
                    Else
                        btnPrint.Disabled = False
                    End If
                End If


            End If
            ' Runs on every path that reaches the end of the Try, the F and C outcomes included.
            _genFn.RunScript(Me, "EnableAll();loadTabs();", True)
        Catch ex As Exception
            _genFn.RunScript(Me, "EnableAll();loadTabs();", True)
            _genFn.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message + " Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl + "", ex, "", "")
            ' The exception text is placed in the client message, so the date messages thrown
            ' above reach the user.
            _genFn.RunScript(Me, "ShowError('Error','Error  " & ex.Message & "');", True)

        Finally
            btnSave.Disabled = False
        End Try

    End Sub

    ''' <summary>
    ''' Restores the dropdown selections of each sensitivity row from the hidden SRMS values bound
    ''' with that row. Header and footer items have ItemIndex -1 and are skipped. A blank hidden
    ''' value leaves the dropdown as the markup sets it.
    ''' </summary>
    Protected Sub ReptAntiBioticsEntry_ItemDataBound(sender As Object, e As System.Web.UI.WebControls.RepeaterItemEventArgs) Handles ReptAntiBioticsEntry.ItemDataBound
        Try
            If e.Item.ItemIndex > -1 Then
                If DirectCast(e.Item.FindControl("hidSRMS1"), HtmlInputHidden).Value.Trim.Length > 0 Then
                    DirectCast(e.Item.FindControl("cmbSRMS1"), HtmlSelect).Value = DirectCast(e.Item.FindControl("hidSRMS1"), HtmlInputHidden).Value.Trim
                End If
                If DirectCast(e.Item.FindControl("hidSRMS2"), HtmlInputHidden).Value.Trim.Length > 0 Then
                    DirectCast(e.Item.FindControl("cmbSRMS2"), HtmlSelect).Value = DirectCast(e.Item.FindControl("hidSRMS2"), HtmlInputHidden).Value.Trim
                End If
                If DirectCast(e.Item.FindControl("hidSRMS3"), HtmlInputHidden).Value.Trim.Length > 0 Then
                    DirectCast(e.Item.FindControl("cmbSRMS3"), HtmlSelect).Value = DirectCast(e.Item.FindControl("hidSRMS3"), HtmlInputHidden).Value.Trim
                End If
                If DirectCast(e.Item.FindControl("hidSRMS4"), HtmlInputHidden).Value.Trim.Length > 0 Then
                    DirectCast(e.Item.FindControl("cmbSRMS4"), HtmlSelect).Value = DirectCast(e.Item.FindControl("hidSRMS4"), HtmlInputHidden).Value.Trim
                End If
                If DirectCast(e.Item.FindControl("hidSRMS5"), HtmlInputHidden).Value.Trim.Length > 0 Then
                    DirectCast(e.Item.FindControl("cmbSRMS5"), HtmlSelect).Value = DirectCast(e.Item.FindControl("hidSRMS5"), HtmlInputHidden).Value.Trim
                End If
            End If
        Catch ex As Exception
            _genFn.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message + " Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl + "", ex, "", "")
            _genFn.RunScript(Me, "EnableAll();loadTabs();", True)
        Finally
            ' Registered for every item bound, whether or not the restore failed.
            _genFn.RunScript(Me, "EnableAll();loadTabs();", True)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the page for the bill, count and procedure given in the query string. The first row of
    ''' GetNormalValueResult fills the patient and bill header, flags and defaults. When a saved
    ''' record exists, the first row of GetCultureAndSencitivityGenInfoLoad then overwrites the
    ''' entry fields, including the collection date and technician. Both repeaters are bound next.
    ''' Last, the rights in ViewState enable or disable controls, and that part runs even when
    ''' loading failed.
    ''' </summary>
    Private Sub LoadLabResult()
        Try
            _genFn.CheckSession()
            Dim dtMrcDetail As DataTable
            Dim dtTestResult As DataTable
            Dim bmcSlno As String
            Dim bmcCnt As String
            Dim lbCode As String
            Dim pdCode As String
            bmcSlno = Request("BmcSlno")
            bmcCnt = Request("bmcCnt")
            ' With no LbCode in the session, ToString throws, and the Catch below shows the
            ' generic error.
            lbCode = Session("LbCode").ToString.Trim
            pdCode = Request("PdCode")
            ' The hidden fields keep the keys for later postbacks, where LoadRepeater and
            ' btnTempSave_Click read them.
            HidBmcSlno.Value = bmcSlno
            HidBmcCnt.Value = bmcCnt
            dtTestResult = _labBLL.GetNormalValueResult(bmcSlno, "", lbCode, Session("HoCode"), pdCode, bmcCnt, "", "")
            If dtTestResult.Rows.Count > 0 Then
                ' HidPD_CODE takes the sub procedure code from the result row; it keys the
                ' saved-record lookup below and the print filter in btnPrint_ServerClick.
                Me.HidPD_CODE.Value = IIf(Not IsDBNull(dtTestResult.Rows(0)("TSC_PDCODESUB")), dtTestResult.Rows(0)("TSC_PDCODESUB"), "")
                Me.DivBillNo.InnerText = IIf(Not IsDBNull(dtTestResult.Rows(0)("BM_NO")), dtTestResult.Rows(0)("BM_NO"), "")
                ' Joins alias and name with ". " and collapses a doubled dot; for example "Mr."
                ' and "X" give "Mr.. X" and then "Mr. X".
                DivPtName.InnerText = Replace(IIf(Not IsDBNull(dtTestResult.Rows(0)("Sac_Alias")), dtTestResult.Rows(0)("Sac_Alias"), "") & ". " & IIf(Not IsDBNull(dtTestResult.Rows(0)("PTC_NAME")), dtTestResult.Rows(0)("PTC_NAME"), ""), "..", ".")
                DivDoctor.InnerText = IIf(Not IsDBNull(dtTestResult.Rows(0)("DOC_NAME")), dtTestResult.Rows(0)("DOC_NAME"), "")
                DivPtId.InnerText = IIf(Not IsDBNull(dtTestResult.Rows(0)("PT_NO")), dtTestResult.Rows(0)("PT_NO"), "")

                Dim opIP
                ' Only "I" and "O" set the badge; other values leave DivpatType as rendered.
                If (Not IsDBNull(dtTestResult.Rows(0)("BMC_IPOP"))) AndAlso dtTestResult.Rows(0)("BMC_IPOP").Trim.Length > 0 Then
                    opIP = dtTestResult.Rows(0)("BMC_IPOP").Trim
                    Select Case opIP
                        Case "I"
                            DivpatType.Attributes.Add("class", "IP Legend")
                            DivpatType.InnerText = "IP"
                            Exit Select
                        Case "O"
                            DivpatType.Attributes.Add("class", "OP Legend")
                            DivpatType.InnerText = "OP"
                            Exit Select
                    End Select
                End If
                Dim strGender As String
                Dim strAge As String = ""
                ' "O" and any code other than M, F and T show as "Other".
                Select Case dtTestResult.Rows(0)("PTC_SEX")
                    Case "M"
                        strGender = "Male"
                        Exit Select
                    Case "F"
                        strGender = "Female"
                        Exit Select
                    Case "T"
                        strGender = "Transgender"
                        Exit Select
                    Case "O"
                        strGender = "Other"
                        Exit Select
                    Case Else
                        strGender = "Other"
                        Exit Select
                End Select
                ' Only non-zero parts are added. For example 2 years, 0 months and 5 days give "2Y
                ' 5D", so DivPtAge shows "Male/2Y 5D". When every part is 0 or null, the age part
                ' is empty.
                If Not IsDBNull(dtTestResult.Rows(0)("PTN_YEARAGE")) Then
                    If (dtTestResult.Rows(0)("PTN_YEARAGE")) > 0 Then
                        strAge = strAge & dtTestResult.Rows(0)("PTN_YEARAGE").ToString & "Y "
                    End If
                End If
                If Not IsDBNull(dtTestResult.Rows(0)("PTN_MONTHAGE")) Then
                    If (dtTestResult.Rows(0)("PTN_MONTHAGE")) > 0 Then
                        strAge = strAge & dtTestResult.Rows(0)("PTN_MONTHAGE").ToString & "M "
                    End If
                End If
                If Not IsDBNull(dtTestResult.Rows(0)("PTN_DAYAGE")) Then
                    If (dtTestResult.Rows(0)("PTN_DAYAGE")) > 0 Then
                        strAge = strAge & dtTestResult.Rows(0)("PTN_DAYAGE").ToString & "D"
                    End If
                End If
                Me.DivPtAge.InnerText = strGender & "/" & strAge

                Me.hidSex.Value = IIf(Not IsDBNull(dtTestResult.Rows(0)("PTC_SEX")), dtTestResult.Rows(0)("PTC_SEX"), "")
                ' Null age parts are kept as 0 in the hidden fields.
                Me.hidDayAge.Value = IIf(Not IsDBNull(dtTestResult.Rows(0)("PTN_DAYAGE")), dtTestResult.Rows(0)("PTN_DAYAGE"), 0)
                hidMothAge.Value = IIf(Not IsDBNull(dtTestResult.Rows(0)("PTN_MONTHAGE")), dtTestResult.Rows(0)("PTN_MONTHAGE"), 0)
                hidYearAge.Value = IIf(Not IsDBNull(dtTestResult.Rows(0)("PTN_YEARAGE")), dtTestResult.Rows(0)("PTN_YEARAGE"), 0)
                Me.DivHospitalClinic.InnerText = IIf(Not IsDBNull(dtTestResult.Rows(0)("HospitalName")), dtTestResult.Rows(0)("HospitalName").ToString.Trim.Replace("Mes ", "MES "), "")
                Me.DivSample.InnerHtml = IIf(Not IsDBNull(dtTestResult.Rows(0)("SMC_SLNO")), dtTestResult.Rows(0)("SMC_SLNO"), 0)
                Me.DivworkListNo.InnerText = IIf(Not IsDBNull(dtTestResult.Rows(0)("TSC_WORKLISTNO")), dtTestResult.Rows(0)("TSC_WORKLISTNO"), "")

                ' Patient types "VI" and "VV" force the hide-result box on and show a badge; any
                ' other type clears the box here. TSC_RESULTHIDE below can still tick the box, but
                ' never clears it.
                If dtTestResult.Rows(0)("ttc_pttype") = "VI" Then
                    Me.chkHideResult.Checked = True
                    DivPtype.Attributes.Add("class", "vipStyle Legend ")
                    DivPtype.InnerText = "VIP"

                ElseIf dtTestResult.Rows(0)("ttc_pttype") = "VV" Then
                    Me.chkHideResult.Checked = True
                    DivPtype.Attributes.Add("class", "vvipStyle Legend ")
                    DivPtype.InnerText = "VVIP"
                Else
                    Me.chkHideResult.Checked = False
                End If


                ' Default technician linked to the current user; a saved record below replaces it.
                Dim dt As DataTable = _labBLL.GetDefaultLabTechnician(Session("UserCode"))
                If dt.Rows.Count > 0 Then
                    Me.txtDoneBy.Value = dt.Rows(0)("LTC_DESC")
                    Me.HidDoneby.Value = dt.Rows(0)("LT_CODE")
                End If
                ' "P" ticks provisional and "Y" ticks approve, the reverse of the mapping in
                ' btnTempSave_Click; null or other values clear both boxes.
                If Not IsDBNull(dtTestResult.Rows(0)("tsc_checked")) Then

                    If dtTestResult.Rows(0)("tsc_checked") = "P" Then
                        chkProvisionalResult.Checked = True
                    Else
                        chkProvisionalResult.Checked = False
                    End If
                    If dtTestResult.Rows(0)("tsc_checked") = "Y" Then
                        chkApproveResult.Checked = True
                    Else
                        chkApproveResult.Checked = False
                    End If


                Else
                    chkProvisionalResult.Checked = False
                    chkApproveResult.Checked = False

                End If
                If Not IsDBNull(dtTestResult.Rows(0)("TSC_RESULTHIDE")) Then
                    If dtTestResult.Rows(0)("TSC_RESULTHIDE") = "Y" Then
                        Me.chkHideResult.Checked = True
                    End If

                End If
                lblProcedure.InnerText = IIf(Not IsDBNull(dtTestResult.Rows(0)("mainprocedure")), dtTestResult.Rows(0)("mainprocedure"), 0)

                ' Collection date precedence: the sample date, else the bill's collection date,
                ' else the current time set in Page_Load. A saved record below overrides all of
                ' them.
                If Not IsDBNull(dtTestResult.Rows(0)("SMC_DATE")) Then 'samlpe date
                    txtDateCol.Value = CDate(dtTestResult.Rows(0)("SMC_DATE")).ToString("dd/MM/yyyy hh:mm:ss tt", Globalization.CultureInfo.InvariantCulture)
                Else
                    If Not IsDBNull(dtTestResult.Rows(0)("bmd_coll")) Then
                        txtDateCol.Value = CDate(dtTestResult.Rows(0)("bmd_coll")).ToString("dd/MM/yyyy hh:mm:ss tt", Globalization.CultureInfo.InvariantCulture)
                    End If
                End If

                ' Written as dd/MM/yyyy so btnTempSave_Click can read it back from DivBillDate.
                DivBillDate.InnerText = CDate(dtTestResult.Rows(0)("bmd_date")).ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)

            End If
            ' Keyed by the HidPD_CODE just set; when no result row was found, HidPD_CODE keeps
            ' whatever value it held before.
            dtMrcDetail = _labBLL.GetCultureAndSencitivityGenInfoLoad(bmcSlno, bmcCnt, HidPD_CODE.Value.Trim, "N"c)
            If dtMrcDetail.Rows.Count > 0 Then
                'HIDMrcSlno
                Me.HIDMrcSlno.Value = IIf(Not IsDBNull(dtMrcDetail.Rows(0)("MRC_SLNO")), dtMrcDetail.Rows(0)("MRC_SLNO"), "")
                Me.txtLabNo.Value = IIf(Not IsDBNull(dtMrcDetail.Rows(0)("MRC_LABNO")), dtMrcDetail.Rows(0)("MRC_LABNO"), "")
                Me.txtSite.Value = IIf(Not IsDBNull(dtMrcDetail.Rows(0)("MRC_SITE")), dtMrcDetail.Rows(0)("MRC_SITE"), "")
                Me.txtRecptDate.Value = If(Not IsDBNull(dtMrcDetail.Rows(0)("MRD_RECEIPT")), CDate(dtMrcDetail.Rows(0)("MRD_RECEIPT")).ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture), "")
                Me.txtClDetails.Value = IIf(Not IsDBNull(dtMrcDetail.Rows(0)("CLINICAL_DETL")), dtMrcDetail.Rows(0)("CLINICAL_DETL"), "")
                Me.txtDiagnosis.Value = IIf(Not IsDBNull(dtMrcDetail.Rows(0)("MRC_DIAGNOSIS")), dtMrcDetail.Rows(0)("MRC_DIAGNOSIS"), "")
                Me.txtSpecimen.Value = IIf(Not IsDBNull(dtMrcDetail.Rows(0)("SMC_DESC")), dtMrcDetail.Rows(0)("SMC_DESC"), "")
                Me.hidSpecimen.Value = IIf(Not IsDBNull(dtMrcDetail.Rows(0)("SM_CODE")), dtMrcDetail.Rows(0)("SM_CODE"), "")
                Me.txtInvestigation.Value = IIf(Not IsDBNull(dtMrcDetail.Rows(0)("MIC_DESC")), dtMrcDetail.Rows(0)("MIC_DESC"), "")
                Me.hidInvestigation.Value = IIf(Not IsDBNull(dtMrcDetail.Rows(0)("MI_CODE")), dtMrcDetail.Rows(0)("MI_CODE"), "")
                Me.txtSmearOrDeposit.Value = IIf(Not IsDBNull(dtMrcDetail.Rows(0)("MRC_SMEAR")), dtMrcDetail.Rows(0)("MRC_SMEAR"), "")
                ' Overrides the collection date chosen above. A null saved date empties the field,
                ' and btnTempSave_Click then refuses the save until a date is entered.
                Me.txtDateCol.Value = If(IsDBNull(dtMrcDetail.Rows(0)("MRD_COLLDATE")), "", CDate(dtMrcDetail.Rows(0)("MRD_COLLDATE")).ToString("dd/MM/yyyy hh:mm:ss tt", Globalization.CultureInfo.InvariantCulture))
                Me.chkCentrlLine.Checked = IIf(Not IsDBNull(dtMrcDetail.Rows(0)("CENTRALLINE")), IIf(dtMrcDetail.Rows(0)("CENTRALLINE").ToString.Trim = "Y", True, False), False)
                Me.chkNosoInfection.Checked = IIf(Not IsDBNull(dtMrcDetail.Rows(0)("NOSOCOMIAL")), IIf(dtMrcDetail.Rows(0)("NOSOCOMIAL").ToString.Trim = "Y", True, False), False)
                Me.txtOrgan1.Value = IIf(Not IsDBNull(dtMrcDetail.Rows(0)("Organism1")), dtMrcDetail.Rows(0)("Organism1"), "")
                Me.hidOrgan1.Value = IIf(Not IsDBNull(dtMrcDetail.Rows(0)("OR_CODE1")), dtMrcDetail.Rows(0)("OR_CODE1"), "")
                Me.txtOrgan2.Value = IIf(Not IsDBNull(dtMrcDetail.Rows(0)("Organism2")), dtMrcDetail.Rows(0)("Organism2"), "")
                Me.hidOrgan2.Value = IIf(Not IsDBNull(dtMrcDetail.Rows(0)("OR_CODE2")), dtMrcDetail.Rows(0)("OR_CODE2"), "")
                Me.txtOrgan3.Value = IIf(Not IsDBNull(dtMrcDetail.Rows(0)("Organism3")), dtMrcDetail.Rows(0)("Organism3"), "")
                Me.hidOrgan3.Value = IIf(Not IsDBNull(dtMrcDetail.Rows(0)("OR_CODE3")), dtMrcDetail.Rows(0)("OR_CODE3"), "")
                Me.txtOrgan4.Value = IIf(Not IsDBNull(dtMrcDetail.Rows(0)("Organism4")), dtMrcDetail.Rows(0)("Organism4"), "")
                Me.hidOrgan4.Value = IIf(Not IsDBNull(dtMrcDetail.Rows(0)("OR_CODE4")), dtMrcDetail.Rows(0)("OR_CODE4"), "")
                Me.txtGroth1.Value = IIf(Not IsDBNull(dtMrcDetail.Rows(0)("Growth1")), dtMrcDetail.Rows(0)("Growth1"), "")
                Me.hidGroth1.Value = IIf(Not IsDBNull(dtMrcDetail.Rows(0)("GR_CODE1")), dtMrcDetail.Rows(0)("GR_CODE1"), "")
                Me.txtGroth2.Value = IIf(Not IsDBNull(dtMrcDetail.Rows(0)("Growth2")), dtMrcDetail.Rows(0)("Growth2"), "")
                Me.hidGroth2.Value = IIf(Not IsDBNull(dtMrcDetail.Rows(0)("GR_CODE2")), dtMrcDetail.Rows(0)("GR_CODE2"), "")
                Me.txtGroth3.Value = IIf(Not IsDBNull(dtMrcDetail.Rows(0)("Growth3")), dtMrcDetail.Rows(0)("Growth3"), "")
                Me.hidGroth3.Value = IIf(Not IsDBNull(dtMrcDetail.Rows(0)("GR_CODE3")), dtMrcDetail.Rows(0)("GR_CODE3"), "")
                Me.txtGroth4.Value = IIf(Not IsDBNull(dtMrcDetail.Rows(0)("Growth4")), dtMrcDetail.Rows(0)("Growth4"), "")
                Me.hidGroth4.Value = IIf(Not IsDBNull(dtMrcDetail.Rows(0)("GR_CODE4")), dtMrcDetail.Rows(0)("GR_CODE4"), "")
                Me.txtComments.Value = IIf(Not IsDBNull(dtMrcDetail.Rows(0)("MRC_OPINION")), dtMrcDetail.Rows(0)("MRC_OPINION"), "")
                ' The saved technician overrides the default. A null value gives an empty name and
                ' code, and btnTempSave_Click refuses the save while they are empty.
                Me.txtDoneBy.Value = IIf(Not IsDBNull(dtMrcDetail.Rows(0)("LTC_DESC")), dtMrcDetail.Rows(0)("LTC_DESC"), "")
                Me.HidDoneby.Value = IIf(Not IsDBNull(dtMrcDetail.Rows(0)("MRC_DONE")), dtMrcDetail.Rows(0)("MRC_DONE"), "")

            End If
            Dim dtItem As DataTable

            ' Uses the procedure code from the query string, while LoadRepeater uses HidPD_CODE.
            ' With no rows, the repeater keeps the binding from LoadRepeater.
            dtItem = _labBLL.GetAntibioticsForResult(bmcSlno, bmcCnt, pdCode, "N"c)
            If dtItem.Rows.Count > 0 Then
                RptItemDetails.DataSource = dtItem
                RptItemDetails.DataBind()
            End If

            Dim dtAntiBEntry As DataTable

            ' Bound only when rows exist. On the first load the grid then has no items, so the
            ' save sends no sensitivity rows.
            dtAntiBEntry = _labBLL.GetAntiBioticEntry(bmcSlno, bmcCnt, pdCode)
            If dtAntiBEntry.Rows.Count > 0 Then
                ReptAntiBioticsEntry.DataSource = dtAntiBEntry
                ReptAntiBioticsEntry.DataBind()


            End If
        Catch ex As Exception
            _genFn.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message + " Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl + "", ex, "", "")
            _genFn.RunScript(Me, "ShowError('Error','Something Wrong Happens');", True)
        Finally

        End Try
        ' These checks sit outside the Try, so they run even when loading failed; they need
        ' ViewState("Rights") from LoadRights. Each right found in the menu table enables one
        ' control: the technician input, the provisional box or the approve box.
        Dim noOfWrite As Integer = 0
        noOfWrite = CType(ViewState("Rights"), DataTable).Select("CMENU_UNIQUEID='ALLOW_LABTECH_CHANGE'").Count
        If noOfWrite > 0 Then
            Me.txtDoneBy.Disabled = False
        Else
            Me.txtDoneBy.Disabled = True
        End If
        noOfWrite = CType(ViewState("Rights"), DataTable).Select("CMENU_UNIQUEID='PROVI_RESULTMARK_INENTRY'").Count
        If noOfWrite > 0 Then
            chkProvisionalResult.Enabled = True
        Else
            chkProvisionalResult.Enabled = False
        End If
        noOfWrite = CType(ViewState("Rights"), DataTable).Select("CMENU_UNIQUEID='DIRCT_APRO_MICROBIO_ENTRY'").Count
        If noOfWrite > 0 Then
            chkApproveResult.Enabled = True
        Else
            chkApproveResult.Enabled = False

        End If
        ' Print is enabled by default and disabled only when the result is hidden and the user
        ' lacks ALLOW_TO_VIEW_HIDDEN_RESU.
        btnPrint.Disabled = False
        If chkHideResult.Checked = True Then
            noOfWrite = CType(ViewState("Rights"), DataTable).Select("CMENU_UNIQUEID='ALLOW_TO_VIEW_HIDDEN_RESU'").Count
            If noOfWrite = 0 Then
                btnPrint.Disabled = True
            End If

        End If


    End Sub

    ''' <summary>
    ''' Collects the printable results for this bill, count and sub procedure, and passes them to
    ''' the preview page through Session("PrintData"). Rows with tsc_printed "B" are always left
    ''' out, and hidden rows are kept only when the user has ALLOW_TO_VIEW_HIDDEN_RESU. Example: one
    ''' "B" row, one hidden row and one plain row give one row without the right and two with it.
    ''' </summary>
    Protected Sub btnPrint_ServerClick(sender As Object, e As EventArgs) Handles btnPrint.ServerClick
        Try
            Dim dtTable As New DataTable

            Dim objMrBll As New LabResultBLL
            Dim dtmrSOp As DataTable

            ' Single quotes in the embedded values are doubled before they go into the filter
            ' text.
            dtmrSOp = objMrBll.GetResultVerification("", HttpContext.Current.Session("LbCode"), " and TESTRESULT.PDC_TESTREPTYPE in ('L') and testresult.TSC_PDCODESUB='" & HidPD_CODE.Value.Trim.Replace("'", "''") & "' and testresult.BMC_CNT='" & Replace(Request("bmcCnt"), "'", "''") & "' ", HttpContext.Current.Session("HoCode"), Request("BmcSlno"), "", False, False, False)
            If dtmrSOp.Rows.Count > 0 Then
                Dim noOfPrint As Integer = 0

                noOfPrint = CType(ViewState("Rights"), DataTable).Select("CMENU_UNIQUEID='ALLOW_TO_VIEW_HIDDEN_RESU'").Count
                ' These column names make up the table placed in Session("PrintData");
                ' btnViewpreResult_ServerClick builds the same set.
                dtTable.Columns.Add("BmcSlno")
                dtTable.Columns.Add("BmcCnt")
                dtTable.Columns.Add("BmNo")
                dtTable.Columns.Add("PdCode")
                dtTable.Columns.Add("PdSubCode")
                dtTable.Columns.Add("REPTYPE")
                dtTable.Columns.Add("PGCODE")
                dtTable.Columns.Add("SMC_SLNO")
                Dim drRow As DataRow
                For Each dr As DataRow In dtmrSOp.Rows
                    drRow = dtTable.NewRow
                    If Not (dr("tsc_printed") = "B") Then
                        If dr("tsc_resulthide") = "Y" Then
                            If noOfPrint > 0 Then
                                drRow("BmcSlno") = dr("BMC_SLNO")
                                drRow("BmcCnt") = dr("BMC_CNT")
                                drRow("BmNo") = dr("bm_no")
                                drRow("PdCode") = dr("PD_CODE")
                                drRow("PdSubCode") = dr("TSC_PDCODESUB")
                                drRow("REPTYPE") = dr("PDC_REPTYPE")
                                drRow("PGCODE") = dr("pg_code")
                                drRow("SMC_SLNO") = dr("SMC_SLNO")
                                dtTable.Rows.Add(drRow)

                            End If
                        Else
                            drRow("BmcSlno") = dr("BMC_SLNO")
                            drRow("BmcCnt") = dr("BMC_CNT")
                            drRow("BmNo") = dr("bm_no")
                            drRow("PdCode") = dr("PD_CODE")
                            drRow("PdSubCode") = dr("TSC_PDCODESUB")
                            drRow("REPTYPE") = dr("PDC_REPTYPE")
                            drRow("PGCODE") = dr("pg_code")
                            drRow("SMC_SLNO") = dr("SMC_SLNO")
                            dtTable.Rows.Add(drRow)

                        End If

                    End If
                Next
            Else
                ' With no matching rows the handler stops here, before Session("PrintData") is
                ' touched.
                _genFn.RunScript(Me, "ShowError('Warning','Entry completed results not found ');", True)
                Exit Sub
            End If
            Dim strOpenLink As String = "ResultPrintPreview.aspx?Page=ResultPrint"
            ' The session entry is replaced even when the table is empty; the preview opens only
            ' when the table has rows.
            Session("PrintData") = dtTable
            If dtTable.Rows.Count > 0 Then
                _genFn.RunScript(Me, "PrintPreview('" & strOpenLink & "');", True)
            Else
                _genFn.RunScript(Me, "ShowError('Warning','Sorry you have no permission to view hidden or blocked results ');", True)
                Exit Sub
            End If
            ' Registered only after the preview was opened.
            _genFn.RunScript(Me, "loadTabs();", True)
        Catch ex As Exception
            _genFn.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message + " Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl + "", ex, "", "")
            _genFn.RunScript(Me, "ShowError('Error','Failed to print');", True)
        End Try

    End Sub

    ''' <summary>
    ''' Builds the same print table as btnPrint_ServerClick, but from every result that
    ''' GetSelectedResultForTempPrint returns for the bill, and opens the preview in another mode.
    ''' Rights are fetched fresh from MenuBLL instead of read from ViewState, and the hidden flag
    ''' comes from tsc_resulthideParam. The link becomes
    ''' "ResultPrintPreview.aspx?Page=ResultPreview&amp;PrintStat=N&amp;Mode=P".
    ''' </summary>
    Protected Sub btnViewpreResult_ServerClick(sender As Object, e As EventArgs) Handles btnViewpreResult.ServerClick
        Dim objGenFun As New GenFunction
        Try

            Dim bmcSlno As String
            bmcSlno = Request("BmcSlno")
            Dim dtablemenu As DataTable
            Dim menuBLL As New MenuBLL
            dtablemenu = menuBLL.GetUserMenuData(HttpContext.Current.Session("HoCode"), HttpContext.Current.Session("UserCode"), HttpContext.Current.Session("UserName"), "LR", "S", "")
            Dim noOfPrint As Integer = 0

            noOfPrint = dtablemenu.Select("CMENU_UNIQUEID='ALLOW_TO_VIEW_HIDDEN_RESU'").Count

            Dim dtTable As New DataTable
            dtTable.Columns.Add("BmcSlno")
            dtTable.Columns.Add("BmcCnt")
            dtTable.Columns.Add("BmNo")
            dtTable.Columns.Add("PdCode")
            dtTable.Columns.Add("PdSubCode")
            dtTable.Columns.Add("REPTYPE")
            dtTable.Columns.Add("PGCODE")
            dtTable.Columns.Add("SMC_SLNO")
            Dim objPgSum As New LabResultBLL
            Dim dtpgSum As DataTable
            Dim drRow As DataRow
            dtpgSum = objPgSum.GetSelectedResultForTempPrint(bmcSlno)
            For Each dr In dtpgSum.Rows
                drRow = dtTable.NewRow
                ' Same filter as in btnPrint_ServerClick: "B" rows are skipped, and hidden rows
                ' need the right.
                If Not dr("tsc_printed") = "B" Then
                    If dr("tsc_resulthideParam") = "Y" Then
                        If noOfPrint > 0 Then

                            drRow("BmcSlno") = dr("BMC_SLNO")
                            drRow("BmcCnt") = dr("BMC_CNT")
                            drRow("BmNo") = dr("BM_NO")
                            drRow("PdCode") = dr("pd_code")
                            drRow("PdSubCode") = dr("TSC_PDCODESUB")
                            drRow("REPTYPE") = dr("PDC_TESTREPTYPE")
                            drRow("PGCODE") = dr("PG_CODE")
                            drRow("SMC_SLNO") = dr("SMC_SLNO")
                            dtTable.Rows.Add(drRow)

                        End If
                    Else
                        drRow("BmcSlno") = dr("BMC_SLNO")
                        drRow("BmcCnt") = dr("BMC_CNT")
                        drRow("BmNo") = dr("BM_NO")
                        drRow("PdCode") = dr("pd_code")
                        drRow("PdSubCode") = dr("TSC_PDCODESUB")
                        drRow("REPTYPE") = dr("PDC_TESTREPTYPE")
                        drRow("PGCODE") = dr("PG_CODE")
                        drRow("SMC_SLNO") = dr("SMC_SLNO")
                        dtTable.Rows.Add(drRow)

                    End If

                End If
            Next
            If dtTable.Rows.Count > 0 Then
                Dim strOpenLink As String = ""
                Dim strmode As String = ""
                strmode = "P"
                strOpenLink = "ResultPrintPreview.aspx?Page=ResultPreview"
                strOpenLink = strOpenLink & "&PrintStat=N&Mode=" & strmode

                ' Uses the same session key as btnPrint_ServerClick, so the later of the two
                ' handlers decides what the preview page receives.
                Session("PrintData") = dtTable
                objGenFun.RunScript(Me, "PrintPreview('" & strOpenLink & "');", False)
            Else
                objGenFun.RunScript(Me, "ShowError('Error','No result found ');", False)
                Exit Sub
            End If


        Catch ex As Exception
            ' Any failure shows a generic message, and the detail goes only to the log.
            objGenFun.RunScript(Me, "ShowError('Error','Failed to load previous result ');", False)
            objGenFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message + " Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl + "", ex, "", "")
        End Try

    End Sub

End Class
