Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' The police intimation of one patient visit and doctor.
    ''' </summary>
    Public Class PoliceIntimationDto
        ''' <summary>
        ''' The first three properties form the upsert key. Every name must equal its column,
        ''' because LoadRow and SaveRow map by name.
        ''' </summary>
        Public Property PIPtNo As String = ""
        Public Property PIVscIpNo As String = ""
        Public Property PIDoCode As String = ""
        Public Property PIrefno As String = ""
        Public Property PIto As String = ""
        Public Property PIdate As Date
        Public Property PIoption As String = ""
        Public Property PIdata1 As String = ""
        Public Property PIdata2 As String = ""
    End Class

End Namespace
