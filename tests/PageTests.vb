Imports System.Collections.Specialized
Imports System.IO

''' <summary>
''' The page's jobs through the site, as a signed-in browser posts them.
''' </summary>
Public Class PageTests

    Private Shared Function NewVisit() As String
        Return "V" & Guid.NewGuid().ToString("N").Substring(0, 10)
    End Function

    Private Shared Function OpUrl(visit As String) As String
        ' The visit date is given as dd/MM/yyyy hh:mm:ss tt text, with %20 for its spaces.
        Return Site.PageUrl("Pt_No=PT2&OPIP=OP&VisitNo=" & visit & "&VisitDate=15/12/2026%2009:30:00%20AM&DoCode=D001&type=W")
    End Function

    Private Shared Function Fields(ParamArray pairs() As String) As NameValueCollection
        Dim values As New NameValueCollection()
        ' Arguments are read as name, value pairs, and a repeated name takes the later value.
        For i As Integer = 0 To pairs.Length - 1 Step 2
            values(pairs(i)) = pairs(i + 1)
        Next
        Return values
    End Function

    ' Saves a new certificate for the visit and gives the page as the save left it.
    Private Shared Function SaveNew(site As Site, url As String) As String
        ' This posts the page's own fields back through btnSave with these values on top. The
        ' value optpoliceyes for optpolice selects the Yes radio.
        Return site.PostBack(url, site.Get(url), "btnSave", Fields("txtDOI", "14/12/2026", "txtDTExam", "15/12/2026 10:45:00 AM", "txtCause", "Fall", "optpolice", "optpoliceyes", "txtpolicestation", "Central"))
    End Function

    <Fact>
    Public Sub WithoutASessionThePageSendsToTheSignIn()
        ' Redirects are not followed, so Location holds the redirect target. Any WebException the
        ' Get raises for it is caught and ignored.
        Dim site As New Site With {.FollowRedirects = False}
        Try
            site.Get(OpUrl("V1"))
        Catch ex As Net.WebException
        End Try
        ' The return URL is the raw URL encoded by HttpUtility.UrlEncode, which writes lowercase
        ' escapes such as %2f.
        Assert.StartsWith("/Login.aspx?ReturnUrl=%2fEMR%2fAccidentRegWoundCertificate.aspx%3fPt_No%3dPT2", site.Location)
    End Sub

    <Fact>
    Public Sub AVisitOpensEmptyUntilItsCertificateIsSavedThenFilled()
        Dim site As Site = Site.SignedIn("ADMIN")
        ' An IP visit passes IpNo and AdmitDate instead of VisitNo and VisitDate. The admit date
        ' is expected in DatePickSetting.
        Dim ipUrl As String = Site.PageUrl("Pt_No=PT2&OPIP=IP&IpNo=" & NewVisit() & "&AdmitDate=10/12/2026%2002:15:00%20PM&DoCode=D001&type=W")
        Dim empty As String = site.Get(ipUrl)
        Assert.Equal("", Site.ValueOf(empty, "txtWCNo"))
        ' Until a certificate is saved, EnableBtn is not run and the approve button stays
        ' disabled.
        Assert.False(Site.Ran(empty, "EnableBtn();"))
        Assert.Contains("DatePickSetting('10/12/2026 02:15:00 PM')", empty)
        Assert.Contains("disabled", Site.Element(empty, "btnApprove"))

        SaveNew(site, ipUrl)
        Dim filled As String = site.Get(ipUrl)
        Assert.NotEqual("", Site.ValueOf(filled, "txtWCNo"))
        Assert.Equal("Fall", Site.ValueOf(filled, "txtCause"))
        Assert.Equal("15/12/2026 10:45:00 AM", Site.ValueOf(filled, "txtDTExam"))
        Assert.Contains("checked", Site.Element(filled, "optpoliceyes"))
        Assert.True(Site.Ran(filled, "ChangeLbl();"))
        Assert.True(Site.Ran(filled, "EnableBtn();"))
    End Sub

    <Fact>
    Public Sub SaveGivesAWCNoAndAnUpdateKeepsIt()
        Dim site As Site = Site.SignedIn("ADMIN")
        Dim url As String = OpUrl(NewVisit())
        Dim saved As String = SaveNew(site, url)
        Assert.Contains("Data updated successfully", saved)
        Dim wcNo As String = Site.ValueOf(saved, "txtWCNo")
        Assert.NotEqual("", wcNo)

        ' The update posts the saved page, whose fields already hold the stored values, so only
        ' the cause changes.
        Dim updated As String = site.PostBack(url, saved, "btnSave", Fields("txtCause", "Road accident"))
        Assert.Contains("Data updated successfully", updated)
        Dim reopened As String = site.Get(url)
        ' Saving again keeps the W.C. No given by the first insert.
        Assert.Equal(wcNo, Site.ValueOf(reopened, "txtWCNo"))
        Assert.Equal("Road accident", Site.ValueOf(reopened, "txtCause"))
    End Sub

    <Fact>
    Public Sub ApproveNeedsADoctorAndLeavesTheCertificateReadOnlyUntilCancelledWithAReason()
        Dim site As Site = Site.SignedIn("ADMIN")
        Dim url As String = OpUrl(NewVisit())
        Dim page As String = SaveNew(site, url)
        ' Approving without a doctor chosen in hdnApprove is refused.
        Assert.Contains("Select valid doctor", site.PostBack(url, page, "btnApprove"))
        Assert.Contains("Approved successfully", site.PostBack(url, page, "btnApprove", Fields("txtApprove", "Dr. Rajesh Kumar", "hdnApprove", "D002")))

        Dim approved As String = site.Get(url)
        Assert.Equal("Dr. Rajesh Kumar", Site.ValueOf(approved, "txtApprove"))
        Assert.True(Site.Ran(approved, "DisableCntrls();"))

        ' A user without the right neither cancels the approval nor approves it again with another doctor.
        Dim nurse As Site = Site.SignedIn("NURSE")
        ' NURSE lacks the ACCWNDREGAPPRCAN right, so both posts must leave the approval as it was.
        nurse.PostBack(url, nurse.Get(url), "btnReasonSave", Fields("txtReason", "Wrong doctor"))
        Assert.Equal("Dr. Rajesh Kumar", Site.ValueOf(site.Get(url), "txtApprove"))
        nurse.PostBack(url, nurse.Get(url), "btnApprove", Fields("txtApprove", "Dr. Anita Menon", "hdnApprove", "D001"))
        Assert.Equal("Dr. Rajesh Kumar", Site.ValueOf(site.Get(url), "txtApprove"))

        ' An empty reason is refused, and the response reopens the reason dialog by clicking
        ' btnAppCancel.
        Dim noReason As String = site.PostBack(url, approved, "btnReasonSave", Fields("txtReason", ""))
        Assert.Contains("Cancel reason cannot be empty", noReason)
        Assert.Contains("$('#btnAppCancel').click();", noReason)
        ' After the refused cancel, the certificate is still approved and read-only.
        Assert.True(Site.Ran(site.Get(url), "DisableCntrls();"))

        Assert.Contains("Approve is cancelled", site.PostBack(url, approved, "btnReasonSave", Fields("txtReason", "Wrong doctor")))
        Dim cancelled As String = site.Get(url)
        Assert.Equal("", Site.ValueOf(cancelled, "txtApprove"))
        ' Once the approval is cancelled, DisableCntrls no longer runs, so the certificate can be
        ' edited again.
        Assert.False(Site.Ran(cancelled, "DisableCntrls();"))
    End Sub

    <Fact>
    Public Sub TheReasonDialogsCloseImageHidesIt()
        Dim site As Site = Site.SignedIn("ADMIN")
        Dim url As String = OpUrl(NewVisit())
        ' An image button posts its click as name.x and name.y coordinates, with no event target.
        ' The page must then hide the dialog and clear the half-typed reason.
        Dim closed As String = site.PostBack(url, site.Get(url), "", Fields("btncloseReason.x", "5", "btncloseReason.y", "5", "txtReason", "half typed"))
        Assert.Contains("$('#divCancelReason').hide();", closed)
        Assert.Equal("", Site.ValueOf(closed, "txtReason"))
    End Sub

    <Fact>
    Public Sub OnlyAUserWithTheRightSeesTheApprovalsCancel()
        ' The Apprcan elements are hidden only for users without the ACCWNDREGAPPRCAN right, which
        ' ADMIN holds and NURSE does not.
        Dim hidden As String = "$('.Apprcan').css('display', 'none');"
        Assert.Contains(hidden, Site.SignedIn("NURSE").Get(OpUrl("V1")))
        Assert.DoesNotContain(hidden, Site.SignedIn("ADMIN").Get(OpUrl("V1")))
    End Sub

    <Fact>
    Public Sub PoliceIntimationNeedsARefNoThenSavesAndLoads()
        Dim site As Site = Site.SignedIn("ADMIN")
        Dim url As String = OpUrl(NewVisit())
        Dim page As String = SaveNew(site, url)
        ' A reference of a single space is refused just like an empty one.
        Assert.Contains("Reference cannot be null", site.PostBack(url, page, "btnPisave", Fields("txtPIref", " ")))
        Dim saved As String = site.PostBack(url, page, "btnPisave", Fields("txtPIref", "123", "txtPIto", "SHO Central", "txtDate", "16/12/2026 09:00:00 AM",
            "optPI", "optPI3", "hidoptionval", "3", "hiddata1", "16/12/2026 08:00:00 AM", "hiddata2", "Ward 4"))
        Assert.Contains("Data updated successfully", saved)

        ' btnPILoad reads the intimation back and shows its dialog, filled from the saved row.
        Dim loaded As String = site.PostBack(url, site.Get(url), "btnPILoad")
        Assert.Equal("123", Site.ValueOf(loaded, "txtPIref"))
        Assert.Equal("16/12/2026 09:00:00 AM", Site.ValueOf(loaded, "txtDate"))
        Assert.Equal("Ward 4", Site.ValueOf(loaded, "hiddata2"))
        ' The saved option "3" checks the optPI3 radio.
        Assert.Contains("checked", Site.Element(loaded, "optPI3"))
        Assert.Contains("$('#divPlInti').show();", loaded)
    End Sub

    <Fact>
    Public Sub AFailureIsWrittenToTheLogFile()
        ' The path climbs four folders from the test binaries to the web project's App_Data, where
        ' the site writes its log.
        Dim log As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "src", "App_Data", "ErrorLog.log")
        ' Only text added after the current length is searched, so older entries cannot satisfy
        ' the assertion.
        Dim before As Long = If(File.Exists(log), New FileInfo(log).Length, 0)
        Site.SignedIn("ADMIN").Get(Site.PageUrl("OPIP=OP"))
        ' The test expects a request carrying only OPIP=OP to fail while loading and to log that
        ' failure as Method : LoadData.
        Assert.Contains("Method : LoadData", File.ReadAllText(log).Substring(CInt(before)))
    End Sub

End Class
