Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain

Partial Class EMR_AccidentRegWoundCertificate
    Inherits System.Web.UI.Page


    ''' <summary>
    ''' Fills the certificate form from the stored record for this patient, visit and doctor. For
    ''' outpatients ("OP") the visit key is the VisitNo query value; any other OPIP value, including
    ''' a missing one, uses IpNo. Dates are written in the same invariant patterns that
    ''' SaveAccidentregWound parses back, so a loaded record can be saved again unchanged.
    ''' </summary>
    Private Sub LoadData()

        Dim objBLL As New AccidentRegWoundCertificateBLL()
        Dim objDto As New AccidentRegWoundCertificateDto()
        Try
            Dim VisitNo As String
            If Request("OPIP") = "OP" Then
                VisitNo = Request("VisitNo")
            Else
                VisitNo = Request("IpNo")
            End If
            objDto = objBLL.LoadAccidentRegWoundCert(Request("Pt_No"), VisitNo, Request("DoCode"), Request("OPIP"))

            ' With no stored record, every control keeps whatever it was rendered with, and
            ' hidDataExist is not set.
            If IsNothing(objDto) Then Exit Sub
            With objDto

                ' hidArSlno keeps the record's serial key in a hidden field across postbacks,
                ' because approval and approval cancel identify the record by it.
                hidArSlno.Value = .ArSlno
                txtWCNo.Value = .WCNo
                txtDOI.Value = .DOI.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
                ' The invariant culture keeps the AM/PM marker and separators fixed whatever the
                ' server culture is, so the round trip works; for example 14:05:09 is shown as
                ' 02:05:09 PM.
                txtDTExam.Value = .DTExam.ToString("dd/MM/yyyy hh:mm:ss tt", Globalization.CultureInfo.InvariantCulture)
                txtIdf1.Value = .Idf1
                txtIdf2.Value = .Idf2
                txtWhomBRT.Value = .WhomBRT
                txtCause.Value = .Cause
                txtClinicalInj.Value = .ClinicalInj
                txtInvgst.Value = .Invgst
                txtInjuryOpinion.Value = .InjuryOpinion
                txtMedOfficer.Value = .MedOfficer
                hidMedDocode.Value = .Med_Docode
                txtIssuedTo.Value = .IssuedTo
                txtReqNo.Value = .ReqNo
                txtstation.Value = .station
                txtSheets.Value = .Sheets
                ' Exactly one radio of each yes/no pair is checked, so the save side can read the
                ' flag from the Yes button alone.
                If .Dying = True Then
                    OPtDyingNo.Checked = False
                    OPtDyingYes.Checked = True
                Else
                    OPtDyingNo.Checked = True
                    OPtDyingYes.Checked = False
                End If
                ' The police-station box is editable only when police involvement is Yes.
                If .police = True Then
                    optpoliceNo.Checked = False
                    optpoliceyes.Checked = True
                    txtpolicestation.Disabled = False
                Else
                    txtpolicestation.Disabled = True
                    optpoliceyes.Checked = False
                    optpoliceNo.Checked = True
                End If
                txtpolicerptno.Value = .policerptno
                txtpolicestation.Value = .policestation

                ' Date.MinValue is treated as "no date stored", so the box stays empty instead of
                ' showing the minimum date. The same test is used for the admission and discharge
                ' dates below.
                If .InfoDate <> Date.MinValue Then txtInfoDate.Value = .InfoDate.ToString("dd/MM/yyyy hh:mm:ss tt", Globalization.CultureInfo.InvariantCulture)
                ' When PM inform is No, the place text is not shown in the disabled box. It goes,
                ' trimmed, into hdnInformedPolice for client script instead.
                If .PMInform = True Then
                    OptPMInformNo.Checked = False
                    OptPMInformYes.Checked = True
                    txtPMInformPlace.Disabled = False
                    txtPMInformPlace.Value = .PMInformPlace
                Else
                    OptPMInformYes.Checked = False
                    OptPMInformNo.Checked = True
                    txtPMInformPlace.Disabled = True
                    hdnInformedPolice.Value = .PMInformPlace.Trim()
                End If
                txtHowPoliceInformed.Value = .HowPoliceInformed
                txtAccePlace.Value = .AccePlace
                txtDisCondition.Value = .DisCondition
                txtdiagnosis.Value = .diagnosis
                txtWponorPoisn.Value = .WponorPoisn
                txtRemarks.Value = .Remarks
                cmbNatureInjuri.Text = .NatureInjuri
                If .AdmDate <> Date.MinValue Then txtAdmDate.Value = .AdmDate.ToString("dd/MM/yyyy hh:mm:ss tt", Globalization.CultureInfo.InvariantCulture)
                If .DisDate <> Date.MinValue Then txtDisDate.Value = .DisDate.ToString("dd/MM/yyyy hh:mm:ss tt", Globalization.CultureInfo.InvariantCulture)
                CmbPayType.Text = .PayType
                txtPayNo.Value = .PayNo
                txtApprove.Value = .ApproveDocname
                hdnApprove.Value = .ApproveDocode
                ' Page_Load reads this hidden value on every later postback ("Y" means a record
                ' exists) to decide which buttons and controls to enable.
                hidDataExist.Value = .DataExist
                ' ChangeLbl is queued only when a record was loaded.
                RunScript("ChangeLbl();", True)
            End With
        Catch ex As Exception
            ' Failures are logged with the method name, the message and the raw URL, and nothing
            ' is shown to the user. Controls set before the failure keep their values.
            Dim genFun As New GenFunction()
            genFun.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Resets every entry control to empty and each yes/no pair to its No option. Hidden keys such
    ''' as hidArSlno, hidMedDocode and the approval fields are left as they are.
    ''' </summary>
    Private Sub ClrScr()
        txtWCNo.Value = String.Empty
        txtDOI.Value = String.Empty
        txtDTExam.Value = String.Empty
        txtIdf1.Value = String.Empty
        txtIdf2.Value = String.Empty
        txtWhomBRT.Value = String.Empty
        txtCause.Value = String.Empty
        txtClinicalInj.Value = String.Empty
        txtInvgst.Value = String.Empty
        txtInjuryOpinion.Value = String.Empty
        txtMedOfficer.Value = String.Empty
        txtIssuedTo.Value = String.Empty
        txtReqNo.Value = String.Empty
        txtstation.Value = String.Empty
        txtSheets.Value = String.Empty
        OPtDyingNo.Value = True
        optpoliceNo.Value = True
        txtpolicestation.Value = String.Empty
        txtInfoDate.Value = String.Empty
        txtHowPoliceInformed.Value = String.Empty
        OptPMInformNo.Value = True
        txtPMInformPlace.Value = String.Empty
        txtAccePlace.Value = String.Empty
        txtDisCondition.Value = String.Empty
        txtdiagnosis.Value = String.Empty
        txtWponorPoisn.Value = String.Empty
        txtRemarks.Value = String.Empty
        cmbNatureInjuri.Text = String.Empty
        txtAdmDate.Value = String.Empty
        txtDisDate.Value = String.Empty
        CmbPayType.Text = String.Empty
        txtPayNo.Value = String.Empty

    End Sub

    ''' <summary>
    ''' The save runs first so its success or error message is queued before the page setup scripts.
    ''' The tabs, date pickers and controls are then set up again on the re-rendered page.
    ''' </summary>
    Protected Sub btnSave_ServerClick(sender As Object, e As EventArgs) Handles btnSave.ServerClick

        SaveAccidentregWound()
        RunScript("$('#tabs').tabs();DrawDatePicker();Setwindow();EnableCntrls();", True)
        If Request("OPIP") = "OP" Then
            ' JavaScriptStringEncode escapes quotes and backslashes in the query value, so it
            ' stays inside the single-quoted literal passed to DatePickSetting. Outpatients use
            ' VisitDate; all other cases use AdmitDate.
            RunScript("DatePickSetting('" & HttpUtility.JavaScriptStringEncode(Request("VisitDate")) & "');", True)
        Else
            RunScript("DatePickSetting('" & HttpUtility.JavaScriptStringEncode(Request("AdmitDate")) & "');", True)
        End If

    End Sub

    ''' <summary>
    ''' Queues a client script block for the response. With addScriptTag set, the script is wrapped
    ''' so it runs on document ready. Without it, the script runs inline where the block is emitted.
    ''' </summary>
    Private Sub RunScript(Script As String, Optional addScriptTag As Boolean = False)
        If (addScriptTag = True) Then
            Script = "$(document).ready(function() {   " & Script & "});"
        End If
        ' RegisterClientScriptBlock skips a block whose type and key were already registered. The
        ' key combines the current second with a random number so that several blocks queued in
        ' one request are kept separately.
        ScriptManager.RegisterClientScriptBlock(Me, Me.[GetType](), DateTime.Now.ToString("yyyyMMddHHmmss") & CStr(Rnd(1500)), Script, True)

    End Sub

    ''' <summary>
    ''' Page_Load runs before any button handler in the same postback, so the scripts it queues come
    ''' before the handler's own scripts.
    ''' </summary>
    Protected Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' The session check and the initial load happen only on the first request. On postbacks
        ' the controls keep their posted values.
        If Not IsPostBack Then

            Dim genFun As New GenFunction()
            genFun.CheckSession()
            LoadData()
        End If
        ' This runs on every request, because the hidden fields survive postbacks. A non-empty
        ' approving doctor code locks the form; an existing but unapproved record stays editable.
        If hidDataExist.Value = "Y" Then
            RunScript("EnableBtn();", True)
            If hdnApprove.Value <> "" Then
                RunScript("DisableCntrls();", True)

            Else
                RunScript("EnableCntrls();", True)
            End If
        End If
        ' Users without the approval-cancel right get the .Apprcan elements hidden on the client.
        ' SaveApproveCancel repeats this check on the server.
        If Not LoadSpecificRights() Then
            RunScript("$('.Apprcan').css('display', 'none');", True)
        End If
    End Sub

    ''' <summary>
    ''' Builds a DTO from the posted controls and the query-string keys, then saves it through the
    ''' business layer.
    ''' </summary>
    Private Sub SaveAccidentregWound()

        Dim objBll As New AccidentRegWoundCertificateBLL()
        Dim objdto As New AccidentRegWoundCertificateDto()
        Dim genFun As New GenFunction()

        Try
            With objdto
                .WCNo = txtWCNo.Value
                ' ConvertToDate is given the text, the DTO date and the pattern that LoadData
                ' writes. The date of injury and the examination time are converted without an
                ' emptiness check.
                genFun.ConvertToDate(txtDOI.Value, .DOI, "dd/MM/yyyy")
                genFun.ConvertToDate(txtDTExam.Value, .DTExam, "dd/MM/yyyy hh:mm:ss tt")
                .Idf1 = txtIdf1.Value
                .Idf2 = txtIdf2.Value
                .WhomBRT = txtWhomBRT.Value
                .Cause = txtCause.Value
                .ClinicalInj = txtClinicalInj.Value
                .Invgst = txtInvgst.Value
                .InjuryOpinion = txtInjuryOpinion.Value
                .MedOfficer = txtMedOfficer.Value
                .Med_Docode = hidMedDocode.Value
                .IssuedTo = txtIssuedTo.Value
                .ReqNo = txtReqNo.Value
                .station = txtstation.Value
                .Sheets = txtSheets.Value
                .HowPoliceInformed = txtHowPoliceInformed.Value
                ' Each flag is taken from the Yes radio alone. This relies on LoadData and ClrScr
                ' keeping exactly one radio of each pair checked.
                .Dying = IIf(OPtDyingYes.Checked = True, True, False)
                .police = IIf(optpoliceyes.Checked = True, True, False)
                .policerptno = txtpolicerptno.Value
                .policestation = txtpolicestation.Value
                ' The info, admission and discharge dates are converted only when the box has
                ' text. Otherwise the DTO keeps its default value, which LoadData treats as "no
                ' date" when it equals Date.MinValue.
                If txtInfoDate.Value <> "" Then
                    genFun.ConvertToDate(txtInfoDate.Value, .InfoDate, "dd/MM/yyyy hh:mm:ss tt")
                End If

                .PMInform = IIf(OptPMInformYes.Checked = True, True, False)
                .PMInformPlace = txtPMInformPlace.Value
                .AccePlace = txtAccePlace.Value
                .DisCondition = txtDisCondition.Value
                .diagnosis = txtdiagnosis.Value
                .WponorPoisn = txtWponorPoisn.Value
                .Remarks = txtRemarks.Value
                .NatureInjuri = cmbNatureInjuri.Text
                If txtAdmDate.Value <> "" Then
                    genFun.ConvertToDate(txtAdmDate.Value, .AdmDate, "dd/MM/yyyy hh:mm:ss tt")
                End If

                If txtDisDate.Value <> "" Then
                    genFun.ConvertToDate(txtDisDate.Value, .DisDate, "dd/MM/yyyy hh:mm:ss tt")
                End If

                .PayType = CmbPayType.Text
                .PayNo = txtPayNo.Value
                .PtNo = Request("Pt_No")
                .DoCode = Request("DoCode")
                .OPIP = Request("OPIP")
                ' The visit key follows the same OP/IpNo rule as LoadData, so the save targets the
                ' record the page loaded.
                If Request("OPIP") = "OP" Then
                    .VscIpNo = Request("VisitNo")
                Else
                    .VscIpNo = Request("IpNo")
                End If
                .ApproveDocname = txtApprove.Value
                .ApproveDocode = hdnApprove.Value
            End With

            ' On success the record is marked as existing and then reloaded. The reload refreshes
            ' hidArSlno and the other stored values, so a later approval on this page finds the
            ' record.
            If objBll.SaveAccidentReg(objdto) Then

                hidDataExist.Value = "Y"
                RunScript("ShowSuccess('Data updated successfully');", True)
                RunScript("EnableBtn();", True)
                LoadData()
            Else
                RunScript("ShowError('Error','Failed to save Data');", True)
            End If

        Catch ex As Exception
            ' A thrown exception shows the same message as a failed save and is also logged.
            RunScript("ShowError('Error','Failed to save Data');", True)
            genFun.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try

    End Sub

    ''' <summary>
    ''' Saves the police intimation letter for the current patient, visit and doctor. The reference
    ''' number is required; a blank or whitespace-only one stops the save with an info message.
    ''' </summary>
    Private Sub SavePoliceIntimation()
        Dim objBll As New AccidentRegWoundCertificateBLL()
        Dim objPIDto As New PoliceIntimationDto()
        Dim genFun As New GenFunction()

        Try
            If Trim(txtPIref.Value) = "" Then
                RunScript("ShowError('Info','Reference cannot be null');", True)
                Exit Sub
            End If
            With objPIDto
                .PIPtNo = Request("Pt_No")
                .PIDoCode = Request("DoCode")
                If Request("OPIP") = "OP" Then
                    .PIVscIpNo = Request("VisitNo")
                Else
                    .PIVscIpNo = Request("IpNo")
                End If
                .PIrefno = txtPIref.Value
                .PIto = txtPIto.Value
                ' The intimation date is converted unconditionally, using the same 12-hour
                ' invariant pattern that LoadPoliceIntimation writes.
                genFun.ConvertToDate(txtDate.Value, .PIdate, "dd/MM/yyyy hh:mm:ss tt")
                ' The two data values and the selected option come from hidden fields that client
                ' script fills, not from the option radios directly.
                .PIdata1 = hiddata1.Value
                .PIdata2 = hiddata2.Value
                .PIoption = hidoptionval.Value

            End With

            If objBll.SavePoliceIntimation(objPIDto) Then
                RunScript("ShowSuccess('Data updated successfully');", True)
                ' The print button is enabled only after a successful save.
                RunScript("$('#btnPIprint').removeAttr('disabled');", True)
            Else
                RunScript("ShowError('Error','Failed to save Data');", True)
            End If
        Catch ex As Exception
            RunScript("ShowError('Error','Failed to save Data');", True)
            genFun.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the stored police intimation, if any, into the intimation panel, using the same
    ''' outpatient/inpatient visit-key rule as LoadData.
    ''' </summary>
    Private Sub LoadPoliceIntimation()

        Dim objBll As New AccidentRegWoundCertificateBLL()
        Dim objPIDto As New PoliceIntimationDto()
        Dim genFun As New GenFunction()
        Dim VisitNo As String = ""
        Try
            If Request("OPIP") = "OP" Then
                VisitNo = Request("VisitNo")
            Else
                VisitNo = Request("IpNo")
            End If
            objPIDto = objBll.LoadPoliceIntimation(Request("Pt_No"), VisitNo, Request("DoCode"))
            If IsNothing(objPIDto) Then Exit Sub

            With objPIDto

                txtPIref.Value = .PIrefno
                txtPIto.Value = .PIto
                txtDate.Value = .PIdate.ToString("dd/MM/yyyy hh:mm:ss tt", Globalization.CultureInfo.InvariantCulture)
                hiddata1.Value = .PIdata1
                hiddata2.Value = .PIdata2
                hidoptionval.Value = .PIoption
                ' Val reads the leading number of the stored option text, so "3" checks optPI3. A
                ' value that is non-numeric, empty or outside 1 to 8 gives no match, and no option
                ' radio is checked.
                If Val(.PIoption) = 1 Then
                    optPI1.Checked = True
                ElseIf Val(.PIoption) = 2 Then
                    optPI2.Checked = True
                ElseIf Val(.PIoption) = 3 Then
                    optPI3.Checked = True
                ElseIf Val(.PIoption) = 4 Then
                    optPI4.Checked = True
                ElseIf Val(.PIoption) = 5 Then
                    optPI5.Checked = True
                ElseIf Val(.PIoption) = 6 Then
                    optPI6.Checked = True
                ElseIf Val(.PIoption) = 7 Then
                    optPI7.Checked = True
                ElseIf Val(.PIoption) = 8 Then
                    optPI8.Checked = True
                End If
                ' Printing is offered only when a non-blank reference was loaded.
                If Trim(txtPIref.Value) <> "" Then
                    RunScript("$('#btnPIprint').removeAttr('disabled');", True)
                End If
                ' LoadOptData is queued without the document-ready wrapper, so it runs inline
                ' where the block is emitted.
                RunScript("LoadOptData();", False)
            End With
        Catch ex As Exception
            genFun.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the intimation data, then sets the client up again and shows the intimation panel,
    ''' which re-rendering would otherwise leave hidden.
    ''' </summary>
    Protected Sub btnPILoad_ServerClick(sender As Object, e As EventArgs) Handles btnPILoad.ServerClick
        LoadPoliceIntimation()
        RunScript("$('#tabs').tabs();DrawDatePicker();Setwindow();$('#divPlInti').show();EnableCntrls();", True)
        If Request("OPIP") = "OP" Then
            RunScript("DatePickSetting('" & HttpUtility.JavaScriptStringEncode(Request("VisitDate")) & "');", True)
        Else
            RunScript("DatePickSetting('" & HttpUtility.JavaScriptStringEncode(Request("AdmitDate")) & "');", True)
        End If
    End Sub

    ''' <summary>
    ''' Saves the intimation, then shows the panel again and re-runs LoadOptData so the client
    ''' reflects the posted option values.
    ''' </summary>
    Protected Sub btnPisave_ServerClick(sender As Object, e As EventArgs) Handles btnPisave.ServerClick
        SavePoliceIntimation()
        RunScript("$('#tabs').tabs();DrawDatePicker();Setwindow();$('#divPlInti').show();LoadOptData();EnableCntrls();", True)
        If Request("OPIP") = "OP" Then
            RunScript("DatePickSetting('" & HttpUtility.JavaScriptStringEncode(Request("VisitDate")) & "');", True)
        Else
            RunScript("DatePickSetting('" & HttpUtility.JavaScriptStringEncode(Request("AdmitDate")) & "');", True)
        End If
    End Sub

    ''' <summary>
    ''' Approval needs both the displayed doctor name and the hidden doctor code. If either is
    ''' empty, an error is shown and the controls stay editable. Otherwise the approval is saved and
    ''' the controls are disabled.
    ''' </summary>
    Protected Sub btnApprove_ServerClick(sender As Object, e As EventArgs) Handles btnApprove.ServerClick

        If txtApprove.Value = "" Or hdnApprove.Value = "" Then
            RunScript("ShowError('Error','Select valid doctor');", True)
            RunScript("$('#tabs').tabs();DrawDatePicker();Setwindow();EnableCntrls();", True)
            If Request("OPIP") = "OP" Then
                RunScript("DatePickSetting('" & HttpUtility.JavaScriptStringEncode(Request("VisitDate")) & "');", True)
            Else
                RunScript("DatePickSetting('" & HttpUtility.JavaScriptStringEncode(Request("AdmitDate")) & "');", True)
            End If
        Else
            SaveApprove()
            RunScript("$('#tabs').tabs();DrawDatePicker();Setwindow();DisableCntrls();", True)
            If Request("OPIP") = "OP" Then
                RunScript("DatePickSetting('" & HttpUtility.JavaScriptStringEncode(Request("VisitDate")) & "');", True)
            Else
                RunScript("DatePickSetting('" & HttpUtility.JavaScriptStringEncode(Request("AdmitDate")) & "');", True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' The record is identified by hidArSlno, and "Y" marks approval with an empty reason. On
    ''' failure no message is shown.
    ''' </summary>
    Private Sub SaveApprove()
        Dim objBll As New AccidentRegWoundCertificateBLL()
        If objBll.RegApproval(hidArSlno.Value, hdnApprove.Value, "Y", Request("Pt_No"), "") Then
            RunScript("ShowError('Info','Approved successfully');", True)
        End If

    End Sub

    ''' <summary>
    ''' The right is checked again on the server, so cancelling does not depend on the client hiding
    ''' the button. On success the approval fields are cleared, and a later Page_Load then enables
    ''' the controls because hdnApprove is empty.
    ''' </summary>
    Private Sub SaveApproveCancel()
        If Not LoadSpecificRights() Then Exit Sub
        Dim objBll As New AccidentRegWoundCertificateBLL()
        If objBll.RegApproval(hidArSlno.Value, hdnApprove.Value, "N", Request("Pt_No"), txtReason.Value) Then
            txtApprove.Value = ""
            hdnApprove.Value = ""
            txtReason.Value = ""
            RunScript("ShowError('Info','Approve is cancelled');", True)
        End If
    End Sub

    ''' <summary>
    ''' An empty reason gives an error. The form is then locked again and btnAppCancel is clicked on
    ''' the client so the reason dialog reopens.
    ''' </summary>
    Protected Sub btnReasonSave_ServerClick(sender As Object, e As EventArgs) Handles btnReasonSave.ServerClick

        If (txtReason.Value <> "") Then
            SaveApproveCancel()
            RunScript("$('#tabs').tabs();DrawDatePicker();Setwindow();EnableCntrls();", True)
            If Request("OPIP") = "OP" Then
                RunScript("DatePickSetting('" & HttpUtility.JavaScriptStringEncode(Request("VisitDate")) & "');", True)
            Else
                RunScript("DatePickSetting('" & HttpUtility.JavaScriptStringEncode(Request("AdmitDate")) & "');", True)
            End If
        Else
            RunScript("ShowError('Error','Cancel reason cannot be empty');", True)
            RunScript("$('#tabs').tabs();DrawDatePicker();Setwindow();DisableCntrls();$('#btnAppCancel').click();", True)
            If Request("OPIP") = "OP" Then
                RunScript("DatePickSetting('" & HttpUtility.JavaScriptStringEncode(Request("VisitDate")) & "');", True)
            Else
                RunScript("DatePickSetting('" & HttpUtility.JavaScriptStringEncode(Request("AdmitDate")) & "');", True)
            End If
        End If


    End Sub

    ''' <summary>
    ''' Discards the typed reason, hides the cancel dialog and keeps the approved form locked.
    ''' </summary>
    Protected Sub btncloseReason_Click(sender As Object, e As EventArgs) Handles btncloseReason.Click
        txtReason.Value = ""
        RunScript("  $('#divCancelReason').hide();$('#tabs').tabs();DrawDatePicker();Setwindow();DisableCntrls();", True)
        If Request("OPIP") = "OP" Then
            RunScript("DatePickSetting('" & HttpUtility.JavaScriptStringEncode(Request("VisitDate")) & "');", True)
        Else
            RunScript("DatePickSetting('" & HttpUtility.JavaScriptStringEncode(Request("AdmitDate")) & "');", True)
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when the session user's menu data for "WE"/"S" contains the row with
    ''' unique ID ACCWNDREGAPPRCAN. An empty table or any exception returns False, and the exception
    ''' is logged.
    ''' </summary>
    Private Function LoadSpecificRights() As Boolean

        Dim objBll As New MenuBLL()
        Dim dt As New DataTable()
        Try
            dt = objBll.GetUserMenuData(Session("HoCode"), Session("UserCode"), Session("UserName"), "WE", "S", "")

            If dt.Rows.Count > 0 Then

                ' DataTable.Select filters the rows with a filter expression. Any matching row
                ' grants the right.
                Dim row As DataRow() = dt.Select("CMENU_UNIQUEID='ACCWNDREGAPPRCAN'")
                If row.Length > 0 Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If

        Catch ex As Exception
            Dim genFun As New GenFunction()
            genFun.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            Return False
        End Try
    End Function
End Class
