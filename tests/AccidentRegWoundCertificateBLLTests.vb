Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' These tests work on the real database named by the EMR connection string and leave their rows in
''' it. Parallel runs are disabled, so no other insert can slip between the two saves whose W.C. Nos
''' are compared.
''' </summary>
Public Class AccidentRegWoundCertificateBLLTests

    Private ReadOnly bll As New AccidentRegWoundCertificateBLL()

    ' Every test works on visits of its own, so the tests do not see one another's certificates.
    Private Shared Function NewVisit() As String
        ' Twelve hex characters of a new GUID give each test its own visit number, which keeps its
        ' rows apart from other tests and earlier runs.
        Return Guid.NewGuid().ToString("N").Substring(0, 12)
    End Function

    Private Shared Function Certificate(visit As String) As AccidentRegWoundCertificateDto
        ' Every field not set here keeps its default: unset dates are saved as null and unset
        ' strings as empty text.
        Return New AccidentRegWoundCertificateDto With {.PtNo = "PT1", .VscIpNo = visit, .DoCode = "D001", .OPIP = "OP",
            .DOI = New Date(2026, 12, 1), .DTExam = New Date(2026, 12, 1, 10, 30, 0), .Cause = "Fall", .police = True, .policestation = "Central"}
    End Function

    <Fact>
    Public Sub FirstSaveGivesTheNextWCNoAndLaterSavesKeepIt()
        Dim first As String = NewVisit(), second As String = NewVisit()
        Assert.True(bll.SaveAccidentReg(Certificate(first)))
        Dim saved As AccidentRegWoundCertificateDto = bll.LoadAccidentRegWoundCert("PT1", first, "D001", "OP")
        Assert.Equal("Y", saved.DataExist)
        Assert.Equal("Fall", saved.Cause)
        Assert.True(saved.police)
        Assert.Equal(New Date(2026, 12, 1, 10, 30, 0), saved.DTExam)
        ' InfoDate was never set. SaveRow wrote null, and LoadRow skipped the null column, leaving
        ' Date.MinValue.
        Assert.Equal(Date.MinValue, saved.InfoDate)
        ' Remarks was saved as the default "", not null, so it loads back as "".
        Assert.Equal("", saved.Remarks)

        Assert.True(bll.SaveAccidentReg(Certificate(second)))
        ' The second insert takes COALESCE(MAX(wcno), 0) + 1, one past the first. If the first got
        ' 41, the second gets 42.
        Assert.Equal(CInt(saved.WCNo) + 1, CInt(bll.LoadAccidentRegWoundCert("PT1", second, "D001", "OP").WCNo))

        Assert.True(bll.RegApproval(saved.ArSlno, "D002", "Y", "PT1", ""))
        Dim update As AccidentRegWoundCertificateDto = Certificate(first)
        update.Cause = "Road accident"
        ' Blanking ApproveDocode cannot clear the approval, because the upsert never writes
        ' approvedocode.
        update.ApproveDocode = ""
        Assert.True(bll.SaveAccidentReg(update))
        Dim again As AccidentRegWoundCertificateDto = bll.LoadAccidentRegWoundCert("PT1", first, "D001", "OP")
        ' On conflict, the update sets only CertificateColumns, so the wcno and arslno from the
        ' first insert remain.
        Assert.Equal(saved.WCNo, again.WCNo)
        Assert.Equal(saved.ArSlno, again.ArSlno)
        Assert.Equal("Road accident", again.Cause)
        Assert.Equal("D002", again.ApproveDocode)
    End Sub

    <Fact>
    Public Sub LoadOfAVisitWithNothingSavedGivesNothing()
        Assert.Null(bll.LoadAccidentRegWoundCert("PT1", NewVisit(), "D001", "OP"))
        Assert.Null(bll.LoadPoliceIntimation("PT1", NewVisit(), "D001"))
    End Sub

    <Fact>
    Public Sub ApprovalAndItsCancellation()
        Dim visit As String = NewVisit()
        bll.SaveAccidentReg(Certificate(visit))
        Dim slno As String = bll.LoadAccidentRegWoundCert("PT1", visit, "D001", "OP").ArSlno

        ' The update also matches ptno, so a wrong patient changes no row and returns False.
        Assert.False(bll.RegApproval(slno, "D002", "Y", "OTHER", ""))
        Assert.True(bll.RegApproval(slno, "D002", "Y", "PT1", ""))
        Dim approved As AccidentRegWoundCertificateDto = bll.LoadAccidentRegWoundCert("PT1", visit, "D001", "OP")
        Assert.Equal("D002", approved.ApproveDocode)
        ' The name comes from the doctor table joined on approvedocode, so D002 must exist there
        ' with this name.
        Assert.Equal("Dr. Rajesh Kumar", approved.ApproveDocname)

        Assert.True(bll.RegApproval(slno, "D002", "N", "PT1", "Wrong doctor"))
        Dim cancelled As AccidentRegWoundCertificateDto = bll.LoadAccidentRegWoundCert("PT1", visit, "D001", "OP")
        ' Cancelling sets approvedocode to null, so the code and the joined name both stay at the
        ' DTO's "" default.
        Assert.Equal("", cancelled.ApproveDocode)
        Assert.Equal("", cancelled.ApproveDocname)
        ' cancelreason is not on the DTO, so the test reads it straight from the table.
        Using con = New Npgsql.NpgsqlConnection(Configuration.ConfigurationManager.ConnectionStrings("EMR").ConnectionString)
            con.Open()
            Dim cmd As New Npgsql.NpgsqlCommand("SELECT cancelreason FROM accidentreg WHERE arslno = @slno", con)
            cmd.Parameters.AddWithValue("slno", CInt(slno))
            Assert.Equal("Wrong doctor", cmd.ExecuteScalar())
        End Using
    End Sub

    <Fact>
    Public Sub ApprovalOfAnEmptyOrUnknownSerialChangesNothing()
        ' An empty serial fails Integer.TryParse, which returns False before any connection opens.
        ' 999999999 parses, but it matches no row.
        Assert.False(bll.RegApproval("", "D002", "Y", "PT1", ""))
        Assert.False(bll.RegApproval("999999999", "D002", "Y", "PT1", ""))
    End Sub

    <Fact>
    Public Sub PoliceIntimationIsInsertedThenUpdated()
        Dim visit As String = NewVisit()
        Dim dto As New PoliceIntimationDto With {.PIPtNo = "PT1", .PIVscIpNo = visit, .PIDoCode = "D001", .PIrefno = "123",
            .PIto = "SHO", .PIdate = New Date(2026, 12, 2, 9, 0, 0), .PIoption = "3", .PIdata1 = "02/12/2026 09:00:00 AM", .PIdata2 = "Ward 4"}
        Assert.True(bll.SavePoliceIntimation(dto))
        dto.PIrefno = "124"
        dto.PIoption = "5"
        ' The second save hits the conflict on the three key columns, so it updates the row in
        ' place instead of adding one.
        Assert.True(bll.SavePoliceIntimation(dto))
        Dim saved As PoliceIntimationDto = bll.LoadPoliceIntimation("PT1", visit, "D001")
        Assert.Equal("124", saved.PIrefno)
        Assert.Equal("5", saved.PIoption)
        Assert.Equal("Ward 4", saved.PIdata2)
        Assert.Equal(New Date(2026, 12, 2, 9, 0, 0), saved.PIdate)
    End Sub

End Class
