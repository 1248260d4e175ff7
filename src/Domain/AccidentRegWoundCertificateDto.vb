Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' One accident register cum wound certificate, as the page fills and shows it.
    ''' </summary>
    Public Class AccidentRegWoundCertificateDto
        ''' <summary>
        ''' The property names must match accidentreg's columns, because LoadRow sets them by the
        ''' reader's column names through CallByName and SaveRow reads them by the listed names. The
        ''' "" defaults stand wherever a loaded column is null.
        ''' </summary>
        Public Property ArSlno As String = ""
        ''' <summary>
        ''' ArSlno and WCNo are only read back. The save never writes arslno, and it gives wcno only
        ''' on insert, from the MAX(wcno) + 1 expression.
        ''' </summary>
        Public Property WCNo As String = ""
        Public Property PtNo As String = ""
        Public Property VscIpNo As String = ""
        Public Property DoCode As String = ""
        Public Property OPIP As String = ""
        ''' <summary>
        ''' A date never set stays Date.MinValue. SaveRow turns that into null, LoadRow leaves it as
        ''' MinValue for a null column, and the preview prints it blank.
        ''' </summary>
        Public Property DOI As Date
        Public Property DTExam As Date
        Public Property Idf1 As String = ""
        Public Property Idf2 As String = ""
        Public Property WhomBRT As String = ""
        Public Property Cause As String = ""
        Public Property ClinicalInj As String = ""
        Public Property Invgst As String = ""
        Public Property InjuryOpinion As String = ""
        Public Property MedOfficer As String = ""
        Public Property Med_Docode As String = ""
        Public Property IssuedTo As String = ""
        Public Property ReqNo As String = ""
        Public Property station As String = ""
        Public Property Sheets As String = ""
        ''' <summary>
        ''' Booleans default to False, so a certificate that never set one prints No in the preview.
        ''' </summary>
        Public Property Dying As Boolean
        Public Property police As Boolean
        Public Property policerptno As String = ""
        Public Property policestation As String = ""
        Public Property InfoDate As Date
        Public Property HowPoliceInformed As String = ""
        Public Property PMInform As Boolean
        Public Property PMInformPlace As String = ""
        Public Property AccePlace As String = ""
        Public Property DisCondition As String = ""
        Public Property diagnosis As String = ""
        Public Property WponorPoisn As String = ""
        Public Property Remarks As String = ""
        Public Property NatureInjuri As String = ""
        Public Property AdmDate As Date
        Public Property DisDate As Date
        Public Property PayType As String = ""
        Public Property PayNo As String = ""
        ''' <summary>
        ''' approvedocode is not in CertificateColumns, so a save never changes the approval. This
        ''' property and ApproveDocname (from the doctor join) are filled only by the load.
        ''' </summary>
        Public Property ApproveDocode As String = ""
        Public Property ApproveDocname As String = ""
        ''' <summary>
        ''' DataExist is filled from the constant 'Y' that the load selects, so it reads "Y" on any
        ''' loaded certificate and "" on a new one.
        ''' </summary>
        Public Property DataExist As String = ""
    End Class

End Namespace
