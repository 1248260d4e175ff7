Imports System.Globalization
Imports System.Web
Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain

''' <summary>
''' EMR/PrintPreview.aspx: a printable page of what is saved for a visit; Page=WoundCertificate or
''' POLICEINTIMATION.
''' </summary>
Public Class EMR_PrintPreview
    Implements IHttpHandler

    ' The intimation's options 1 to 8, as the page shows them.
    Private Shared ReadOnly PIOptions As String() = {"Brought Dead", "Died during Treatment", "Admitted", "Discharged",
        "Referred to Higher Centre", "Absconded", "Unidentified Patient", "Left against Medical Advice"}

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            ' ProcessRequest keeps only locals and builds its own BLL, so one instance can serve
            ' every request.
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim request As HttpRequest = context.Request
        Dim objBLL As New AccidentRegWoundCertificateBLL()
        Dim title As String, body As String
        ' Any Page value other than POLICEINTIMATION, including none at all, gets the certificate
        ' preview.
        If request("Page") = "POLICEINTIMATION" Then
            title = "Police Intimation"
            Dim objPIDto As PoliceIntimationDto = objBLL.LoadPoliceIntimation(request("Pt_No"), request("VisitNo"), request("DoCode"))
            If IsNothing(objPIDto) Then
                ' The bodies for a missing record begin with <p>. The writer below uses that
                ' prefix to keep them out of the table.
                body = "<p>No police intimation is saved for this visit.</p>"
            Else
                With objPIDto
                    ' Val reads leading digits and gives 0 for empty or non-numeric text, so only
                    ' 1 to 8 pick an option. For example, "5" gives PIOptions(4), Referred to
                    ' Higher Centre, and anything else shows blank.
                    Dim opt As Integer = Val(.PIoption)
                    ' PIdata1 and PIdata2 are printed as the stored text, without being parsed as
                    ' dates.
                    body = Row("Ref No", .PIrefno) & Row("To", .PIto) & Row("Date", DateTimeText(.PIdate)) & Row("Patient No", .PIPtNo) &
                        Row("Visit / IP No", .PIVscIpNo) & Row("Intimation", If(opt >= 1 AndAlso opt <= 8, PIOptions(opt - 1), "")) &
                        Row("Date & Time", .PIdata1) & Row("Remarks", .PIdata2)
                End With
            End If
        Else
            title = "Accident Register Cum Wound Certificate"
            ' OPIP is part of the lookup key. A certificate saved as OP is not found when the
            ' request asks for IP, and the request then gets the not-saved message.
            Dim objDto As AccidentRegWoundCertificateDto = objBLL.LoadAccidentRegWoundCert(request("Pt_No"), request("VisitNo"), request("DoCode"), request("OPIP"))
            If IsNothing(objDto) Then
                body = "<p>No wound certificate is saved for this visit.</p>"
            Else
                With objDto
                    ' Only an OPIP of exactly IP changes the number's label. Date of Injury shows
                    ' the date alone: 14 Dec 2026 prints as 14/12/2026. Approved by stays blank
                    ' until the join finds an approving doctor.
                    body = Row("Patient No", .PtNo) & Row(If(.OPIP = "IP", "IP No", "Visit No"), .VscIpNo) & Row("W.C. No", .WCNo) &
                        Row("Date of Injury", If(.DOI = Date.MinValue, "", .DOI.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture))) &
                        Row("Date & Time of Examination", DateTimeText(.DTExam)) & Row("Identification Mark 1", .Idf1) &
                        Row("Identification Mark 2", .Idf2) & Row("Brought by", .WhomBRT) & Row("Cause (alleged)", .Cause) &
                        Row("Clinical Injuries", .ClinicalInj) & Row("Investigations", .Invgst) & Row("Opinion on Injury", .InjuryOpinion) &
                        Row("Medical Officer", .MedOfficer) & Row("Issued To", .IssuedTo) & Row("Requisition No", .ReqNo) &
                        Row("Station", .station) & Row("No. of Sheets", .Sheets) & Row("Dying Declaration", YesNo(.Dying)) &
                        Row("Police Report No", .policerptno) & Row("Police Informed", YesNo(.police)) & Row("Police Station", .policestation) &
                        Row("Date & Time Informed", DateTimeText(.InfoDate)) & Row("How Police Informed", .HowPoliceInformed) &
                        Row("Post-mortem Informed", YesNo(.PMInform)) & Row("Post-mortem Place", .PMInformPlace) &
                        Row("Place of Accident", .AccePlace) & Row("Condition at Discharge", .DisCondition) & Row("Diagnosis", .diagnosis) &
                        Row("Weapon or Poison", .WponorPoisn) & Row("Remarks", .Remarks) & Row("Nature of Injury", .NatureInjuri) &
                        Row("Date of Admission", DateTimeText(.AdmDate)) & Row("Date of Discharge", DateTimeText(.DisDate)) &
                        Row("Pay Type", .PayType) & Row("Pay No", .PayNo) & Row("Approved by", .ApproveDocname)
                End With
            End If
        End If
        context.Response.ContentType = "text/html"
        ' The stylesheet link is relative to the EMR folder. The Print button sits in a noprint
        ' paragraph that the print media rule hides, so it does not appear on paper.
        context.Response.Write("<!DOCTYPE html><html><head><title>" & title & "</title><link href=""../css/EMRStyle.css"" rel=""stylesheet"" type=""text/css"" />" &
            "<style>@media print { .noprint { display: none; } } td { padding: 3px 8px; vertical-align: top; } td:first-child { font-weight: bold; }</style></head><body>" &
            "<div class=""TitleDisplay"">" & title & "</div>" & If(body.StartsWith("<p>"), body, "<table>" & body & "</table>") &
            "<p class=""noprint""><input type=""button"" class=""NewButton"" value=""Print"" onclick=""window.print();"" /></p></body></html>")
    End Sub

    Private Shared Function Row(label As String, value As String) As String
        ' Both cells are HTML-encoded, so "Fall & injury" is written as "Fall &amp; injury".
        Return "<tr><td>" & HttpUtility.HtmlEncode(label) & "</td><td>" & HttpUtility.HtmlEncode(value) & "</td></tr>"
    End Function

    Private Shared Function YesNo(value As Boolean) As String
        ' This gives the Yes or No for the certificate's three flags.
        Return If(value, "Yes", "No")
    End Function

    ' As the form shows a date and time; nothing where none was recorded.
    Private Shared Function DateTimeText(value As Date) As String
        ' hh with tt gives a 12-hour clock in invariant culture, so 10:45 prints 10:45:00 AM and
        ' 14:15 prints 02:15:00 PM.
        Return If(value = Date.MinValue, "", value.ToString("dd/MM/yyyy hh:mm:ss tt", CultureInfo.InvariantCulture))
    End Function

End Class
