Imports System.Web
Imports System.Web.Script.Serialization
Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain

''' <summary>
''' AjaxRequest.aspx: the JSON that the pages' scripts ask for, by ReqType.
''' </summary>
Public Class AjaxRequest
    Implements IHttpHandler

    ''' <summary>
    ''' ProcessRequest keeps all its state in locals and builds its own BLL on each call, so one
    ''' instance can serve any number of requests.
    ''' </summary>
    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim request As HttpRequest = context.Request
        Dim objBLL As New AccidentRegWoundCertificateBLL()
        Dim result As Object = Nothing
        ' A ReqType that neither case matches leaves result Nothing, and the serializer writes
        ' that as null.
        Select Case request("ReqType")
            Case "EMR_GetPIOption"
                ' The details saved with the intimation's option, where it is the one asked for.
                Dim objPIDto As PoliceIntimationDto = objBLL.LoadPoliceIntimation(request("Pt_No"), request("VisitNo"), request("DoCode"))
                ' If no intimation is saved, or it was saved under another option, a fresh DTO is
                ' used, and its empty strings give {"data1":"","data2":""}.
                If IsNothing(objPIDto) OrElse objPIDto.PIoption <> request("Option") Then objPIDto = New PoliceIntimationDto()
                result = New With {.data1 = objPIDto.PIdata1, .data2 = objPIDto.PIdata2}
            Case "EMR_GetDoctor"
                ' Each doctor row becomes a label/value pair, kept in the query's name order. No
                ' match gives an empty list, which is written as [].
                result = objBLL.GetDoctors(request("Name")).Rows.Cast(Of DataRow)().Select(Function(row) New With {.label = row("doname"), .value = row("docode")}).ToList()
        End Select
        context.Response.ContentType = "application/json"
        context.Response.Write(New JavaScriptSerializer().Serialize(result))
    End Sub

End Class
