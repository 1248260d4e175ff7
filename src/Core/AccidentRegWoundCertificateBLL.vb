Imports Cylaza.Mediware.CAS.Domain
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core

    Public Class AccidentRegWoundCertificateBLL

        Private Shared ReadOnly CertificateKeys As String() = {"PtNo", "VscIpNo", "DoCode", "OPIP"}
        Private Shared ReadOnly CertificateColumns As String() = {"DOI", "DTExam", "Idf1", "Idf2", "WhomBRT", "Cause", "ClinicalInj",
            "Invgst", "InjuryOpinion", "MedOfficer", "Med_Docode", "IssuedTo", "ReqNo", "station", "Sheets", "Dying", "police",
            "policerptno", "policestation", "InfoDate", "HowPoliceInformed", "PMInform", "PMInformPlace", "AccePlace", "DisCondition",
            "diagnosis", "WponorPoisn", "Remarks", "NatureInjuri", "AdmDate", "DisDate", "PayType", "PayNo"}
        Private Shared ReadOnly IntimationKeys As String() = {"PIPtNo", "PIVscIpNo", "PIDoCode"}
        Private Shared ReadOnly IntimationColumns As String() = {"PIrefno", "PIto", "PIdate", "PIoption", "PIdata1", "PIdata2"}

        ''' <summary>
        ''' The certificate saved for the patient, visit or IP number, doctor and OP/IP; Nothing where none is.
        ''' </summary>
        Public Function LoadAccidentRegWoundCert(ptNo As String, visitNo As String, doCode As String, opip As String) As AccidentRegWoundCertificateDto
            Return LoadRow(Of AccidentRegWoundCertificateDto)("SELECT r.arslno, r.wcno, r." & String.Join(", r.", CertificateKeys.Concat(CertificateColumns)) &
                ", r.approvedocode, d.doname AS approvedocname, 'Y' AS dataexist FROM accidentreg r LEFT JOIN doctor d ON d.docode = r.approvedocode" &
                " WHERE r.ptno = @p0 AND r.vscipno = @p1 AND r.docode = @p2 AND r.opip = @p3", ptNo, visitNo, doCode, opip)
        End Function

        ''' <summary>
        ''' Inserts the certificate with the next W.C. No, or updates the one saved for its patient, visit, doctor
        ''' and OP/IP, keeping its W.C. No and approval.
        ''' </summary>
        Public Function SaveAccidentReg(dto As AccidentRegWoundCertificateDto) As Boolean
            Return SaveRow("accidentreg", CertificateKeys, CertificateColumns, dto, ", wcno", ", (SELECT COALESCE(MAX(wcno), 0) + 1 FROM accidentreg)")
        End Function

        ''' <summary>
        ''' Flag "Y" approves the certificate by doCode where it is not approved yet; "N" cancels its approval with the reason.
        ''' </summary>
        Public Function RegApproval(arSlno As String, doCode As String, flag As String, ptNo As String, reason As String) As Boolean
            Dim slno As Integer
            If Not Integer.TryParse(arSlno, slno) Then Return False
            Dim sql As String = If(flag = "Y", "UPDATE accidentreg SET approvedocode = @p0 WHERE arslno = @p1 AND ptno = @p2 AND approvedocode IS NULL",
                                   "UPDATE accidentreg SET approvedocode = NULL, cancelreason = @p3 WHERE arslno = @p1 AND ptno = @p2")
            Using con As NpgsqlConnection = OpenConnection()
                Return CreateCommand(con, sql, doCode, slno, ptNo, reason).ExecuteNonQuery() > 0
            End Using
        End Function

        Public Function LoadPoliceIntimation(ptNo As String, visitNo As String, doCode As String) As PoliceIntimationDto
            Return LoadRow(Of PoliceIntimationDto)("SELECT * FROM policeintimation WHERE piptno = @p0 AND pivscipno = @p1 AND pidocode = @p2", ptNo, visitNo, doCode)
        End Function

        Public Function SavePoliceIntimation(dto As PoliceIntimationDto) As Boolean
            Return SaveRow("policeintimation", IntimationKeys, IntimationColumns, dto)
        End Function

        ''' <summary>
        ''' The doctors whose name contains the text, by name, with the columns docode and doname.
        ''' </summary>
        Public Function GetDoctors(name As String) As DataTable
            Return LoadTable("SELECT docode, doname FROM doctor WHERE doname ILIKE '%' || @p0 || '%' ORDER BY doname", If(name, ""))
        End Function

    End Class

End Namespace
