Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain

''' <summary>
''' AjaxRequest.aspx and EMR/PrintPreview.aspx through the site, on data saved as the page saves it.
''' </summary>
Public Class AjaxAndPreviewTests

    ''' <summary>
    ''' xUnit makes a new instance for each test, so each test gets its own signed-in site and its
    ''' own visit number.
    ''' </summary>
    Private ReadOnly site As Site = Site.SignedIn("ADMIN")
    Private ReadOnly bll As New AccidentRegWoundCertificateBLL()
    Private ReadOnly visit As String = "V" & Guid.NewGuid().ToString("N").Substring(0, 10)

    Private Sub SaveIntimation()
        bll.SavePoliceIntimation(New PoliceIntimationDto With {.PIPtNo = "PT3", .PIVscIpNo = visit, .PIDoCode = "D001", .PIrefno = "456",
            .PIto = "SHO North", .PIdate = New Date(2026, 12, 16, 9, 0, 0), .PIoption = "5", .PIdata1 = "16/12/2026 08:00:00 AM", .PIdata2 = "To district hospital"})
    End Sub

    <Fact>
    Public Sub GetPIOptionGivesTheSavedOptionsDetailsAndNothingForAnother()
        SaveIntimation()
        Dim url As String = Site.Root & "/AjaxRequest.aspx?ReqType=EMR_GetPIOption&Pt_No=PT3&VisitNo=" & visit & "&DoCode=D001&Option="
        ' Option 5 matches the saved PIoption, so its details come back. Option 3 does not match,
        ' so it gets empty strings rather than null.
        Assert.Equal("{""data1"":""16/12/2026 08:00:00 AM"",""data2"":""To district hospital""}", site.Get(url & "5"))
        Assert.Equal("{""data1"":"""",""data2"":""""}", site.Get(url & "3"))
    End Sub

    <Fact>
    Public Sub GetDoctorListsTheDoctorsWhoseNameHasTheText()
        ' ILIKE '%n%' ignores case and the list is sorted by name. The expected pairs depend on
        ' the doctor rows in the test database.
        Assert.Equal("[{""label"":""Dr. Anita Menon"",""value"":""D001""},{""label"":""Dr. Suresh Nair"",""value"":""D003""}]",
                     site.Get(Site.Root & "/AjaxRequest.aspx?ReqType=EMR_GetDoctor&Name=n"))
        ' Text that matches no doctor gives an empty JSON array rather than null.
        Assert.Equal("[]", site.Get(Site.Root & "/AjaxRequest.aspx?ReqType=EMR_GetDoctor&Name=zz"))
    End Sub

    <Fact>
    Public Sub TheCertificatesPreviewShowsWhatIsSaved()
        Dim url As String = Site.Root & "/EMR/PrintPreview.aspx?Page=WoundCertificate&type=W&Pt_No=PT3&VisitNo=" & visit & "&DoCode=D001&OPIP=OP&ArSlno="
        ' Before anything is saved for the visit, the preview shows the message instead of an
        ' empty table.
        Assert.Contains("No wound certificate is saved for this visit.", site.Get(url))
        bll.SaveAccidentReg(New AccidentRegWoundCertificateDto With {.PtNo = "PT3", .VscIpNo = visit, .DoCode = "D001", .OPIP = "OP",
            .DOI = New Date(2026, 12, 14), .DTExam = New Date(2026, 12, 15, 10, 45, 0), .Cause = "Fall & injury", .police = True})
        ' The approval by D003 is what makes Approved by show that doctor's joined name.
        bll.RegApproval(bll.LoadAccidentRegWoundCert("PT3", visit, "D001", "OP").ArSlno, "D003", "Y", "PT3", "")
        Dim preview As String = site.Get(url)
        ' DOI prints as date only. DTExam prints with a 12-hour clock and AM.
        Assert.Contains("<tr><td>Date of Injury</td><td>14/12/2026</td></tr>", preview)
        Assert.Contains("<tr><td>Date &amp; Time of Examination</td><td>15/12/2026 10:45:00 AM</td></tr>", preview)
        ' The ampersand in the saved cause comes out HTML-encoded.
        Assert.Contains("<tr><td>Cause (alleged)</td><td>Fall &amp; injury</td></tr>", preview)
        Assert.Contains("<tr><td>Police Informed</td><td>Yes</td></tr>", preview)
        Assert.Contains("<tr><td>Dying Declaration</td><td>No</td></tr>", preview)
        ' AdmDate was never set, so it is stored as null, loads as Date.MinValue and prints as an
        ' empty cell.
        Assert.Contains("<tr><td>Date of Admission</td><td></td></tr>", preview)
        Assert.Contains("<tr><td>Approved by</td><td>Dr. Suresh Nair</td></tr>", preview)
    End Sub

    <Fact>
    Public Sub TheIntimationsPreviewShowsWhatIsSaved()
        Dim url As String = Site.Root & "/EMR/PrintPreview.aspx?Page=POLICEINTIMATION&Pt_No=PT3&VisitNo=" & visit & "&DoCode=D001"
        ' The visit is new to this test, so the first request finds no intimation.
        Assert.Contains("No police intimation is saved for this visit.", site.Get(url))
        SaveIntimation()
        Dim preview As String = site.Get(url)
        Assert.Contains("<tr><td>Ref No</td><td>456</td></tr>", preview)
        Assert.Contains("<tr><td>Date</td><td>16/12/2026 09:00:00 AM</td></tr>", preview)
        ' The saved option "5" picks the fifth entry of PIOptions.
        Assert.Contains("<tr><td>Intimation</td><td>Referred to Higher Centre</td></tr>", preview)
        Assert.Contains("<tr><td>Remarks</td><td>To district hospital</td></tr>", preview)
    End Sub

End Class
