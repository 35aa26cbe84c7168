Option Explicit On

Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()>
Public Class labresult_cultureandsensitivityresultentry_aspx
    Inherits Global.LabResult_CultureAndSensitivityResultEntry

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/LabResult/CultureAndSensitivityResultEntry.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies As String() = New String(1) {}
            dependencies(0) = "~/LabResult/CultureAndSensitivityResultEntry.aspx"
            dependencies(1) = "~/LabResult/CultureAndSensitivityResultEntry.aspx.vb"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        Me.Server.ScriptTimeout = 30000000
    End Sub

    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControlScriptManager1() As ScriptManager
        Dim ctrl As ScriptManager = New ScriptManager()
        Me.ScriptManager1 = ctrl
        ctrl.ID = "ScriptManager1"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div class=""divLoadStatus"">" & vbCrLf & "                    Processing.. Please Wait...</div>" & vbCrLf & "            "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControldivLoadMessage() As UpdateProgress
        Dim ctrl As UpdateProgress = New UpdateProgress()
        Me.divLoadMessage = ctrl
        ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control2))
        ctrl.ID = "divLoadMessage"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnMode() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hdnMode = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnMode"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDivPtId() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.DivPtId = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "DivPtId"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDivPtName() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.DivPtName = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "DivPtName"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDivPtAge() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.DivPtAge = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "DivPtAge"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDivPtype() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.DivPtype = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "DivPtype"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDivBillNo() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.DivBillNo = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "DivBillNo"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDivSample() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.DivSample = ctrl
        ctrl.ID = "DivSample"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDvSample() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.DvSample = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "DvSample"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                <div class=""bedshift_popup_txt1"">" & vbCrLf & "                                    Sample #</div>" & vbCrLf & "                                "))
        Dim sampleDiv As HtmlGenericControl = Me.__BuildControlDivSample()
        parser.AddParsedSubObject(sampleDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                     "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidSex() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hidSex = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidSex"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidDayAge() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hidDayAge = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidDayAge"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidMothAge() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hidMothAge = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidMothAge"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidYearAge() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hidYearAge = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidYearAge"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDivDoctor() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.DivDoctor = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "DivDoctor"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDivpatType() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.DivpatType = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "DivpatType"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-right:2px;")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                              "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDivBillDate() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.DivBillDate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "DivBillDate"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDivHospitalClinic() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.DivHospitalClinic = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "DivHospitalClinic"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDivworkListNo() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.DivworkListNo = ctrl
        ctrl.ID = "DivworkListNo"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDivworkList() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.DivworkList = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "DivworkList"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                <div class=""bedshift_popup_txt1"">" & vbCrLf & "                                    Worklist #</div>" & vbCrLf & "                                "))
        Dim workListNoDiv As HtmlGenericControl = Me.__BuildControlDivworkListNo()
        parser.AddParsedSubObject(workListNoDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlHidBmcCnt() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.HidBmcCnt = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "HidBmcCnt"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlHidBmcSlno() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.HidBmcSlno = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "HidBmcSlno"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidRPC_SLNO() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hidRPC_SLNO = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidRPC_SLNO"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlHidPD_CODE() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.HidPD_CODE = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "HidPD_CODE"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlHIDMrcSlno() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.HIDMrcSlno = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "HIDMrcSlno"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblProcedure() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
        Me.lblProcedure = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "lblProcedure"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtLabNo() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        Me.txtLabNo = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Lab #")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:50%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Lab #")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.MaxLength = 10
        ctrl.ID = "txtLabNo"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtSite() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        Me.txtSite = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.MaxLength = 48
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:65%;")
        ctrl.ID = "txtSite"
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Site")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Site")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtRecptDate() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        Me.txtRecptDate = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 48%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("onclick", "javascript:NewCal('txtRecptDate','ddmmyyyy')")
        ctrl.ID = "txtRecptDate"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtSpecimen() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        Me.txtSpecimen = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:50%;")
        ctrl.ID = "txtSpecimen"
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Specimen")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Specimen")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidSpecimen() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hidSpecimen = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidSpecimen"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtInvestigation() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        Me.txtInvestigation = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
        ctrl.ID = "txtInvestigation"
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Investigation")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:50%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Investigation")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidInvestigation() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hidInvestigation = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidInvestigation"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtClDetails() As HtmlTextArea
        Dim ctrl As HtmlTextArea = New HtmlTextArea()
        Me.txtClDetails = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 87%;")
        ctrl.Rows = 3
        CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "2495")
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Clinical Details")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Clinical Details")
        ctrl.ID = "txtClDetails"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtDiagnosis() As HtmlTextArea
        Dim ctrl As HtmlTextArea = New HtmlTextArea()
        Me.txtDiagnosis = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Diagnosis")
        ctrl.Rows = 3
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 87%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Diagnosis")
        ctrl.ID = "txtDiagnosis"
        CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "2495")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtSmearOrDeposit() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        Me.txtSmearOrDeposit = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtSmearOrDeposit"
        ctrl.MaxLength = 995
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 43%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Smear/Deposit")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Smear/Deposit")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkCentrlLine() As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        Me.chkCentrlLine = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkCentrlLine"
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Central line")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkNosoInfection() As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        Me.chkNosoInfection = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkNosoInfection"
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Nosocomical Infection")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtDateCol() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        Me.txtDateCol = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtDateCol"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 15%;margin-left:14px;")
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Date & Time of Collection")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Date & Time of Collection")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtOrgan1() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        Me.txtOrgan1 = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Organism 1")
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Organism 1")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 70%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Organism Mandatory")
        ctrl.ID = "txtOrgan1"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidOrgan1() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hidOrgan1 = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidOrgan1"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "hidOrg")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtGroth1() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        Me.txtGroth1 = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Growth/Colony 1")
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Growth/Colony 1")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 70%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Organism")
        ctrl.ID = "txtGroth1"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidGroth1() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hidGroth1 = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidGroth1"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtOrgan2() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        Me.txtOrgan2 = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Organism 2")
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Organism 2")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 70%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Organism")
        ctrl.ID = "txtOrgan2"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidOrgan2() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hidOrgan2 = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidOrgan2"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "hidOrg")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtGroth2() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        Me.txtGroth2 = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 70%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Growth/Colony 2")
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Growth/Colony 2")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Organism")
        ctrl.ID = "txtGroth2"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidGroth2() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hidGroth2 = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidGroth2"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtOrgan3() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        Me.txtOrgan3 = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 70%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Organism 3")
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Organism 3")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Organism")
        ctrl.ID = "txtOrgan3"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidOrgan3() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hidOrgan3 = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidOrgan3"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "hidOrg")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtGroth3() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        Me.txtGroth3 = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 70%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Growth/Colony 3")
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Growth/Colony 3")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Organism")
        ctrl.ID = "txtGroth3"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidGroth3() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hidGroth3 = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidGroth3"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtOrgan4() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        Me.txtOrgan4 = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 70%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Organism 4")
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Organism 4")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Organism")
        ctrl.ID = "txtOrgan4"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidOrgan4() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hidOrgan4 = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidOrgan4"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "hidOrg")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtGroth4() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        Me.txtGroth4 = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 70%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Growth/Colony 4")
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Growth/Colony 4")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Organism")
        ctrl.ID = "txtGroth4"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidGroth4() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hidGroth4 = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidGroth4"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtComments() As HtmlTextArea
        Dim ctrl As HtmlTextArea = New HtmlTextArea()
        Me.txtComments = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "1990")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 52%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Comments")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Comments")
        ctrl.ID = "txtComments"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtDoneBy() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        Me.txtDoneBy = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Done By")
        ctrl.Disabled = True
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Done By")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 45%;")
        ctrl.ID = "txtDoneBy"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlHidDoneby() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.HidDoneby = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "HidDoneby"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 7630, True))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As DataBoundLiteralControl
        Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        ctrl.SetStaticString(0, vbCrLf & "                                                            ")
        ctrl.SetStaticString(1, vbCrLf & "                                                        ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control7
        Return ctrl
    End Function

    Public Sub __DataBind__control7(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(Container.ItemIndex + 1, CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
        ctrl.TemplateControl = Me
        ctrl.ID = "lblSlno"
        Dim slnoLiteral As DataBoundLiteralControl = Me.__BuildControl__control7()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(slnoLiteral)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As DataBoundLiteralControl
        Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        ctrl.SetStaticString(0, vbCrLf & "                                                            ")
        ctrl.SetStaticString(1, vbCrLf & "                                                        ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control9
        Return ctrl
    End Function

    Public Sub __DataBind__control9(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(Container.DataItem("ANC_DESC"), CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 100%;text-transform:uppercase;")
        ctrl.ID = "lblAntiBiotics"
        Dim antibioticsLiteral As DataBoundLiteralControl = Me.__BuildControl__control9()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(antibioticsLiteral)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidAntiCode"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control10
        Return ctrl
    End Function

    Public Sub __DataBinding__control10(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(Container.DataItem("AN_CODE"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        ctrl.ID = "hidSave"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control11
        Return ctrl
    End Function

    Public Sub __DataBinding__control11(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(Container.DataItem("Saved"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        ctrl.ID = "hidRemove"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control12
        Return ctrl
    End Function

    Public Sub __DataBinding__control12(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(Container.DataItem("Removed"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidEdit"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidSRMS1"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control14
        Return ctrl
    End Function

    Public Sub __DataBinding__control14(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(Container.DataItem("MRC_SEN1"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidSRMS2"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control15
        Return ctrl
    End Function

    Public Sub __DataBinding__control15(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(Container.DataItem("MRC_SEN2"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidSRMS3"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control16
        Return ctrl
    End Function

    Public Sub __DataBinding__control16(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(Container.DataItem("MRC_SEN3"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidSRMS4"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control17
        Return ctrl
    End Function

    Public Sub __DataBinding__control17(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(Container.DataItem("MRC_SEN4"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidSRMS5"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control18
        Return ctrl
    End Function

    Public Sub __DataBinding__control18(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(Container.DataItem("MRC_SEN5"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 80%;")
        ctrl.MaxLength = 6
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "main1")
        ctrl.Disabled = True
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtMIC1"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control19
        Return ctrl
    End Function

    Public Sub __DataBinding__control19(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputText = CType(sender, HtmlInputText)
        Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(Container.DataItem("MRC_MIC1"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 80%;")
        ctrl.MaxLength = 6
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "main2")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.Disabled = True
        ctrl.ID = "txtMIC2"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control20
        Return ctrl
    End Function

    Public Sub __DataBinding__control20(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputText = CType(sender, HtmlInputText)
        Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(Container.DataItem("MRC_MIC2"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 80%;")
        ctrl.MaxLength = 6
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "main3")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.Disabled = True
        ctrl.ID = "txtMIC3"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control21
        Return ctrl
    End Function

    Public Sub __DataBinding__control21(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputText = CType(sender, HtmlInputText)
        Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(Container.DataItem("MRC_MIC3"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 80%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "main4")
        ctrl.MaxLength = 6
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.Disabled = True
        ctrl.ID = "txtMIC4"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control22
        Return ctrl
    End Function

    Public Sub __DataBinding__control22(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputText = CType(sender, HtmlInputText)
        Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(Container.DataItem("MRC_MIC4"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = ""
        item.Text = "--Select--"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "S"
        item.Text = "Sensitive"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "R"
        item.Text = "Resistant"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "MS"
        item.Text = "Moderately Sensitive"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As HtmlSelect
        Dim ctrl As HtmlSelect = New HtmlSelect()
        ctrl.TemplateControl = Me
        ctrl.Disabled = True
        CType(ctrl, IAttributeAccessor).SetAttribute("onchange", "ChnageReadOnly(this.id,1);")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "main1 cmb1")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 100%;")
        ctrl.ID = "cmbSRMS1"
        Dim selectItem As ListItem = Me.__BuildControl__control24()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(selectItem)
        Dim sensitiveItem As ListItem = Me.__BuildControl__control25()
        parser.AddParsedSubObject(sensitiveItem)
        Dim resistantItem As ListItem = Me.__BuildControl__control26()
        parser.AddParsedSubObject(resistantItem)
        Dim moderateItem As ListItem = Me.__BuildControl__control27()
        parser.AddParsedSubObject(moderateItem)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control29() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = ""
        item.Text = "--Select--"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control30() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "S"
        item.Text = "Sensitive"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control31() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "R"
        item.Text = "Resistant"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control32() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "MS"
        item.Text = "Moderately Sensitive"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control28() As HtmlSelect
        Dim ctrl As HtmlSelect = New HtmlSelect()
        ctrl.TemplateControl = Me
        ctrl.Disabled = True
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "main2 cmb2")
        CType(ctrl, IAttributeAccessor).SetAttribute("onchange", "ChnageReadOnly(this.id,2);")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 100%;")
        ctrl.ID = "cmbSRMS2"
        Dim selectItem As ListItem = Me.__BuildControl__control29()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(selectItem)
        Dim sensitiveItem As ListItem = Me.__BuildControl__control30()
        parser.AddParsedSubObject(sensitiveItem)
        Dim resistantItem As ListItem = Me.__BuildControl__control31()
        parser.AddParsedSubObject(resistantItem)
        Dim moderateItem As ListItem = Me.__BuildControl__control32()
        parser.AddParsedSubObject(moderateItem)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control34() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = ""
        item.Text = "--Select--"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control35() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "S"
        item.Text = "Sensitive"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control36() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "R"
        item.Text = "Resistant"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control37() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "MS"
        item.Text = "Moderately Sensitive"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control33() As HtmlSelect
        Dim ctrl As HtmlSelect = New HtmlSelect()
        ctrl.TemplateControl = Me
        ctrl.Disabled = True
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "main3 cmb3")
        CType(ctrl, IAttributeAccessor).SetAttribute("onchange", "ChnageReadOnly(this.id,3);")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 100%;")
        ctrl.ID = "cmbSRMS3"
        Dim selectItem As ListItem = Me.__BuildControl__control34()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(selectItem)
        Dim sensitiveItem As ListItem = Me.__BuildControl__control35()
        parser.AddParsedSubObject(sensitiveItem)
        Dim resistantItem As ListItem = Me.__BuildControl__control36()
        parser.AddParsedSubObject(resistantItem)
        Dim moderateItem As ListItem = Me.__BuildControl__control37()
        parser.AddParsedSubObject(moderateItem)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control39() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = ""
        item.Text = "--Select--"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control40() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "S"
        item.Text = "Sensitive"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control41() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "R"
        item.Text = "Resistant"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control42() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "MS"
        item.Text = "Moderately Sensitive"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control38() As HtmlSelect
        Dim ctrl As HtmlSelect = New HtmlSelect()
        ctrl.TemplateControl = Me
        ctrl.Disabled = True
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "main4 cmb4")
        CType(ctrl, IAttributeAccessor).SetAttribute("onchange", "ChnageReadOnly(this.id,4);")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 100%;")
        ctrl.ID = "cmbSRMS4"
        Dim selectItem As ListItem = Me.__BuildControl__control39()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(selectItem)
        Dim sensitiveItem As ListItem = Me.__BuildControl__control40()
        parser.AddParsedSubObject(sensitiveItem)
        Dim resistantItem As ListItem = Me.__BuildControl__control41()
        parser.AddParsedSubObject(resistantItem)
        Dim moderateItem As ListItem = Me.__BuildControl__control42()
        parser.AddParsedSubObject(moderateItem)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control44() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = ""
        item.Text = "--Select--"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control45() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "+"
        item.Text = "+"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control46() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "++"
        item.Text = "++"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control47() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "+++"
        item.Text = "+++"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control43() As HtmlSelect
        Dim ctrl As HtmlSelect = New HtmlSelect()
        ctrl.TemplateControl = Me
        ctrl.Disabled = True
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "CommonSelect")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 100%;")
        ctrl.ID = "cmbSRMS5"
        Dim selectItem As ListItem = Me.__BuildControl__control44()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(selectItem)
        Dim onePlusItem As ListItem = Me.__BuildControl__control45()
        parser.AddParsedSubObject(onePlusItem)
        Dim twoPlusItem As ListItem = Me.__BuildControl__control46()
        parser.AddParsedSubObject(twoPlusItem)
        Dim threePlusItem As ListItem = Me.__BuildControl__control47()
        parser.AddParsedSubObject(threePlusItem)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control48() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        ctrl.TemplateControl = Me
        ctrl.Disabled = True
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event)")
        ctrl.MaxLength = 3
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "main1 zone1")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 80%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtZonIn1"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control48
        Return ctrl
    End Function

    Public Sub __DataBinding__control48(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputText = CType(sender, HtmlInputText)
        Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(If(IsDBNull(Container.DataItem("MRN_ZONE1")), "", If(Container.DataItem("MRN_ZONE1") = 0, "", Container.DataItem("MRN_ZONE1"))), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control49() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        ctrl.TemplateControl = Me
        ctrl.Disabled = True
        ctrl.MaxLength = 3
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event)")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "main2 zone2")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 80%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtZonIn2"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control49
        Return ctrl
    End Function

    Public Sub __DataBinding__control49(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputText = CType(sender, HtmlInputText)
        Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(If(Not IsDBNull(Container.DataItem("MRN_ZONE2")), If(Container.DataItem("MRN_ZONE2") = 0, "", Container.DataItem("MRN_ZONE2")), ""), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control50() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        ctrl.TemplateControl = Me
        ctrl.Disabled = True
        ctrl.MaxLength = 3
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event)")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "main3 zone3")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 80%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtZonIn3"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control50
        Return ctrl
    End Function

    Public Sub __DataBinding__control50(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputText = CType(sender, HtmlInputText)
        Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(If(Not IsDBNull(Container.DataItem("MRN_ZONE3")), If(Container.DataItem("MRN_ZONE3") = 0, "", Container.DataItem("MRN_ZONE3")), ""), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control51() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        ctrl.TemplateControl = Me
        ctrl.Disabled = True
        ctrl.MaxLength = 3
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event)")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "main4 zone4")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 80%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtZonIn4"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control51
        Return ctrl
    End Function

    Public Sub __DataBinding__control51(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputText = CType(sender, HtmlInputText)
        Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(If(Not IsDBNull(Container.DataItem("MRN_ZONE4")), If(Container.DataItem("MRN_ZONE4") = 0, "", Container.DataItem("MRN_ZONE4")), ""), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control53() As DataBoundLiteralControl
        Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(1, 1)
        ctrl.SetStaticString(0, vbCrLf & "                                                            ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control53
        Return ctrl
    End Function

    Public Sub __DataBind__control53(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(Container.DataItem("ANC_MINIMUM"), CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control52() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 100%; margin-left: 37%;")
        ctrl.ID = "lblMinZone"
        Dim minZoneLiteral As DataBoundLiteralControl = Me.__BuildControl__control53()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(minZoneLiteral)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control5(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            <tbody>" & vbCrLf & "                                                <tr >" & vbCrLf & "                                                    <td style=""width: 20%;"">" & vbCrLf & "                                                        "))
        Dim slnoLabel As HtmlGenericControl = Me.__BuildControl__control6()
        parser.AddParsedSubObject(slnoLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td style=""width: 20%; "">" & vbCrLf & "                                                        "))
        Dim antibioticsLabel As HtmlGenericControl = Me.__BuildControl__control8()
        parser.AddParsedSubObject(antibioticsLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        Dim antiCodeField As HtmlInputHidden = Me.__BuildControl__control10()
        parser.AddParsedSubObject(antiCodeField)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        Dim saveField As HtmlInputHidden = Me.__BuildControl__control11()
        parser.AddParsedSubObject(saveField)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        Dim removeField As HtmlInputHidden = Me.__BuildControl__control12()
        parser.AddParsedSubObject(removeField)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        " & vbCrLf & "                                                        "))
        Dim editField As HtmlInputHidden = Me.__BuildControl__control13()
        parser.AddParsedSubObject(editField)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        Dim srms1Field As HtmlInputHidden = Me.__BuildControl__control14()
        parser.AddParsedSubObject(srms1Field)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        Dim srms2Field As HtmlInputHidden = Me.__BuildControl__control15()
        parser.AddParsedSubObject(srms2Field)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        Dim srms3Field As HtmlInputHidden = Me.__BuildControl__control16()
        parser.AddParsedSubObject(srms3Field)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        Dim srms4Field As HtmlInputHidden = Me.__BuildControl__control17()
        parser.AddParsedSubObject(srms4Field)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        Dim srms5Field As HtmlInputHidden = Me.__BuildControl__control18()
        parser.AddParsedSubObject(srms5Field)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td style=""width: 17%;"">" & vbCrLf & "                                                        "))
        Dim mic1Text As HtmlInputText = Me.__BuildControl__control19()
        parser.AddParsedSubObject(mic1Text)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td style=""width: 17%;"">" & vbCrLf & "                                                        "))
        Dim mic2Text As HtmlInputText = Me.__BuildControl__control20()
        parser.AddParsedSubObject(mic2Text)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td style=""width: 17%;"">" & vbCrLf & "                                                        "))
        Dim mic3Text As HtmlInputText = Me.__BuildControl__control21()
        parser.AddParsedSubObject(mic3Text)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td style=""width: 17%;"">" & vbCrLf & "                                                        "))
        Dim mic4Text As HtmlInputText = Me.__BuildControl__control22()
        parser.AddParsedSubObject(mic4Text)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td style=""width: 17%;"">" & vbCrLf & "                                                        "))
        Dim srms1Select As HtmlSelect = Me.__BuildControl__control23()
        parser.AddParsedSubObject(srms1Select)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td style=""width: 17%;"">" & vbCrLf & "                                                        "))
        Dim srms2Select As HtmlSelect = Me.__BuildControl__control28()
        parser.AddParsedSubObject(srms2Select)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td style=""width: 17%;"">" & vbCrLf & "                                                        "))
        Dim srms3Select As HtmlSelect = Me.__BuildControl__control33()
        parser.AddParsedSubObject(srms3Select)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td style=""width: 17%;"">" & vbCrLf & "                                                        "))
        Dim srms4Select As HtmlSelect = Me.__BuildControl__control38()
        parser.AddParsedSubObject(srms4Select)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td style=""width: 17%;"">" & vbCrLf & "                                                        "))
        Dim srms5Select As HtmlSelect = Me.__BuildControl__control43()
        parser.AddParsedSubObject(srms5Select)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td style=""width: 67%;"">" & vbCrLf & "                                                        "))
        Dim zone1Text As HtmlInputText = Me.__BuildControl__control48()
        parser.AddParsedSubObject(zone1Text)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td style=""width: 67%;"">" & vbCrLf & "                                                        "))
        Dim zone2Text As HtmlInputText = Me.__BuildControl__control49()
        parser.AddParsedSubObject(zone2Text)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td style=""width: 67%;"">" & vbCrLf & "                                                        "))
        Dim zone3Text As HtmlInputText = Me.__BuildControl__control50()
        parser.AddParsedSubObject(zone3Text)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td style=""width: 67%;"">" & vbCrLf & "                                                        "))
        Dim zone4Text As HtmlInputText = Me.__BuildControl__control51()
        parser.AddParsedSubObject(zone4Text)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td style=""width: 24%;"">" & vbCrLf & "                                                        "))
        Dim minZoneLabel As HtmlGenericControl = Me.__BuildControl__control52()
        parser.AddParsedSubObject(minZoneLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                </tr>" & vbCrLf & "                                            </tbody>" & vbCrLf & "                                        "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control54(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </table>" & vbCrLf & "                                        "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlReptAntiBioticsEntry() As Repeater
        Dim ctrl As Repeater = New Repeater()
        Me.ReptAntiBioticsEntry = ctrl
        ctrl.TemplateControl = Me
        ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control4))
        ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control5))
        ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control54))
        ctrl.ID = "ReptAntiBioticsEntry"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control56(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7630, 1704, True))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control58() As DataBoundLiteralControl
        Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                                        <tr>" & vbCrLf & "                                                            <td>" & vbCrLf & "                                                                ")
        ctrl.SetStaticString(1, vbCrLf & "                                                                ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control58
        Return ctrl
    End Function

    Public Sub __DataBind__control58(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(Container.DataItem("AntbioticsName"), CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control59() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        ctrl.ID = "hidantibioticsnames"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control59
        Return ctrl
    End Function

    Public Sub __DataBinding__control59(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(Container.DataItem("AntbioticsName"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control60() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        ctrl.ID = "hidantibioticscodes"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control60
        Return ctrl
    End Function

    Public Sub __DataBinding__control60(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(Container.DataItem("AntbioticsCode"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control61() As DataBoundLiteralControl
        Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td>" & vbCrLf & "                                                                ")
        ctrl.SetStaticString(1, vbCrLf & "                                                                ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control61
        Return ctrl
    End Function

    Public Sub __DataBind__control61(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(Container.DataItem("Doze"), CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control62() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        ctrl.ID = "hiddoze"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control62
        Return ctrl
    End Function

    Public Sub __DataBinding__control62(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(Container.DataItem("Doze"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control63() As DataBoundLiteralControl
        Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td>" & vbCrLf & "                                                                ")
        ctrl.SetStaticString(1, vbCrLf & "                                                                ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control63
        Return ctrl
    End Function

    Public Sub __DataBind__control63(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(Container.DataItem("Duration"), CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control64() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        ctrl.ID = "hidduration"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control64
        Return ctrl
    End Function

    Public Sub __DataBinding__control64(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(Container.DataItem("Duration"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control65() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        ctrl.ID = "hidItemSlno"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control65
        Return ctrl
    End Function

    Public Sub __DataBinding__control65(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(Container.ItemIndex + 1, CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control66() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        ctrl.ID = "hidSaved"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control66
        Return ctrl
    End Function

    Public Sub __DataBinding__control66(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(Container.DataItem("Saved"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control67() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        ctrl.ID = "hidRemoved"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control67
        Return ctrl
    End Function

    Public Sub __DataBinding__control67(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(Container.DataItem("Removed"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control68() As ImageButton
        Dim ctrl As ImageButton = New ImageButton()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ImageUrl = "../Img/Edit.png"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 2px; cursor: pointer;" & vbCrLf & "                                                                    margin-top: 0px;")
        ctrl.CommandName = "EditItem"
        ctrl.CssClass = "NewButton Edit"
        ctrl.ID = "imgEdit"
        ctrl.ToolTip = "Edit Item"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control68
        Return ctrl
    End Function

    Public Sub __DataBinding__control68(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As ImageButton = CType(sender, ImageButton)
        Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.CommandArgument = Convert.ToString(Container.ItemIndex + 1, CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control69() As ImageButton
        Dim ctrl As ImageButton = New ImageButton()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ImageUrl = "../Img/Clear.png"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 2px; cursor: pointer;" & vbCrLf & "                                                                    margin-top: 0px;")
        ctrl.CommandName = "DeleteItem"
        ctrl.CssClass = "NewButton"
        ctrl.ID = "imgDelete"
        ctrl.ToolTip = "Delete Item"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control69
        Return ctrl
    End Function

    Public Sub __DataBinding__control69(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As ImageButton = CType(sender, ImageButton)
        Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.CommandArgument = Convert.ToString(Container.ItemIndex + 1, CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control57(ByVal __ctrl As Control)
        Dim nameLiteral As DataBoundLiteralControl = Me.__BuildControl__control58()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(nameLiteral)
        Dim namesField As HtmlInputHidden = Me.__BuildControl__control59()
        parser.AddParsedSubObject(namesField)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
        Dim codesField As HtmlInputHidden = Me.__BuildControl__control60()
        parser.AddParsedSubObject(codesField)
        Dim dozeLiteral As DataBoundLiteralControl = Me.__BuildControl__control61()
        parser.AddParsedSubObject(dozeLiteral)
        Dim dozeField As HtmlInputHidden = Me.__BuildControl__control62()
        parser.AddParsedSubObject(dozeField)
        Dim durationLiteral As DataBoundLiteralControl = Me.__BuildControl__control63()
        parser.AddParsedSubObject(durationLiteral)
        Dim durationField As HtmlInputHidden = Me.__BuildControl__control64()
        parser.AddParsedSubObject(durationField)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td>" & vbCrLf & "                                                                "))
        Dim itemSlnoField As HtmlInputHidden = Me.__BuildControl__control65()
        parser.AddParsedSubObject(itemSlnoField)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
        Dim savedField As HtmlInputHidden = Me.__BuildControl__control66()
        parser.AddParsedSubObject(savedField)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
        Dim removedField As HtmlInputHidden = Me.__BuildControl__control67()
        parser.AddParsedSubObject(removedField)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
        Dim editButton As ImageButton = Me.__BuildControl__control68()
        parser.AddParsedSubObject(editButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td>" & vbCrLf & "                                                                "))
        Dim deleteButton As ImageButton = Me.__BuildControl__control69()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            </td>" & vbCrLf & "                                                        </tr>" & vbCrLf & "                                                    "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control71() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtantbioticsname"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "FooterAnti")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control72() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        ctrl.ID = "hidantbioticscode"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control73() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtdoze"
        ctrl.MaxLength = 20
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control74() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtduration"
        ctrl.MaxLength = 20
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control75() As ImageButton
        Dim ctrl As ImageButton = New ImageButton()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ImageUrl = "../Img/OK.png"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 2px")
        ctrl.CommandName = "AddRow"
        ctrl.CssClass = "NewButton ok"
        ctrl.ID = "imgAdd"
        ctrl.ToolTip = "Add Item"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control76() As ImageButton
        Dim ctrl As ImageButton = New ImageButton()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ImageUrl = "../Img/Clear.png"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 2px; cursor: pointer;")
        ctrl.CommandName = "ClearItem"
        ctrl.CssClass = "NewButton"
        ctrl.ID = "imgclear"
        ctrl.ToolTip = "Clear Item"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control70(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        <tr>" & vbCrLf & "                                                            <td>" & vbCrLf & "                                                                "))
        Dim antibioticsNameText As HtmlInputText = Me.__BuildControl__control71()
        parser.AddParsedSubObject(antibioticsNameText)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
        Dim antibioticsCodeField As HtmlInputHidden = Me.__BuildControl__control72()
        parser.AddParsedSubObject(antibioticsCodeField)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td>" & vbCrLf & "                                                                "))
        Dim dozeText As HtmlInputText = Me.__BuildControl__control73()
        parser.AddParsedSubObject(dozeText)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td>" & vbCrLf & "                                                                "))
        Dim durationText As HtmlInputText = Me.__BuildControl__control74()
        parser.AddParsedSubObject(durationText)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td>" & vbCrLf & "                                                                "))
        Dim addButton As ImageButton = Me.__BuildControl__control75()
        parser.AddParsedSubObject(addButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td>" & vbCrLf & "                                                                "))
        Dim clearButton As ImageButton = Me.__BuildControl__control76()
        parser.AddParsedSubObject(clearButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            </td>" & vbCrLf & "                                                        </tr>" & vbCrLf & "                                                        </table>" & vbCrLf & "                                                    "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlRptItemDetails() As Repeater
        Dim ctrl As Repeater = New Repeater()
        Me.RptItemDetails = ctrl
        ctrl.TemplateControl = Me
        ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control56))
        ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control57))
        ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control70))
        ctrl.ID = "RptItemDetails"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control55(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        Dim itemDetails As Repeater = Me.__BuildControlRptItemDetails()
        parser.AddParsedSubObject(itemDetails)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control78() As AsyncPostBackTrigger
        Dim trigger As AsyncPostBackTrigger = New AsyncPostBackTrigger()
        trigger.ControlID = "btnTempSave"
        trigger.EventName = "ServerClick"
        Return trigger
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control77(ByVal __ctrl As UpdatePanelTriggerCollection)
        Dim trigger As AsyncPostBackTrigger = Me.__BuildControl__control78()
        __ctrl.Add(trigger)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlupdAntiBiotics() As UpdatePanel
        Dim ctrl As UpdatePanel = New UpdatePanel()
        Me.updAntiBiotics = ctrl
        ctrl.TemplateControl = Me
        ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control55))
        ctrl.ID = "updAntiBiotics"
        Me.__BuildControl__control77(ctrl.Triggers)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkProvisionalResult() As CheckBox
        Dim ctrl As CheckBox = New CheckBox()
        Me.chkProvisionalResult = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Enabled = False
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "margin-left: 10px; font-weight: bold")
        ctrl.Text = "Provisional Result"
        ctrl.ID = "chkProvisionalResult"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkApproveResult() As CheckBox
        Dim ctrl As CheckBox = New CheckBox()
        Me.chkApproveResult = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Enabled = False
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "margin-left: 10px; font-weight: bold;")
        ctrl.Text = "Approve Result"
        ctrl.ID = "chkApproveResult"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkHideResult() As HtmlInputCheckBox
        Dim ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        Me.chkHideResult = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "chkHideResult"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 10px; font-weight: bold;")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnViewpreResult() As HtmlInputButton
        Dim ctrl As HtmlInputButton = New HtmlInputButton()
        Me.btnViewpreResult = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        ctrl.ID = "btnViewpreResult"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:100px;height:30px;")
        ctrl.Value = "View Previous"
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Click Here To View previous entered result in  same bill")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnSave() As HtmlInputButton
        Dim ctrl As HtmlInputButton = New HtmlInputButton()
        Me.btnSave = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        ctrl.ID = "btnSave"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:100px;height:30px;display: block")
        CType(ctrl, IAttributeAccessor).SetAttribute("accesskey", "S")
        ctrl.Value = "Save[Alt+S]"
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Click Here To Save")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton  eventSave")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnTempSave() As HtmlInputSubmit
        Dim ctrl As HtmlInputSubmit = New HtmlInputSubmit()
        Me.btnTempSave = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "btnTempSave"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "submit")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "height: 30px; width: 100px;display :none ")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnPrint() As HtmlInputButton
        Dim ctrl As HtmlInputButton = New HtmlInputButton()
        Me.btnPrint = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        ctrl.ID = "btnPrint"
        ctrl.Disabled = True
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:100px;height:30px;")
        ctrl.Value = "Print[Alt+P]"
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Click Here To Print Result")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton eventPreview")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnclose() As HtmlInputButton
        Dim ctrl As HtmlInputButton = New HtmlInputButton()
        Me.btnclose = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        ctrl.ID = "btnclose"
        CType(ctrl, IAttributeAccessor).SetAttribute("accesskey", "O")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:100px;height:30px;")
        ctrl.Value = "Close [Alt+O]"
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Click Here To Close Window")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton eventNew")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control3(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Dim modeField As HtmlInputHidden = Me.__BuildControlhdnMode()
        parser.AddParsedSubObject(modeField)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9334, 872, True))
        Dim patientIdDiv As HtmlGenericControl = Me.__BuildControlDivPtId()
        parser.AddParsedSubObject(patientIdDiv)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10206, 276, True))
        Dim patientNameDiv As HtmlGenericControl = Me.__BuildControlDivPtName()
        parser.AddParsedSubObject(patientNameDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td style=""width:30%;"">" & vbCrLf & "                              <div class=""bedshift_popup_txt1"">" & vbCrLf & "                                    Gender/Age</div>" & vbCrLf & "                                "))
        Dim patientAgeDiv As HtmlGenericControl = Me.__BuildControlDivPtAge()
        parser.AddParsedSubObject(patientAgeDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Dim patientTypeDiv As HtmlGenericControl = Me.__BuildControlDivPtype()
        parser.AddParsedSubObject(patientTypeDiv)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10482, 281, True))
        Dim billNoDiv As HtmlGenericControl = Me.__BuildControlDivBillNo()
        parser.AddParsedSubObject(billNoDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                              " & vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                   "))
        Dim sampleDiv As HtmlGenericControl = Me.__BuildControlDvSample()
        parser.AddParsedSubObject(sampleDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                       " & vbCrLf & "                                "))
        Dim sexField As HtmlInputHidden = Me.__BuildControlhidSex()
        parser.AddParsedSubObject(sexField)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Dim dayAgeField As HtmlInputHidden = Me.__BuildControlhidDayAge()
        parser.AddParsedSubObject(dayAgeField)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Dim monthAgeField As HtmlInputHidden = Me.__BuildControlhidMothAge()
        parser.AddParsedSubObject(monthAgeField)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Dim yearAgeField As HtmlInputHidden = Me.__BuildControlhidYearAge()
        parser.AddParsedSubObject(yearAgeField)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                 <div class=""bedshift_popup_txt1"">" & vbCrLf & "                                    Doctor</div>" & vbCrLf & "                                "))
        Dim doctorDiv As HtmlGenericControl = Me.__BuildControlDivDoctor()
        parser.AddParsedSubObject(doctorDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                       "))
        Dim patTypeDiv As HtmlGenericControl = Me.__BuildControlDivpatType()
        parser.AddParsedSubObject(patTypeDiv)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10763, 280, True))
        Dim billDateDiv As HtmlGenericControl = Me.__BuildControlDivBillDate()
        parser.AddParsedSubObject(billDateDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                               <div class=""bedshift_popup_txt1"">" & vbCrLf & "                                    Billed Hospital/Clinic</div>" & vbCrLf & "                                "))
        Dim hospitalClinicDiv As HtmlGenericControl = Me.__BuildControlDivHospitalClinic()
        parser.AddParsedSubObject(hospitalClinicDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
        Dim workListDiv As HtmlGenericControl = Me.__BuildControlDivworkList()
        parser.AddParsedSubObject(workListDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                     " & vbCrLf & "                    </table>" & vbCrLf & "                </div>" & vbCrLf & "          " & vbCrLf & "                "))
        Dim bmcCountField As HtmlInputHidden = Me.__BuildControlHidBmcCnt()
        parser.AddParsedSubObject(bmcCountField)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        Dim bmcSlnoField As HtmlInputHidden = Me.__BuildControlHidBmcSlno()
        parser.AddParsedSubObject(bmcSlnoField)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        Dim rpcSlnoField As HtmlInputHidden = Me.__BuildControlhidRPC_SLNO()
        parser.AddParsedSubObject(rpcSlnoField)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        Dim pdCodeField As HtmlInputHidden = Me.__BuildControlHidPD_CODE()
        parser.AddParsedSubObject(pdCodeField)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        Dim mrcSlnoField As HtmlInputHidden = Me.__BuildControlHIDMrcSlno()
        parser.AddParsedSubObject(mrcSlnoField)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(11043, 318, True))
        Dim procedureLabel As HtmlGenericControl = Me.__BuildControllblProcedure()
        parser.AddParsedSubObject(procedureLabel)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(11361, 1259, True))
        Dim labNoText As HtmlInputText = Me.__BuildControltxtLabNo()
        parser.AddParsedSubObject(labNoText)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""width: 15%"">" & vbCrLf & "                                                <span>Site</span>" & vbCrLf & "                                                "))
        Dim siteText As HtmlInputText = Me.__BuildControltxtSite()
        parser.AddParsedSubObject(siteText)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""width: 21%"">" & vbCrLf & "                                                <span>Date Of Receipt</span>" & vbCrLf & "                                                "))
        Dim receiptDateText As HtmlInputText = Me.__BuildControltxtRecptDate()
        parser.AddParsedSubObject(receiptDateText)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""width: 20%"">" & vbCrLf & "                                                   <span>Specimen</span>" & vbCrLf & "                                                "))
        Dim specimenText As HtmlInputText = Me.__BuildControltxtSpecimen()
        parser.AddParsedSubObject(specimenText)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim specimenField As HtmlInputHidden = Me.__BuildControlhidSpecimen()
        parser.AddParsedSubObject(specimenField)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                              <td style=""width: 20%"">" & vbCrLf & "                                                     <span>Investigation</span>" & vbCrLf & "                                                "))
        Dim investigationText As HtmlInputText = Me.__BuildControltxtInvestigation()
        parser.AddParsedSubObject(investigationText)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim investigationField As HtmlInputHidden = Me.__BuildControlhidInvestigation()
        parser.AddParsedSubObject(investigationField)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(12620, 617, True))
        Dim clinicalDetailsText As HtmlTextArea = Me.__BuildControltxtClDetails()
        parser.AddParsedSubObject(clinicalDetailsText)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(13237, 397, True))
        Dim diagnosisText As HtmlTextArea = Me.__BuildControltxtDiagnosis()
        parser.AddParsedSubObject(diagnosisText)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                           </td>" & vbCrLf & "                                           <td>" & vbCrLf & "                                                  <span> Smear/Deposit</span>" & vbCrLf & "                                                   "))
        Dim smearText As HtmlInputText = Me.__BuildControltxtSmearOrDeposit()
        parser.AddParsedSubObject(smearText)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                               <br />" & vbCrLf & "                                               <div style=""padding-top:4px;"">" & vbCrLf & "                                                 "))
        Dim centralLineCheck As HtmlInputCheckBox = Me.__BuildControlchkCentrlLine()
        parser.AddParsedSubObject(centralLineCheck)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        <label for=""chkCentrlLine"">" & vbCrLf & "                                            Central Line</label>" & vbCrLf & "                                                   "))
        Dim infectionCheck As HtmlInputCheckBox = Me.__BuildControlchkNosoInfection()
        parser.AddParsedSubObject(infectionCheck)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(13634, 606, True))
        Dim collectionDateText As HtmlInputText = Me.__BuildControltxtDateCol()
        parser.AddParsedSubObject(collectionDateText)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(14240, 1299, True))
        Dim organ1Text As HtmlInputText = Me.__BuildControltxtOrgan1()
        parser.AddParsedSubObject(organ1Text)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        Dim organ1Field As HtmlInputHidden = Me.__BuildControlhidOrgan1()
        parser.AddParsedSubObject(organ1Field)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""width: 45%"">" & vbCrLf & "                                                1.&nbsp;&nbsp;"))
        Dim growth1Text As HtmlInputText = Me.__BuildControltxtGroth1()
        parser.AddParsedSubObject(growth1Text)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        Dim growth1Field As HtmlInputHidden = Me.__BuildControlhidGroth1()
        parser.AddParsedSubObject(growth1Field)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(15539, 277, True))
        Dim organ2Text As HtmlInputText = Me.__BuildControltxtOrgan2()
        parser.AddParsedSubObject(organ2Text)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        Dim organ2Field As HtmlInputHidden = Me.__BuildControlhidOrgan2()
        parser.AddParsedSubObject(organ2Field)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""width: 45%"">" & vbCrLf & "                                                2.&nbsp;&nbsp;"))
        Dim growth2Text As HtmlInputText = Me.__BuildControltxtGroth2()
        parser.AddParsedSubObject(growth2Text)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        Dim growth2Field As HtmlInputHidden = Me.__BuildControlhidGroth2()
        parser.AddParsedSubObject(growth2Field)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(15816, 277, True))
        Dim organ3Text As HtmlInputText = Me.__BuildControltxtOrgan3()
        parser.AddParsedSubObject(organ3Text)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        Dim organ3Field As HtmlInputHidden = Me.__BuildControlhidOrgan3()
        parser.AddParsedSubObject(organ3Field)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""width: 45%"">" & vbCrLf & "                                                3.&nbsp;&nbsp;"))
        Dim growth3Text As HtmlInputText = Me.__BuildControltxtGroth3()
        parser.AddParsedSubObject(growth3Text)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        Dim growth3Field As HtmlInputHidden = Me.__BuildControlhidGroth3()
        parser.AddParsedSubObject(growth3Field)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(16093, 277, True))
        Dim organ4Text As HtmlInputText = Me.__BuildControltxtOrgan4()
        parser.AddParsedSubObject(organ4Text)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        Dim organ4Field As HtmlInputHidden = Me.__BuildControlhidOrgan4()
        parser.AddParsedSubObject(organ4Field)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""width: 45%"">" & vbCrLf & "                                                4.&nbsp;&nbsp;"))
        Dim growth4Text As HtmlInputText = Me.__BuildControltxtGroth4()
        parser.AddParsedSubObject(growth4Text)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        Dim growth4Field As HtmlInputHidden = Me.__BuildControlhidGroth4()
        parser.AddParsedSubObject(growth4Field)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(16370, 589, True))
        Dim commentsText As HtmlTextArea = Me.__BuildControltxtComments()
        parser.AddParsedSubObject(commentsText)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(16959, 289, True))
        Dim doneByText As HtmlInputText = Me.__BuildControltxtDoneBy()
        parser.AddParsedSubObject(doneByText)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim doneByField As HtmlInputHidden = Me.__BuildControlHidDoneby()
        parser.AddParsedSubObject(doneByField)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(17248, 384, True))
        Dim antibioticsEntry As Repeater = Me.__BuildControlReptAntiBioticsEntry()
        parser.AddParsedSubObject(antibioticsEntry)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(17632, 577, True))
        Dim antibioticsPanel As UpdatePanel = Me.__BuildControlupdAntiBiotics()
        parser.AddParsedSubObject(antibioticsPanel)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(18209, 612, True))
        Dim provisionalCheck As CheckBox = Me.__BuildControlchkProvisionalResult()
        parser.AddParsedSubObject(provisionalCheck)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                             "))
        Dim approveCheck As CheckBox = Me.__BuildControlchkApproveResult()
        parser.AddParsedSubObject(approveCheck)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Dim hideResultCheck As HtmlInputCheckBox = Me.__BuildControlchkHideResult()
        parser.AddParsedSubObject(hideResultCheck)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(18821, 626, True))
        Dim viewPreviousButton As HtmlInputButton = Me.__BuildControlbtnViewpreResult()
        parser.AddParsedSubObject(viewPreviousButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td >" & vbCrLf & "                 "))
        Dim saveButton As HtmlInputButton = Me.__BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf & "                            "))
        Dim tempSaveButton As HtmlInputSubmit = Me.__BuildControlbtnTempSave()
        parser.AddParsedSubObject(tempSaveButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td >" & vbCrLf & "                   "))
        Dim printButton As HtmlInputButton = Me.__BuildControlbtnPrint()
        parser.AddParsedSubObject(printButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td >" & vbCrLf & "                        "))
        Dim closeButton As HtmlInputButton = Me.__BuildControlbtnclose()
        parser.AddParsedSubObject(closeButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                   " & vbCrLf & "                  " & vbCrLf & "                   " & vbCrLf & "                </tr>" & vbCrLf & "            </table>" & vbCrLf & "                        </div>" & vbCrLf & "               " & vbCrLf & "                </div>" & vbCrLf & "            </div>" & vbCrLf & "        "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlupdMessage() As UpdatePanel
        Dim ctrl As UpdatePanel = New UpdatePanel()
        Me.updMessage = ctrl
        ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control3))
        ctrl.ID = "updMessage"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDischargeRequest() As HtmlForm
        Dim ctrl As HtmlForm = New HtmlForm()
        Me.DischargeRequest = ctrl
        ctrl.ID = "DischargeRequest"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Dim scriptManager As ScriptManager = Me.__BuildControlScriptManager1()
        parser.AddParsedSubObject(scriptManager)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "             "))
        Dim loadProgress As UpdateProgress = Me.__BuildControldivLoadMessage()
        parser.AddParsedSubObject(loadProgress)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "    "))
        Dim messagePanel As UpdatePanel = Me.__BuildControlupdMessage()
        parser.AddParsedSubObject(messagePanel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <!--SummaryDiv""-->" & vbCrLf & "    "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As labresult_cultureandsensitivityresultentry_aspx)
        Me.InitializeCulture()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(19447, 35625, True))
        Dim form As HtmlForm = Me.__BuildControlDischargeRequest()
        parser.AddParsedSubObject(form)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
        Me.Request.ValidateInput()
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -1457782559
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
