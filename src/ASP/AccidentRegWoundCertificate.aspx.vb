Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' The page class the runtime creates for each request to
    ''' ~/EMR/AccidentRegWoundCertificate.aspx. It inherits the code-behind type, so every field
    ''' assigned below (Head1, txtWCNo, UpdatePanel1 and the rest) is an inherited member that
    ''' code-behind can read and write once the tree exists. Implementing IRequiresSessionState
    ''' gives each request read-write session state. FrameworkInitialize builds the whole control
    ''' tree. Static markup comes from one shared string resource, cut into slices by offset. The
    ''' head's inline script is written at render time by __RenderHead1, with request values spliced
    ''' between slices.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class emr_accidentregwoundcertificate_aspx
        Inherits Global.EMR_AccidentRegWoundCertificate
        Implements System.Web.SessionState.IRequiresSessionState

        ''' <summary>
        ''' These fields are shared by every request for this page type and are filled once by the
        ''' constructor.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Assigned only inside the constructor's first-construction branch, from
        ''' ReadStringResource. Each request passes it to SetStringResourcePointer in
        ''' FrameworkInitialize, so every instance reads its markup slices from this one shared
        ''' object.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Holds the wrapped list of the .aspx and .aspx.vb paths built in the constructor.
        ''' FrameworkInitialize attaches it to each instance with AddWrappedFileDependencies, which
        ''' makes the page's build result depend on both files.
        ''' </summary>
        Private Shared __fileDependencies As Object

        ''' <summary>
        ''' The first instance fills the shared fields. Every instance sets its own virtual path and
        ''' the script timeout. Construction always comes before FrameworkInitialize, so the shared
        ''' resource is in place by the time the control tree reads slices from it.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Public Sub New()
            ' The page resolves relative URLs against the folder of this path, ~/EMR. That is why
            ' the stylesheet Hrefs and the close image use ../ to reach folders one level up, at
            ' the application root.
            Me.AppRelativeVirtualPath = "~/EMR/AccidentRegWoundCertificate.aspx"
            ' Runs on the first construction only. Two requests constructed at the same moment may
            ' both enter; each assigns values built from the same inputs.
            If Not __initialized Then
                ' This is the page's static markup and script text. It is read once and later cut
                ' into slices by offset.
                __stringResource = Me.ReadStringResource()
                ' Dim dependencies(1) declares an upper bound of 1, so the array has two slots,
                ' indices 0 and 1: one for the markup file and one for the code-behind file.
                Dim dependencies(1) As String
                dependencies(0) = "~/EMR/AccidentRegWoundCertificate.aspx"
                dependencies(1) = "~/EMR/AccidentRegWoundCertificate.aspx.vb"
                ' Wrapped once here and attached to each instance in FrameworkInitialize.
                __fileDependencies = GetWrappedFileDependencies(dependencies)
                ' Set only after both shared fields have been stored. A later construction that
                ' finds it True skips straight to the per-instance settings and reuses the stored
                ' resource and dependency list.
                __initialized = True
            End If
            ' Set on every construction, so it applies to every request for this page.
            ' ScriptTimeout is in seconds and is enforced only when debug compilation is off.
            Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' False means methods named Page_Load and the like are not attached by name. The
        ''' code-behind has to attach its handlers itself, for example with Handles.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Builds the page title: an HtmlTitle whose only child is a literal holding the visible
        ''' title text. __BuildControlHead1 adds it first, which makes it Controls(0) of the head
        ''' when __RenderHead1 renders the children by index.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control2() As HtmlTitle
            Dim titleCtrl As New HtmlTitle()
            ' Children added through IParserAccessor take the same path the markup parser uses, so
            ' the literal becomes a child control rendered inside the title element.
            Dim parser As IParserAccessor = titleCtrl
            ' The same wording appears as a separate string in the form heading; changing one does
            ' not change the other.
            parser.AddParsedSubObject(New LiteralControl("Accident Register Cum Wound Certificate"))
            Return titleCtrl
        End Function

        ''' <summary>
        ''' Builds the first stylesheet link, which becomes Controls(1) of the head. rel and type go
        ''' in as raw attributes and are rendered exactly as written. Only Href is a typed property,
        ''' and the link resolves it against the page folder when it renders.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control3() As HtmlLink
            Dim link As New HtmlLink()
            ' The Href is relative to the page under ~/EMR, so ../css reaches the site-level css
            ' folder.
            link.Href = "../css/EMRStyle.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        ''' <summary>
        ''' Second stylesheet link, added as Controls(2) of the head. It is built the same way as
        ''' the first; only the Href differs.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control4() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../css/EMRPatientRecord.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        ''' <summary>
        ''' Third stylesheet link, added as Controls(3). It is the last head child that
        ''' __RenderHead1 renders before it starts writing the inline script. The Href is used as
        ''' given, with the folder spelled ../CSS.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control5() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../CSS/jquery.datetimepicker.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        ''' <summary>
        ''' Builds the head with four children in a fixed order and swaps normal child rendering for
        ''' __RenderHead1. Head1 is assigned before any child is added, so the code-behind field
        ''' refers to the same object that ends up in the tree.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControlHead1() As HtmlHead
            Dim headCtrl As New HtmlHead("head")
            Head1 = headCtrl
            headCtrl.ID = "Head1"
            Dim titleCtrl As HtmlTitle = __BuildControl__control2()
            Dim parser As IParserAccessor = headCtrl
            parser.AddParsedSubObject(titleCtrl)
            Dim styleLink As HtmlLink = __BuildControl__control3()
            parser.AddParsedSubObject(styleLink)
            Dim recordLink As HtmlLink = __BuildControl__control4()
            parser.AddParsedSubObject(recordLink)
            Dim pickerLink As HtmlLink = __BuildControl__control5()
            parser.AddParsedSubObject(pickerLink)
            ' The head renders through __RenderHead1 rather than through its children alone, so
            ' the inline script is written after the four children.
            headCtrl.SetRenderMethodDelegate(AddressOf __RenderHead1)
            Return headCtrl
        End Function

        ''' <summary>
        ''' Writes the head's four child controls, then the inline script as resource slices with
        ''' request values spliced between them. Each slice starts where the previous one ended: 0 +
        ''' 1658 = 1658, 1658 + 7077 = 8735, and so on up to 16688 + 6109 = 22797. The body builders
        ''' continue from 22797, so changing any slice length shifts every later offset in this
        ''' class.
        ''' </summary>
        Private Sub __RenderHead1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            ' Controls(0) to Controls(3) are the title and the three stylesheet links, in the
            ' order __BuildControlHead1 adds them. Reordering or adding a head child there has to
            ' be matched here.
            parameterContainer.Controls(0).RenderControl(__w)
            parameterContainer.Controls(1).RenderControl(__w)
            parameterContainer.Controls(2).RenderControl(__w)
            parameterContainer.Controls(3).RenderControl(__w)
            ' Each request value goes through JavaScriptStringEncode because it lands inside a
            ' single-quoted script literal. Quotes, backslashes and line breaks in the value are
            ' escaped instead of closing the literal. A missing parameter encodes to an empty
            ' string.
            Me.WriteUTF8ResourceString(__w, 0, 1658, True)
            ' The slice before this ends with an opening quote, so the script compares OPIP with
            ' "IP". Only an exact "IP" uses AdmitDate. Any other value, including a missing OPIP,
            ' uses VisitDate.
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("OPIP")))
            ' Example: with OPIP=IP the output reads 'IP' == "IP") { and then calls
            ' DatePickSetting with the AdmitDate value. With OPIP=OP the test fails, and the else
            ' branch passes the VisitDate value instead. The vbCrLf and space runs only lay out
            ' the emitted script; the browser ignores them.
            __w.Write("' == ""IP"") {" & vbCrLf & "                DatePickSetting('")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("AdmitDate")))
            __w.Write("');" & vbCrLf & "            }" & vbCrLf & "            else" & vbCrLf & "            {" & vbCrLf & "                DatePickSetting('")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("VisitDate")))
            ' The resource slice at 1658 resumes the script right after the VisitDate value, with
            ' nothing written in between. Any change to how the value is written here has to stay
            ' consistent with the text that slice starts with.
            Me.WriteUTF8ResourceString(__w, 1658, 7077, True)
            ' This test is against "OP": only an exact "OP" uses VisitNo, and any other value
            ' takes IpNo. A missing OPIP therefore gets VisitDate for the picker above but IpNo as
            ' the number here.
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("OPIP")))
            ' Example: OPIP=OP with VisitNo=V1 gives VstIpNo = 'V1', and OPIP=IP with IpNo=I1
            ' gives VstIpNo = 'I1'. The same OP test, choosing VisitNo or IpNo, is written three
            ' times in this method, once before each of the three URLs the script builds.
            __w.Write("' == ""OP"") {" & vbCrLf & "                    VstIpNo = '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("VisitNo")))
            __w.Write("';" & vbCrLf & "                }" & vbCrLf & "                else {" & vbCrLf & "                    VstIpNo = '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("IpNo")))
            ' ArSlno is read from hidArSlno when this script runs in the browser, not when the
            ' page is rendered.
            __w.Write("';" & vbCrLf & "                }" & vbCrLf & "                var ArSlno = $(""#hidArSlno"").val();" & vbCrLf & "                var url='../EMR/PrintPreview.aspx?Page=WoundCertificate&type=' + '")
            ' The type value is spliced into a single-quoted literal and joined with + in the
            ' browser, so the preview URL carries it as its type query parameter.
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("type")))
            __w.Write("' + '&Pt_No=' + '")
            ' Request lookups ignore case, so pt_no here reads the same parameter that the URL
            ' sends on as Pt_No.
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("pt_no")))
            ' Example: with type=T, pt_no=P1, VstIpNo=V1, DoCode=D1 and OPIP=OP, the URL text
            ' built up to the slice at 8735 reads
            ' ../EMR/PrintPreview.aspx?Page=WoundCertificate&type=T&Pt_No=P1&VisitNo=V1&DoCode=D1&OPIP=OP.
            __w.Write("' + '&VisitNo=' + VstIpNo + '&DoCode=' + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DoCode")))
            __w.Write("' + '&OPIP=' + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("OPIP")))
            ' This slice runs from 8735 to 8735 + 1332 = 10067, which is the offset of the next
            ' slice.
            Me.WriteUTF8ResourceString(__w, 8735, 1332, True)
            ' Second block: the same VisitNo or IpNo choice feeds a preview URL for
            ' Page=POLICEINTIMATION. Up to the next slice, that URL carries Pt_No, VisitNo and
            ' DoCode, but no type and no OPIP parameter.
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("OPIP")))
            __w.Write("' == ""OP"") {" & vbCrLf & "                    VstIpNo = '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("VisitNo")))
            __w.Write("';" & vbCrLf & "                }" & vbCrLf & "                else {" & vbCrLf & "                    VstIpNo = '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("IpNo")))
            __w.Write("';" & vbCrLf & "                }" & vbCrLf & vbCrLf & "                var url= '../EMR/PrintPreview.aspx?Page=POLICEINTIMATION&Pt_No=' + '")
            ' Example: with pt_no=P1, VstIpNo=V1 and DoCode=D1, the text written so far forms
            ' ../EMR/PrintPreview.aspx?Page=POLICEINTIMATION&Pt_No=P1&VisitNo=V1&DoCode=D1. The
            ' slice at 10067 follows directly after the DoCode value.
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("pt_no")))
            __w.Write("' + '&VisitNo=' + VstIpNo + '&DoCode=' + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DoCode")))
            ' 10067 + 1876 = 11943, the offset of the next slice, so the chain stays contiguous.
            Me.WriteUTF8ResourceString(__w, 10067, 1876, True)
            ' Third block: VstIpNo, chosen the same way, is used for the option request sent to
            ' AjaxRequest.aspx rather than for a preview URL.
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("OPIP")))
            __w.Write("' == ""OP"") {" & vbCrLf & "                    VstIpNo = '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("VisitNo")))
            __w.Write("';" & vbCrLf & "                }" & vbCrLf & "                else {" & vbCrLf & "                    VstIpNo = '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("IpNo")))
            ' hiddata1 and hiddata2 are emptied before the option request is built, so values from
            ' an earlier load are not reused.
            __w.Write("';" & vbCrLf & "                }" & vbCrLf & "                $(""#hiddata1"").val("""");" & vbCrLf & "                $(""#hiddata2"").val("""");" & vbCrLf & "                ClrscrPIOPt();" & vbCrLf & "                RequestUrl = ""../AjaxRequest.aspx?ReqType=EMR_GetPIOption&Pt_No="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("pt_no")))
            ' The fixed parts of RequestUrl are double-quoted literals and the spliced values are
            ' single-quoted ones. JavaScriptStringEncode escapes both quote characters, so a quote
            ' inside a value stays inside its literal. Example: pt_no=P1, VstIpNo=V1 and DoCode=D1
            ' give ../AjaxRequest.aspx?ReqType=EMR_GetPIOption&Pt_No=P1&VisitNo=V1&DoCode=D1
            ' before the slice at 11943.
            __w.Write("' + ""&VisitNo="" + VstIpNo + ""&DoCode="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DoCode")))
            ' 11943 + 2392 = 14335, the start of the next slice.
            Me.WriteUTF8ResourceString(__w, 11943, 2392, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("OPIP")))
            ' Second date-picker choice, written after the option-request code. Again only an
            ' exact IP picks AdmitDate, and every other value, including an empty one, picks
            ' VisitDate. This else is written as else { on one line; it behaves the same as the
            ' first occurrence.
            __w.Write("' == ""IP"") {" & vbCrLf & "                DatePickSetting('")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("AdmitDate")))
            __w.Write("');" & vbCrLf & "            }" & vbCrLf & "            else {" & vbCrLf & "                DatePickSetting('")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("VisitDate")))
            ' A separate IP test for the date fields. As above, only an exact "IP" takes the
            ' AdmitDate branch.
            Me.WriteUTF8ResourceString(__w, 14335, 1165, True)
            ' The IP branch declares AdmitDate with var inside the if block. JavaScript var is not
            ' block-scoped, so the name exists in the whole enclosing function or script even when
            ' the branch does not run, holding undefined in that case.
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("OPIP")))
            __w.Write("' == ""IP"") {" & vbCrLf & "                var AdmitDate = '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("AdmitDate")))
            ' The AdmitDate value is written twice. split(" ")[0] keeps only the text before the
            ' first space: a value "D T" gives "D" as the date. The second copy serves the time
            ' part.
            __w.Write("';" & vbCrLf & "                AdmitDate = AdmitDate.split("" "");" & vbCrLf & "                AdmitDate = AdmitDate[0];" & vbCrLf & "                var AdmitTime = '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("AdmitDate")))
            ' 14335 + 1165 = 15500 is where this slice starts, and 15500 + 1188 = 16688 is where
            ' the last head slice starts. Between the second AdmitDate copy and the VisitDate
            ' value, only resource text is written.
            Me.WriteUTF8ResourceString(__w, 15500, 1188, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("VisitDate")))
            ' Same split as for AdmitDate: "D T" gives "D" as the visit date, and the full value
            ' is written again for the time.
            __w.Write("';" & vbCrLf & "                VisitDate = VisitDate.split("" "");" & vbCrLf & "                VisitDate = VisitDate[0];" & vbCrLf & "                var VisitTime = '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("VisitDate")))
            Me.WriteUTF8ResourceString(__w, 16688, 6109, True)
        End Sub

        ''' <summary>
        ''' Only the ID is set. Every other property keeps its default, so partial rendering stays
        ''' on and the two UpdatePanels post back asynchronously. The field is assigned so
        ''' code-behind can reach the manager.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim manager As New ScriptManager()
            ScriptManager1 = manager
            manager.ID = "ScriptManager1"
            Return manager
        End Function

        ''' <summary>
        ''' Template body for updateProgress1. It runs each time the progress template is
        ''' instantiated and adds one literal: a div with class divLoadStatus, placed 40px from the
        ''' top, holding the wait text.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control6(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div class=""divLoadStatus"" style=""top: 40px"">" & vbCrLf & "                Working...Please Wait...</div>" & vbCrLf & "        "))
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControlupdateProgress1() As UpdateProgress
            ' No AssociatedUpdatePanelID is set, so this shows during an async postback from
            ' either panel.
            Dim progress As New UpdateProgress()
            updateProgress1 = progress
            ' CompiledTemplateBuilder wraps __BuildControl__control6 as the ProgressTemplate. The
            ' delegate runs when UpdateProgress instantiates the template, not while this method
            ' runs.
            progress.ProgressTemplate = New CompiledTemplateBuilder(AddressOf __BuildControl__control6)
            progress.ID = "updateProgress1"
            Return progress
        End Function

        ''' <summary>
        ''' The input builders below follow the same steps. Each creates the control, stores it in
        ''' the inherited field of the same name, sets TemplateControl, adds raw attributes and the
        ''' ID, and returns it for the caller to add to its parent. Storing the field first means
        ''' code-behind sees the exact object placed in the tree. hdnInformedPolice starts with no
        ''' value and is the first control in UpdatePanel1's content.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControlhdnInformedPolice() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hdnInformedPolice = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnInformedPolice"
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtWCNo() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtWCNo = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtWCNo"
            ' Readonly rather than disabled: the browser still posts the value of a readonly
            ' field, which it would not do for a disabled one.
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            ' MaxLength 5 renders as the maxlength attribute. It limits what the browser accepts
            ' while typing; the server receives whatever value is posted.
            ctrl.MaxLength = 5
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 15%;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtDOI() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtDOI = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            ctrl.ID = "txtDOI"
            ' Readonly so the value is set by the date picker. It is still posted with the form.
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "DD/MM/YYYY")
            ' The placeholder DD/MM/YYYY is ten characters long, matching MaxLength 10, so a value
            ' in that format exactly fills the field.
            ctrl.MaxLength = 10
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 92%;")
            Return ctrl
        End Function

        ''' <summary>
        ''' Readonly like txtDOI, so the user cannot type into it.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtDTExam() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtDTExam = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            ctrl.ID = "txtDTExam"
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "DD/MM/YYYY HH:MM AM/PM")
            ' MaxLength 20 fits a filled value such as dd/mm/yyyy hh:mm AM, which is 10 + 1 + 5 +
            ' 1 + 2 = 19 characters. The placeholder text itself is 22 characters; placeholder
            ' text is not limited by maxlength.
            ctrl.MaxLength = 20
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 52%;")
            Return ctrl
        End Function

        ''' <summary>
        ''' txtIdf1 and txtIdf2 are built identically, each with MaxLength 50 and 95% width, and sit
        ''' in consecutive resource-separated slots of UpdatePanel1's content.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtIdf1() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtIdf1 = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtIdf1"
            ctrl.MaxLength = 50
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 95%;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtIdf2() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtIdf2 = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtIdf2"
            ctrl.MaxLength = 50
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 95%;")
            Return ctrl
        End Function

        ''' <summary>
        ''' MaxLength 100 is twice the 50 used by most single-line fields here. txtHowPoliceInformed
        ''' is the only other field with a limit of 100.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtWhomBRT() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtWhomBRT = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtWhomBRT"
            ctrl.MaxLength = 100
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 95%;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtCause() As HtmlTextArea
            Dim ctrl As New HtmlTextArea()
            txtCause = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtCause"
            ' HtmlTextArea has no MaxLength property, so the limit is set as a raw attribute and
            ' is applied by the browser.
            CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "800")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 95%;")
            Return ctrl
        End Function

        ''' <summary>
        ''' Like txtCause, txtdiagnosis and txtRemarks, this text area gets an 800-character limit
        ''' as a raw maxlength attribute.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtClinicalInj() As HtmlTextArea
            Dim ctrl As New HtmlTextArea()
            txtClinicalInj = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtClinicalInj"
            CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "800")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 95%;")
            Return ctrl
        End Function

        ''' <summary>
        ''' 2000 is the largest limit of any field on the form. txtReason, the other text area
        ''' outside UpdatePanel1's main form, sets no maxlength at all.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtInvgst() As HtmlTextArea
            Dim ctrl As New HtmlTextArea()
            txtInvgst = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtInvgst"
            CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "2000")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 95%;")
            Return ctrl
        End Function

        ''' <summary>
        ''' Single-line input with a 50-character limit, placed between txtInvgst and txtMedOfficer
        ''' in the tree.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtInjuryOpinion() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtInjuryOpinion = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtInjuryOpinion"
            ctrl.MaxLength = 50
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 95%;")
            Return ctrl
        End Function

        ''' <summary>
        ''' Carries class clsDictList, as txtApprove does, so any style or script that selects that
        ''' class reaches both fields. hidMedDocode is rendered right after it with only whitespace
        ''' between them.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtMedOfficer() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtMedOfficer = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtMedOfficer"
            ctrl.MaxLength = 50
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "clsDictList")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 95%;")
            Return ctrl
        End Function

        ''' <summary>
        ''' Starts with no value. It follows txtMedOfficer with only a whitespace literal between
        ''' them, not a resource slice.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControlhidMedDocode() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hidMedDocode = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidMedDocode"
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtIssuedTo() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtIssuedTo = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtIssuedTo"
            ctrl.MaxLength = 50
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 95%;")
            Return ctrl
        End Function

        ''' <summary>
        ''' MaxLength 20 is the same limit used by txtpolicerptno, txtPayNo, txtPIto and the three
        ''' date-time fields.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtReqNo() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtReqNo = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtReqNo"
            ctrl.MaxLength = 20
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 95%;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtstation() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtstation = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtstation"
            ctrl.MaxLength = 50
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 95%;")
            Return ctrl
        End Function

        ''' <summary>
        ''' MaxLength 3 allows at most three characters, for example 999. Nothing set here limits it
        ''' to digits, unlike txtPIref, which has a keypress filter.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtSheets() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtSheets = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtSheets"
            ctrl.MaxLength = 3
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 92%;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlOPtDyingYes() As HtmlInputRadioButton
            Dim ctrl As New HtmlInputRadioButton()
            OPtDyingYes = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "radio")
            ' Name sets the radio group, and this group is named after the Yes button's own ID.
            ' Yes starts unchecked, so until the user picks it, the group's selection is
            ' OPtDyingNo.
            ctrl.Name = "OPtDyingYes"
            ctrl.ID = "OPtDyingYes"
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlOPtDyingNo() As HtmlInputRadioButton
            Dim ctrl As New HtmlInputRadioButton()
            OPtDyingNo = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "radio")
            ' Shares the group name of OPtDyingYes, so the browser lets only one of the two be
            ' checked. No is checked by default.
            ctrl.Name = "OPtDyingYes"
            ctrl.ID = "OPtDyingNo"
            ctrl.Checked = True
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtpolicerptno() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtpolicerptno = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtpolicerptno"
            ctrl.MaxLength = 20
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 86%;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControloptpoliceyes() As HtmlInputRadioButton
            Dim ctrl As New HtmlInputRadioButton()
            optpoliceyes = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "radio")
            ' The group name optpolice matches neither button's ID, unlike the dying pair, whose
            ' group name equals the Yes ID.
            ctrl.Name = "optpolice"
            ctrl.ID = "optpoliceyes"
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControloptpoliceNo() As HtmlInputRadioButton
            Dim ctrl As New HtmlInputRadioButton()
            optpoliceNo = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "radio")
            ' optpoliceyes and optpoliceNo share the group optpolice; No starts checked.
            ctrl.Name = "optpolice"
            ctrl.ID = "optpoliceNo"
            ctrl.Checked = True
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtpolicestation() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtpolicestation = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtpolicestation"
            ctrl.MaxLength = 50
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 86%;")
            ' Carries class ClsNotDisable. Among the controls built here, only txtPMInformPlace
            ' has the same class.
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "ClsNotDisable")
            Return ctrl
        End Function

        ''' <summary>
        ''' Readonly with the same date-time placeholder and MaxLength 20 as txtDTExam and txtDate,
        ''' so a 19-character value such as dd/mm/yyyy hh:mm AM fits.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtInfoDate() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtInfoDate = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            ctrl.ID = "txtInfoDate"
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "DD/MM/YYYY HH:MM AM/PM")
            ctrl.MaxLength = 20
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 80%;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtHowPoliceInformed() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtHowPoliceInformed = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtHowPoliceInformed"
            ctrl.MaxLength = 100
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 86%;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlOptPMInformYes() As HtmlInputRadioButton
            Dim ctrl As New HtmlInputRadioButton()
            OptPMInformYes = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "radio")
            ' Group name OptPMInform is shared with OptPMInformNo. Yes is unchecked at first.
            ctrl.Name = "OptPMInform"
            ctrl.ID = "OptPMInformYes"
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlOptPMInformNo() As HtmlInputRadioButton
            Dim ctrl As New HtmlInputRadioButton()
            OptPMInformNo = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "radio")
            ' OptPMInformYes and OptPMInformNo share the group OptPMInform; No starts checked.
            ctrl.Name = "OptPMInform"
            ctrl.ID = "OptPMInformNo"
            ctrl.Checked = True
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtPMInformPlace() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtPMInformPlace = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtPMInformPlace"
            ctrl.MaxLength = 50
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 86%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "ClsNotDisable")
            Return ctrl
        End Function

        ''' <summary>
        ''' txtAccePlace and txtDisCondition share the same setup, MaxLength 50 with 96% width,
        ''' matching the other fields in this part of the form.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtAccePlace() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtAccePlace = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtAccePlace"
            ctrl.MaxLength = 50
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 96%;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtDisCondition() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtDisCondition = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtDisCondition"
            ctrl.MaxLength = 50
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 96%;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtdiagnosis() As HtmlTextArea
            Dim ctrl As New HtmlTextArea()
            txtdiagnosis = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtdiagnosis"
            CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "800")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 96%;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtWponorPoisn() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtWponorPoisn = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtWponorPoisn"
            ctrl.MaxLength = 50
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 96%;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtRemarks() As HtmlTextArea
            Dim ctrl As New HtmlTextArea()
            txtRemarks = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtRemarks"
            CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "800")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 96%;")
            Return ctrl
        End Function

        ''' <summary>
        ''' Neither Text nor Value is set, so both are empty, and selecting this item posts an empty
        ''' value.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control9() As ListItem
            Dim item As New ListItem()
            Return item
        End Function

        ''' <summary>
        ''' Only Text is set. ListItem returns the Text when no Value is given, so the posted value
        ''' is Simple as well.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control10() As ListItem
            Dim item As New ListItem()
            item.Text = "Simple"
            Return item
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control11() As ListItem
            Dim item As New ListItem()
            item.Text = "Grievous"
            Return item
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control12() As ListItem
            Dim item As New ListItem()
            item.Text = "Dangerous"
            Return item
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control8(ByVal __ctrl As ListItemCollection)
            ' The first item is empty, so a new form starts with no nature of injury chosen. With
            ' no Value set, each item's value is its Text, for example "Grievous".
            Dim emptyItem As ListItem = __BuildControl__control9()
            __ctrl.Add(emptyItem)
            Dim simpleItem As ListItem = __BuildControl__control10()
            __ctrl.Add(simpleItem)
            Dim grievousItem As ListItem = __BuildControl__control11()
            __ctrl.Add(grievousItem)
            Dim dangerousItem As ListItem = __BuildControl__control12()
            __ctrl.Add(dangerousItem)
        End Sub

        ''' <summary>
        ''' ApplyStyleSheetSkin(Me) runs before the ID and other properties are set. Any skin values
        ''' from the page's style sheet theme go in first, and the settings below override them.
        ''' Items are added last through __BuildControl__control8, giving four entries with the
        ''' empty one at index 0.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControlcmbNatureInjuri() As DropDownList
            Dim ctrl As New DropDownList()
            cmbNatureInjuri = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "cmbNatureInjuri"
            ' With AutoPostBack False, changing the selection does not post back. The chosen value
            ' travels with the next postback of the form.
            ctrl.AutoPostBack = False
            CType(ctrl, IAttributeAccessor).SetAttribute("name", "ddlBill")
            CType(ctrl, IAttributeAccessor).SetAttribute("size", "1")
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 82%;")
            __BuildControl__control8(ctrl.Items)
            Return ctrl
        End Function

        ''' <summary>
        ''' Readonly with MaxLength 50 and no placeholder, so unlike the date fields above it
        ''' carries no format hint.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtAdmDate() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtAdmDate = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtAdmDate"
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            ctrl.MaxLength = 50
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 80%;")
            Return ctrl
        End Function

        ''' <summary>
        ''' Built like txtAdmDate, readonly with MaxLength 50, but 86% wide.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtDisDate() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtDisDate = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtDisDate"
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            ctrl.MaxLength = 50
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 86%;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control14() As ListItem
            Dim item As New ListItem()
            Return item
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control15() As ListItem
            Dim item As New ListItem()
            item.Text = "Challan Number"
            Return item
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control16() As ListItem
            Dim item As New ListItem()
            item.Text = "Daily Diary Number"
            Return item
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control13(ByVal __ctrl As ListItemCollection)
            ' The empty first item means no pay type is selected initially. The values posted are
            ' "Challan Number" and "Daily Diary Number", taken from the Text.
            Dim emptyItem As ListItem = __BuildControl__control14()
            __ctrl.Add(emptyItem)
            Dim challanItem As ListItem = __BuildControl__control15()
            __ctrl.Add(challanItem)
            Dim diaryItem As ListItem = __BuildControl__control16()
            __ctrl.Add(diaryItem)
        End Sub

        ''' <summary>
        ''' Set up exactly like cmbNatureInjuri: skin first, no auto postback, single-line size,
        ''' items filled last. __BuildControl__control13 supplies three entries, with the empty one
        ''' at index 0.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControlCmbPayType() As DropDownList
            Dim ctrl As New DropDownList()
            CmbPayType = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "CmbPayType"
            ctrl.AutoPostBack = False
            CType(ctrl, IAttributeAccessor).SetAttribute("name", "ddlBill")
            CType(ctrl, IAttributeAccessor).SetAttribute("size", "1")
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 82%;")
            __BuildControl__control13(ctrl.Items)
            Return ctrl
        End Function

        ''' <summary>
        ''' MaxLength 20. It sits right after CmbPayType in the tree, so the two are rendered next
        ''' to each other with one resource slice between.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtPayNo() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtPayNo = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtPayNo"
            ctrl.MaxLength = 20
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 86%;")
            Return ctrl
        End Function

        ''' <summary>
        ''' Starts with no value. Only whitespace separates it from txtPayNo, so the slice after it
        ''' continues the chain from 39137 + 292 = 39429.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControlhidDataExist() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hidDataExist = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidDataExist"
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtApprove() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtApprove = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "clsDictList")
            ctrl.ID = "txtApprove"
            ctrl.MaxLength = 50
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 96%;")
            ' Disabled inputs are left out of the form post. hdnApprove, rendered right after this
            ' field, is posted.
            ctrl.Disabled = True
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlhdnApprove() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hdnApprove = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnApprove"
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlbtnApprove() As HtmlInputButton
            Dim ctrl As New HtmlInputButton()
            btnApprove = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "btnApprove"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            ctrl.Value = "Approve"
            ' Approve, the approval Cancel, Police Intimation and the intimation Preview all start
            ' disabled, and this markup never enables them.
            ctrl.Disabled = True
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlbtnAppCancel() As HtmlInputButton
            Dim ctrl As New HtmlInputButton()
            btnAppCancel = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "btnAppCancel"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton Apprcan")
            ctrl.Value = "Cancel"
            ctrl.Disabled = True
            Return ctrl
        End Function

        ''' <summary>
        ''' The style value contains a line break between its declarations. CSS treats that as
        ''' whitespace, so the size and margin-left settings all apply.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControlbtnPlInti() As HtmlInputButton
            Dim ctrl As New HtmlInputButton()
            btnPlInti = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "btnPlInti"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 110px; height: 30px;" & vbCrLf & "                    margin-left: 2%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton btnPI")
            ctrl.Value = "Police Intimation"
            ctrl.Disabled = True
            Return ctrl
        End Function

        ''' <summary>
        ''' The accesskey s matches the Alt+S in the label. The button's ServerClick event is the
        ''' one UpdatePanel1's first trigger listens for.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControlbtnSave() As HtmlInputButton
            Dim ctrl As New HtmlInputButton()
            btnSave = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            CType(ctrl, IAttributeAccessor).SetAttribute("accesskey", "s")
            ctrl.ID = "btnSave"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton btnStl")
            ctrl.Value = "Save[Alt+S]"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 100px; height: 30px;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlbtnPILoad() As HtmlInputButton
            Dim ctrl As New HtmlInputButton()
            btnPILoad = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "btnPILoad"
            ctrl.Value = "Save"
            ' Hidden from view but registered below as an async trigger, so a ServerClick raised
            ' from it still refreshes UpdatePanel1.
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: none;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlhidArSlno() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hidArSlno = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ' Script selects this field by id. It must keep this ID and stay out of any naming
            ' container, so its client id is not prefixed.
            ctrl.ID = "hidArSlno"
            ctrl.Value = ""
            Return ctrl
        End Function

        ''' <summary>
        ''' Carries class Mandatory, which txtReason in the cancel dialog also has. The builders for
        ''' divPlInti's inner controls, from here to btnPisave, do not set TemplateControl, unlike
        ''' the builders for the main form's inputs.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtPIref() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtPIref = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtPIref"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
            ctrl.MaxLength = 5
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 61%;")
            ' The keypress handler filters keys in the browser, and MaxLength caps the reference
            ' at five characters.
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return isNumber(event)")
            Return ctrl
        End Function

        ''' <summary>
        ''' MaxLength 20 with 80% width. It follows txtPIref with an inline literal between them,
        ''' not a resource slice.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtPIto() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtPIto = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtPIto"
            ctrl.MaxLength = 20
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 80%;")
            Return ctrl
        End Function

        ''' <summary>
        ''' Readonly, with the same placeholder and MaxLength as txtDTExam and txtInfoDate, so a
        ''' 19-character date-time value fits.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtDate() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtDate = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            ctrl.ID = "txtDate"
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "DD/MM/YYYY HH:MM AM/PM")
            ctrl.MaxLength = 20
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 75%;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControloptPI1() As HtmlInputRadioButton
            Dim ctrl As New HtmlInputRadioButton()
            optPI1 = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "radio")
            ' All eight optPI buttons share the group optPI with values 1 to 8. None starts
            ' checked, so the group posts nothing until one is chosen.
            ctrl.Name = "optPI"
            ctrl.ID = "optPI1"
            ctrl.Value = "1"
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControloptPI2() As HtmlInputRadioButton
            Dim ctrl As New HtmlInputRadioButton()
            optPI2 = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "radio")
            ctrl.Name = "optPI"
            ctrl.ID = "optPI2"
            ctrl.Value = "2"
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControloptPI3() As HtmlInputRadioButton
            Dim ctrl As New HtmlInputRadioButton()
            optPI3 = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "radio")
            ctrl.Name = "optPI"
            ctrl.ID = "optPI3"
            ctrl.Value = "3"
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControloptPI4() As HtmlInputRadioButton
            Dim ctrl As New HtmlInputRadioButton()
            optPI4 = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "radio")
            ctrl.Name = "optPI"
            ctrl.ID = "optPI4"
            ctrl.Value = "4"
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControloptPI5() As HtmlInputRadioButton
            Dim ctrl As New HtmlInputRadioButton()
            optPI5 = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "radio")
            ctrl.Name = "optPI"
            ctrl.ID = "optPI5"
            ctrl.Value = "5"
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControloptPI6() As HtmlInputRadioButton
            Dim ctrl As New HtmlInputRadioButton()
            optPI6 = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "radio")
            ctrl.Name = "optPI"
            ctrl.ID = "optPI6"
            ctrl.Value = "6"
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControloptPI7() As HtmlInputRadioButton
            Dim ctrl As New HtmlInputRadioButton()
            optPI7 = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "radio")
            ctrl.Name = "optPI"
            ctrl.ID = "optPI7"
            ctrl.Value = "7"
            Return ctrl
        End Function

        ''' <summary>
        ''' Last button of the optPI group, with value 8. Its label follows as an inline
        ''' LiteralControl in __BuildControldivPlInti rather than as resource text.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControloptPI8() As HtmlInputRadioButton
            Dim ctrl As New HtmlInputRadioButton()
            optPI8 = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "radio")
            ctrl.Name = "optPI"
            ctrl.ID = "optPI8"
            ctrl.Value = "8"
            Return ctrl
        End Function

        ''' <summary>
        ''' Starts with no value. It sits right after the optPI8 label, separated from hiddata1 and
        ''' hiddata2 only by whitespace literals.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControlhidoptionval() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hidoptionval = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidoptionval"
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlhiddata1() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hiddata1 = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hiddata1"
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlhiddata2() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hiddata2 = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hiddata2"
            Return ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlbtnPIprint() As HtmlInputButton
            Dim ctrl As New HtmlInputButton()
            btnPIprint = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "btnPIprint"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton btnStlPI")
            ctrl.Value = "Preview"
            ctrl.Disabled = True
            Return ctrl
        End Function

        ''' <summary>
        ''' Unlike btnPIprint beside it, this Save button is enabled from the start. Its ServerClick
        ''' is registered as an async trigger of UpdatePanel1.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControlbtnPisave() As HtmlInputButton
            Dim ctrl As New HtmlInputButton()
            btnPisave = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "btnPisave"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton btnStlPI")
            ctrl.Value = "Save"
            Return ctrl
        End Function

        ''' <summary>
        ''' The intimation dialog. TemplateControl is set on the div itself, and it shares the
        ''' LGBorder and LGShadow classes with divCancelReason. Its children alternate between
        ''' resource slices, inline literals and the PI controls, in page order: reference, To,
        ''' Date, eight options with labels, three hidden fields, then Preview and Save.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControldivPlInti() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            divPlInti = div
            div.TemplateControl = Me
            div.ID = "divPlInti"
            ' Hidden until shown by script. Because it sits inside UpdatePanel1's template, a
            ' partial refresh of that panel re-renders it with these inline styles.
            CType(div, IAttributeAccessor).SetAttribute("style", "display: none; position: absolute; top: 24%;" & vbCrLf & "                left: 10%; width: 80%; height: 62%; background-color: rgb(240, 240, 240);")
            CType(div, IAttributeAccessor).SetAttribute("class", "LGBorder LGShadow")
            Dim parser As IParserAccessor = div
            ' This div's slices run from 22797 to 26816, ahead of the main panel's slices that
            ' start at 26816, although the div is placed at the end of that panel. Slices are
            ' addressed by absolute offset, so their order in the resource need not follow the
            ' page order.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(22797, 878, True))
            Dim refText As HtmlInputText = __BuildControltxtPIref()
            parser.AddParsedSubObject(refText)
            ' Inline LiteralControls such as this one carry their text in code. They consume no
            ' resource offsets, so editing them shifts nothing.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td>" & vbCrLf & "                            To :" & vbCrLf & "                            "))
            Dim toText As HtmlInputText = __BuildControltxtPIto()
            parser.AddParsedSubObject(toText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td>" & vbCrLf & "                            Date :" & vbCrLf & "                            "))
            Dim dateText As HtmlInputText = __BuildControltxtDate()
            parser.AddParsedSubObject(dateText)
            ' 22797 + 878 = 23675. The inline literals between the two slices did not advance the
            ' offset; only CreateResourceBasedLiteralControl calls consume resource text.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(23675, 264, True))
            Dim option1 As HtmlInputRadioButton = __BuildControloptPI1()
            parser.AddParsedSubObject(option1)
            ' Each optPI button follows a slice, and each slice starts where the previous one
            ' ended: 23675 + 264 = 23939, 23939 + 389 = 24328, and so on up to 26107 + 374 =
            ' 26481.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(23939, 389, True))
            Dim option2 As HtmlInputRadioButton = __BuildControloptPI2()
            parser.AddParsedSubObject(option2)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(24328, 378, True))
            Dim option3 As HtmlInputRadioButton = __BuildControloptPI3()
            parser.AddParsedSubObject(option3)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(24706, 369, True))
            Dim option4 As HtmlInputRadioButton = __BuildControloptPI4()
            parser.AddParsedSubObject(option4)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(25075, 316, True))
            Dim option5 As HtmlInputRadioButton = __BuildControloptPI5()
            parser.AddParsedSubObject(option5)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(25391, 348, True))
            Dim option6 As HtmlInputRadioButton = __BuildControloptPI6()
            parser.AddParsedSubObject(option6)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(25739, 368, True))
            Dim option7 As HtmlInputRadioButton = __BuildControloptPI7()
            parser.AddParsedSubObject(option7)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(26107, 374, True))
            Dim option8 As HtmlInputRadioButton = __BuildControloptPI8()
            parser.AddParsedSubObject(option8)
            parser.AddParsedSubObject(New LiteralControl("<label for=""optPI8""" & vbCrLf & "                                id=""lblPI8"" style=""font-weight: bold; cursor: pointer;"">" & vbCrLf & "                                Left against Medical Advice</label>" & vbCrLf & "                            "))
            Dim optionValue As HtmlInputHidden = __BuildControlhidoptionval()
            parser.AddParsedSubObject(optionValue)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim data1 As HtmlInputHidden = __BuildControlhiddata1()
            parser.AddParsedSubObject(data1)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim data2 As HtmlInputHidden = __BuildControlhiddata2()
            parser.AddParsedSubObject(data2)
            ' 26481 + 335 = 26816, exactly where UpdatePanel1's content slices begin, so
            ' divPlInti's text sits directly ahead of the panel's text in the resource.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(26481, 335, True))
            Dim printButton As HtmlInputButton = __BuildControlbtnPIprint()
            parser.AddParsedSubObject(printButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim saveButton As HtmlInputButton = __BuildControlbtnPisave()
            parser.AddParsedSubObject(saveButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "            "))
            Return div
        End Function

        ''' <summary>
        ''' Template body for UpdatePanel1. It runs when the panel instantiates ContentTemplate, and
        ''' that is when every field from hdnInformedPolice to divPlInti is assigned. Children are
        ''' added in page order, with each resource slice followed by the control that comes after
        ''' it in the markup.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control7(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            Dim informedPolice As HtmlInputHidden = __BuildControlhdnInformedPolice()
            parser.AddParsedSubObject(informedPolice)
            ' The main panel's slices are contiguous from 26816. For example 26816 + 1236 = 28052,
            ' which is the next slice's offset, and the chain continues to 39816 + 436 = 40252.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(26816, 1236, True))
            Dim wcNo As HtmlInputText = __BuildControltxtWCNo()
            parser.AddParsedSubObject(wcNo)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(28052, 279, True))
            Dim injuryDate As HtmlInputText = __BuildControltxtDOI()
            parser.AddParsedSubObject(injuryDate)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(28331, 343, True))
            Dim examDate As HtmlInputText = __BuildControltxtDTExam()
            parser.AddParsedSubObject(examDate)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(28674, 343, True))
            Dim mark1 As HtmlInputText = __BuildControltxtIdf1()
            parser.AddParsedSubObject(mark1)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(29017, 343, True))
            Dim mark2 As HtmlInputText = __BuildControltxtIdf2()
            parser.AddParsedSubObject(mark2)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(29360, 390, True))
            Dim broughtBy As HtmlInputText = __BuildControltxtWhomBRT()
            parser.AddParsedSubObject(broughtBy)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(29750, 351, True))
            Dim cause As HtmlTextArea = __BuildControltxtCause()
            parser.AddParsedSubObject(cause)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(30101, 355, True))
            Dim clinicalInjury As HtmlTextArea = __BuildControltxtClinicalInj()
            parser.AddParsedSubObject(clinicalInjury)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(30456, 345, True))
            Dim investigation As HtmlTextArea = __BuildControltxtInvgst()
            parser.AddParsedSubObject(investigation)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(30801, 346, True))
            Dim injuryOpinion As HtmlInputText = __BuildControltxtInjuryOpinion()
            parser.AddParsedSubObject(injuryOpinion)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(31147, 332, True))
            Dim medOfficer As HtmlInputText = __BuildControltxtMedOfficer()
            parser.AddParsedSubObject(medOfficer)
            ' A whitespace literal, not a slice, separates txtMedOfficer from hidMedDocode, so the
            ' next slice still starts at 31147 + 332 = 31479.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Dim medDocode As HtmlInputHidden = __BuildControlhidMedDocode()
            parser.AddParsedSubObject(medDocode)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(31479, 326, True))
            Dim issuedTo As HtmlInputText = __BuildControltxtIssuedTo()
            parser.AddParsedSubObject(issuedTo)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(31805, 339, True))
            Dim reqNo As HtmlInputText = __BuildControltxtReqNo()
            parser.AddParsedSubObject(reqNo)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(32144, 324, True))
            Dim station As HtmlInputText = __BuildControltxtstation()
            parser.AddParsedSubObject(station)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(32468, 276, True))
            Dim sheets As HtmlInputText = __BuildControltxtSheets()
            parser.AddParsedSubObject(sheets)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(32744, 561, True))
            Dim dyingYes As HtmlInputRadioButton = __BuildControlOPtDyingYes()
            parser.AddParsedSubObject(dyingYes)
            ' The label is written directly as markup. Its for="OPtDyingYes" matches the radio's
            ' rendered id because no naming container prefixes the ID, and clicking the label then
            ' selects the radio.
            parser.AddParsedSubObject(New LiteralControl("<label for=""OPtDyingYes""" & vbCrLf & "                                        id=""Label3"" style=""font-weight: bold; cursor: pointer;"">" & vbCrLf & "                                        Yes &nbsp &nbsp</label>" & vbCrLf & "                                    "))
            Dim dyingNo As HtmlInputRadioButton = __BuildControlOPtDyingNo()
            parser.AddParsedSubObject(dyingNo)
            ' 32744 + 561 = 33305. The inline label between dyingYes and dyingNo leaves the offset
            ' chain untouched.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(33305, 473, True))
            Dim policeReportNo As HtmlInputText = __BuildControltxtpolicerptno()
            parser.AddParsedSubObject(policeReportNo)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(33778, 338, True))
            Dim policeYes As HtmlInputRadioButton = __BuildControloptpoliceyes()
            parser.AddParsedSubObject(policeYes)
            ' Same pattern as the dying label: the label's for attribute targets optpoliceyes by
            ' its unprefixed id, and the label itself adds no resource offset.
            parser.AddParsedSubObject(New LiteralControl("<label for=""optpoliceyes""" & vbCrLf & "                                        id=""Label2"" style=""font-weight: bold; cursor: pointer;"">" & vbCrLf & "                                        Yes &nbsp &nbsp</label>" & vbCrLf & "                                    "))
            Dim policeNo As HtmlInputRadioButton = __BuildControloptpoliceNo()
            parser.AddParsedSubObject(policeNo)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(34116, 480, True))
            Dim policeStation As HtmlInputText = __BuildControltxtpolicestation()
            parser.AddParsedSubObject(policeStation)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(34596, 353, True))
            Dim infoDate As HtmlInputText = __BuildControltxtInfoDate()
            parser.AddParsedSubObject(infoDate)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(34949, 294, True))
            Dim howInformed As HtmlInputText = __BuildControltxtHowPoliceInformed()
            parser.AddParsedSubObject(howInformed)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(35243, 342, True))
            Dim pmInformYes As HtmlInputRadioButton = __BuildControlOptPMInformYes()
            parser.AddParsedSubObject(pmInformYes)
            ' The label for OptPMInformYes follows the same pattern. The slice after OptPMInformNo
            ' resumes at 35243 + 342 = 35585.
            parser.AddParsedSubObject(New LiteralControl("<label" & vbCrLf & "                                        for=""OptPMInformYes"" id=""Label5"" style=""font-weight: bold; cursor: pointer;"">" & vbCrLf & "                                        Yes &nbsp &nbsp</label>" & vbCrLf & "                                    "))
            Dim pmInformNo As HtmlInputRadioButton = __BuildControlOptPMInformNo()
            parser.AddParsedSubObject(pmInformNo)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(35585, 471, True))
            Dim pmInformPlace As HtmlInputText = __BuildControltxtPMInformPlace()
            parser.AddParsedSubObject(pmInformPlace)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(36056, 349, True))
            Dim accidentPlace As HtmlInputText = __BuildControltxtAccePlace()
            parser.AddParsedSubObject(accidentPlace)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(36405, 354, True))
            Dim dischargeCondition As HtmlInputText = __BuildControltxtDisCondition()
            parser.AddParsedSubObject(dischargeCondition)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(36759, 347, True))
            Dim diagnosis As HtmlTextArea = __BuildControltxtdiagnosis()
            parser.AddParsedSubObject(diagnosis)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(37106, 392, True))
            Dim weaponOrPoison As HtmlInputText = __BuildControltxtWponorPoisn()
            parser.AddParsedSubObject(weaponOrPoison)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(37498, 339, True))
            Dim remarks As HtmlTextArea = __BuildControltxtRemarks()
            parser.AddParsedSubObject(remarks)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(37837, 338, True))
            Dim natureOfInjury As DropDownList = __BuildControlcmbNatureInjuri()
            parser.AddParsedSubObject(natureOfInjury)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(38175, 337, True))
            Dim admitDate As HtmlInputText = __BuildControltxtAdmDate()
            parser.AddParsedSubObject(admitDate)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(38512, 289, True))
            Dim dischargeDate As HtmlInputText = __BuildControltxtDisDate()
            parser.AddParsedSubObject(dischargeDate)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(38801, 336, True))
            Dim payType As DropDownList = __BuildControlCmbPayType()
            parser.AddParsedSubObject(payType)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(39137, 292, True))
            Dim payNo As HtmlInputText = __BuildControltxtPayNo()
            parser.AddParsedSubObject(payNo)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Dim dataExist As HtmlInputHidden = __BuildControlhidDataExist()
            parser.AddParsedSubObject(dataExist)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(39429, 387, True))
            Dim approveText As HtmlInputText = __BuildControltxtApprove()
            parser.AddParsedSubObject(approveText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Dim approveHidden As HtmlInputHidden = __BuildControlhdnApprove()
            parser.AddParsedSubObject(approveHidden)
            ' This literal closes the current cell and opens a two-column cell that holds the
            ' Approve and Cancel buttons, which are separated only by whitespace.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    " & vbCrLf & "                                </td>" & vbCrLf & "                                <td colspan=""2"">" & vbCrLf & "                                    "))
            Dim approveButton As HtmlInputButton = __BuildControlbtnApprove()
            parser.AddParsedSubObject(approveButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Dim cancelButton As HtmlInputButton = __BuildControlbtnAppCancel()
            parser.AddParsedSubObject(cancelButton)
            ' 39816 + 436 = 40252, the only slice offset left. It is used once, at the end of
            ' divCancelReason.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(39816, 436, True))
            Dim intimationButton As HtmlInputButton = __BuildControlbtnPlInti()
            parser.AddParsedSubObject(intimationButton)
            ' btnPrint is plain markup, not a server control, so code-behind has no field for it.
            ' It starts disabled.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <input type=""button"" id=""btnPrint"" accesskey=""p"" class=""NewButton btnStl"" style=""width: 100px;" & vbCrLf & "                    height: 30px;"" value=""Preview"" disabled />" & vbCrLf & "                "))
            ' After the plain btnPrint markup come btnSave, the hidden btnPILoad and hidArSlno,
            ' each separated by whitespace literals. divPlInti is the last child of the panel
            ' content.
            Dim saveButton As HtmlInputButton = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim loadButton As HtmlInputButton = __BuildControlbtnPILoad()
            parser.AddParsedSubObject(loadButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim arSlno As HtmlInputHidden = __BuildControlhidArSlno()
            parser.AddParsedSubObject(arSlno)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </div>" & vbCrLf & "            " & vbCrLf & "            "))
            Dim intimationDiv As HtmlGenericControl = __BuildControldivPlInti()
            parser.AddParsedSubObject(intimationDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            " & vbCrLf & "        "))
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control18() As AsyncPostBackTrigger
            Dim trigger As New AsyncPostBackTrigger()
            ' As an async trigger, a ServerClick on btnSave posts back through the ScriptManager
            ' and refreshes only UpdatePanel1.
            trigger.ControlID = "btnSave"
            trigger.EventName = "ServerClick"
            Return trigger
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control19() As AsyncPostBackTrigger
            Dim trigger As New AsyncPostBackTrigger()
            ' The intimation Save also refreshes UpdatePanel1 only, because the intimation div
            ' lives inside that panel.
            trigger.ControlID = "btnPisave"
            trigger.EventName = "ServerClick"
            Return trigger
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control20() As AsyncPostBackTrigger
            Dim trigger As New AsyncPostBackTrigger()
            trigger.ControlID = "btnPILoad"
            trigger.EventName = "ServerClick"
            Return trigger
        End Function

        ''' <summary>
        ''' Adds the three triggers to UpdatePanel1.Triggers, and all three name ServerClick. Each
        ''' ControlID is matched against a control ID when the triggers initialize, so renaming
        ''' btnSave, btnPisave or btnPILoad needs the matching change here.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control17(ByVal __ctrl As UpdatePanelTriggerCollection)
            Dim saveTrigger As AsyncPostBackTrigger = __BuildControl__control18()
            __ctrl.Add(saveTrigger)
            Dim intimationSaveTrigger As AsyncPostBackTrigger = __BuildControl__control19()
            __ctrl.Add(intimationSaveTrigger)
            Dim loadTrigger As AsyncPostBackTrigger = __BuildControl__control20()
            __ctrl.Add(loadTrigger)
        End Sub

        ''' <summary>
        ''' UpdateMode and ChildrenAsTriggers keep their defaults. With UpdateMode at Always, this
        ''' panel refreshes on every async postback, including those raised by UpdatePanel2's
        ''' triggers. The template and triggers are set before the panel is added to the form.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControlUpdatePanel1() As UpdatePanel
            Dim panel As New UpdatePanel()
            UpdatePanel1 = panel
            ' The content is built through a template, so fields such as txtWCNo are assigned when
            ' the panel instantiates the template, not when this method runs.
            panel.ContentTemplate = New CompiledTemplateBuilder(AddressOf __BuildControl__control7)
            panel.ID = "UpdatePanel1"
            __BuildControl__control17(panel.Triggers)
            Return panel
        End Function

        ''' <summary>
        ''' A server Label. ApplyStyleSheetSkin runs before ID and Text are set, so theme values are
        ''' applied first and the Text set here wins.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControllblReasonHeading() As Label
            Dim ctrl As New Label()
            lblReasonHeading = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblReasonHeading"
            ctrl.Text = "Reason for cancel "
            Return ctrl
        End Function

        ''' <summary>
        ''' A Label's text is not posted with the form, but this hidden field's value is, so the
        ''' heading text also reaches the server on postback.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControlhidheading() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hidheading = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidheading"
            ctrl.Value = "Reason for cancel"
            Return ctrl
        End Function

        ''' <summary>
        ''' ImageUrl is resolved against ~/EMR, so ../Img/Clear.png points into the Img folder at
        ''' the application root. The style places the 19 by 20 pixel image absolutely at the right
        ''' edge of the heading, with no border.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControlbtncloseReason() As ImageButton
            Dim ctrl As New ImageButton()
            btncloseReason = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ImageUrl = "../Img/Clear.png"
            ctrl.ID = "btncloseReason"
            ctrl.ToolTip = "Close"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "margin-top: 2px; position: absolute; width: 19px; height: 20px;" & vbCrLf & "                        right: 1px; border: none;")
            Return ctrl
        End Function

        ''' <summary>
        ''' Carries class Mandatory like txtPIref and sets no maxlength. The min-height of 71px
        ''' keeps at least that much room for the reason text.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtReason() As HtmlTextArea
            Dim ctrl As New HtmlTextArea()
            txtReason = ctrl
            ctrl.ID = "txtReason"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 96%; min-height: 71px;" & vbCrLf & "                                margin-left: 1px;")
            Return ctrl
        End Function

        ''' <summary>
        ''' Plain button with no submit behaviour of its own. Its ServerClick is the event
        ''' UpdatePanel2's first trigger listens for.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControlbtnReasonSave() As HtmlInputButton
            Dim ctrl As New HtmlInputButton()
            btnReasonSave = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "btnReasonSave"
            ctrl.Value = "Save"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 24%; margin-left: 80%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            Return ctrl
        End Function

        ''' <summary>
        ''' The cancel-reason dialog. Its title attribute repeats the ID text. Children are the
        ''' heading block with label, hidden heading value and close image, then a two-row table
        ''' with txtReason above btnReasonSave, closed by the final resource slice.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControldivCancelReason() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            divCancelReason = div
            div.TemplateControl = Me
            div.ID = "divCancelReason"
            CType(div, IAttributeAccessor).SetAttribute("title", "divCancelReason")
            CType(div, IAttributeAccessor).SetAttribute("class", "LGShadow LGBorder")
            ' Fixed position at z-index 9999 keeps the dialog above the page. divOverlaymsg,
            ' rendered just before it, also starts hidden.
            CType(div, IAttributeAccessor).SetAttribute("style", "position: fixed; top: 27%; left: 32%; display: none; z-index: 9999; width: 26%;")
            Dim parser As IParserAccessor = div
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div class=""divHeading"" style=""width: 97%"">" & vbCrLf & "                    "))
            Dim heading As Label = __BuildControllblReasonHeading()
            parser.AddParsedSubObject(heading)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim headingHidden As HtmlInputHidden = __BuildControlhidheading()
            parser.AddParsedSubObject(headingHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim closeButton As ImageButton = __BuildControlbtncloseReason()
            parser.AddParsedSubObject(closeButton)
            ' The table is 116px high. Its first row holds txtReason in a cell spanning two
            ' columns, and its second row holds the Save button.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "                <table style=""width: 100%; height: 116px;"">" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td colspan=""2"">" & vbCrLf & "                            "))
            Dim reason As HtmlTextArea = __BuildControltxtReason()
            parser.AddParsedSubObject(reason)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td style=""width: 100%; float: right"">" & vbCrLf & "                            "))
            Dim reasonSave As HtmlInputButton = __BuildControlbtnReasonSave()
            parser.AddParsedSubObject(reasonSave)
            ' This is the last slice: 40252 + 351 = 40603.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(40252, 351, True))
            Return div
        End Function

        ''' <summary>
        ''' Template body for UpdatePanel2. It adds the overlay div and then the cancel dialog. Both
        ''' start with display: none, so the panel shows nothing until their display style is
        ''' changed.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control21(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div id=""divOverlaymsg"" class=""ui-widget-overlay ui-front"" style=""display: none;"">" & vbCrLf & "            </div>" & vbCrLf & "            "))
            Dim cancelReasonDiv As HtmlGenericControl = __BuildControldivCancelReason()
            parser.AddParsedSubObject(cancelReasonDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control23() As AsyncPostBackTrigger
            Dim trigger As New AsyncPostBackTrigger()
            ' The reason Save and the close image both refresh only UpdatePanel2, the panel that
            ' holds the dialog.
            trigger.ControlID = "btnReasonSave"
            trigger.EventName = "ServerClick"
            Return trigger
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control24() As AsyncPostBackTrigger
            Dim trigger As New AsyncPostBackTrigger()
            ' The ImageButton posts back when clicked. Listing it here makes that postback partial
            ' instead of a full page load.
            trigger.ControlID = "btncloseReason"
            trigger.EventName = "click"
            Return trigger
        End Function

        ''' <summary>
        ''' Adds the two UpdatePanel2 triggers: ServerClick on btnReasonSave and click on
        ''' btncloseReason.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control22(ByVal __ctrl As UpdatePanelTriggerCollection)
            Dim reasonSaveTrigger As AsyncPostBackTrigger = __BuildControl__control23()
            __ctrl.Add(reasonSaveTrigger)
            Dim closeTrigger As AsyncPostBackTrigger = __BuildControl__control24()
            __ctrl.Add(closeTrigger)
        End Sub

        ''' <summary>
        ''' Built like UpdatePanel1, with a template and triggers and UpdateMode left at Always. It
        ''' also refreshes when UpdatePanel1's triggers post back asynchronously.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControlUpdatePanel2() As UpdatePanel
            Dim panel As New UpdatePanel()
            UpdatePanel2 = panel
            panel.ContentTemplate = New CompiledTemplateBuilder(AddressOf __BuildControl__control21)
            panel.ID = "UpdatePanel2"
            __BuildControl__control22(panel.Triggers)
            Return panel
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlform1() As HtmlForm
            ' The single server form. Every posting control in both panels sits inside it, so
            ' their values travel back with its postbacks. Its children in order are the
            ' ScriptManager, the progress control, the title div, UpdatePanel1 and UpdatePanel2.
            Dim form As New HtmlForm()
            form1 = form
            form.ID = "form1"
            Dim parser As IParserAccessor = form
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            ' The ScriptManager is added before the progress control and both UpdatePanels,
            ' because ASP.NET AJAX requires it to come before the controls that use it.
            Dim manager As ScriptManager = __BuildControlScriptManager1()
            parser.AddParsedSubObject(manager)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim progress As UpdateProgress = __BuildControlupdateProgress1()
            parser.AddParsedSubObject(progress)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div class=""TitleDisplay"" style=""float: left;"">" & vbCrLf & "        Accident Register Cum Wound Certificate</div>" & vbCrLf & "    "))
            Dim mainPanel As UpdatePanel = __BuildControlUpdatePanel1()
            parser.AddParsedSubObject(mainPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim reasonPanel As UpdatePanel = __BuildControlUpdatePanel2()
            parser.AddParsedSubObject(reasonPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Return form
        End Function

        ''' <summary>
        ''' Adds the page's top-level children in document order: the doctype and html opening
        ''' literal, the head, the body opening, the form, and the closing tags. Panel and progress
        ''' contents are not created here; they are created later, when their templates are
        ''' instantiated.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As emr_accidentregwoundcertificate_aspx)
            ' Culture is set before any control is created or any text is formatted.
            InitializeCulture()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            Dim headCtrl As HtmlHead = __BuildControlHead1()
            parser.AddParsedSubObject(headCtrl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
            Dim form As HtmlForm = __BuildControlform1()
            parser.AddParsedSubObject(form)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            ' The base initialization runs first, before this class sets its resource pointer and
            ' builds its own tree.
            MyBase.FrameworkInitialize()
            ' This must run before the tree is built. Every CreateResourceBasedLiteralControl call
            ' and every WriteUTF8ResourceString call reads its slice from this pointer.
            Me.SetStringResourcePointer(__stringResource, 0)
            ' Builds the tree only after the resource pointer is set. Every resource-based literal
            ' created during the build reads its slice immediately or at render time from that
            ' pointer.
            __BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation for the Request collections. A value that looks like
            ' markup makes the first read of that collection throw, and that includes the Request
            ' reads in __RenderHead1.
            Me.Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' Returns a fixed value for this page type. The framework uses a page's type hash code as
        ''' part of its view-state checks, so changing the returned value changes what view state
        ''' this page accepts.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Public Overrides Function GetTypeHashCode() As Integer
            Return -1395448004
        End Function

        ''' <summary>
        ''' Hands the whole request to the base Page. That call runs FrameworkInitialize, the page
        ''' events and rendering, including the head's delegate and every template instantiation.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
