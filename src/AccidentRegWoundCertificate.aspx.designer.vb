Partial Public Class EMR_AccidentRegWoundCertificate

    '''<summary>
    '''Head1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Head1 As Global.System.Web.UI.HtmlControls.HtmlHead

    '''<summary>
    '''ScriptManager1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ScriptManager1 As Global.System.Web.UI.ScriptManager

    '''<summary>
    '''updateProgress1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents updateProgress1 As Global.System.Web.UI.UpdateProgress

    '''<summary>
    '''hdnInformedPolice control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hdnInformedPolice As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''txtWCNo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtWCNo As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtDOI control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtDOI As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtDTExam control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtDTExam As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtIdf1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtIdf1 As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtIdf2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtIdf2 As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtWhomBRT control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtWhomBRT As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtCause control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtCause As Global.System.Web.UI.HtmlControls.HtmlTextArea

    '''<summary>
    '''txtClinicalInj control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtClinicalInj As Global.System.Web.UI.HtmlControls.HtmlTextArea

    '''<summary>
    '''txtInvgst control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtInvgst As Global.System.Web.UI.HtmlControls.HtmlTextArea

    '''<summary>
    '''txtInjuryOpinion control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtInjuryOpinion As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtMedOfficer control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtMedOfficer As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''hidMedDocode control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hidMedDocode As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''txtIssuedTo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtIssuedTo As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtReqNo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtReqNo As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtstation control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtstation As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtSheets control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtSheets As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''OPtDyingYes control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents OPtDyingYes As Global.System.Web.UI.HtmlControls.HtmlInputRadioButton

    '''<summary>
    '''OPtDyingNo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents OPtDyingNo As Global.System.Web.UI.HtmlControls.HtmlInputRadioButton

    '''<summary>
    '''txtpolicerptno control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtpolicerptno As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''optpoliceyes control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents optpoliceyes As Global.System.Web.UI.HtmlControls.HtmlInputRadioButton

    '''<summary>
    '''optpoliceNo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents optpoliceNo As Global.System.Web.UI.HtmlControls.HtmlInputRadioButton

    '''<summary>
    '''txtpolicestation control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtpolicestation As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtInfoDate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtInfoDate As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtHowPoliceInformed control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtHowPoliceInformed As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''OptPMInformYes control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents OptPMInformYes As Global.System.Web.UI.HtmlControls.HtmlInputRadioButton

    '''<summary>
    '''OptPMInformNo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents OptPMInformNo As Global.System.Web.UI.HtmlControls.HtmlInputRadioButton

    '''<summary>
    '''txtPMInformPlace control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtPMInformPlace As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtAccePlace control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtAccePlace As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtDisCondition control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtDisCondition As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtdiagnosis control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtdiagnosis As Global.System.Web.UI.HtmlControls.HtmlTextArea

    '''<summary>
    '''txtWponorPoisn control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtWponorPoisn As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtRemarks control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtRemarks As Global.System.Web.UI.HtmlControls.HtmlTextArea

    '''<summary>
    '''cmbNatureInjuri control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cmbNatureInjuri As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''txtAdmDate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtAdmDate As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtDisDate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtDisDate As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''CmbPayType control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents CmbPayType As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''txtPayNo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtPayNo As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''hidDataExist control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hidDataExist As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''txtApprove control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtApprove As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''hdnApprove control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hdnApprove As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''btnApprove control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnApprove As Global.System.Web.UI.HtmlControls.HtmlInputButton

    '''<summary>
    '''btnAppCancel control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnAppCancel As Global.System.Web.UI.HtmlControls.HtmlInputButton

    '''<summary>
    '''btnPlInti control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnPlInti As Global.System.Web.UI.HtmlControls.HtmlInputButton

    '''<summary>
    '''btnSave control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnSave As Global.System.Web.UI.HtmlControls.HtmlInputButton

    '''<summary>
    '''btnPILoad control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnPILoad As Global.System.Web.UI.HtmlControls.HtmlInputButton

    '''<summary>
    '''hidArSlno control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hidArSlno As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''txtPIref control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtPIref As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtPIto control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtPIto As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtDate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtDate As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''optPI1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents optPI1 As Global.System.Web.UI.HtmlControls.HtmlInputRadioButton

    '''<summary>
    '''optPI2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents optPI2 As Global.System.Web.UI.HtmlControls.HtmlInputRadioButton

    '''<summary>
    '''optPI3 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents optPI3 As Global.System.Web.UI.HtmlControls.HtmlInputRadioButton

    '''<summary>
    '''optPI4 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents optPI4 As Global.System.Web.UI.HtmlControls.HtmlInputRadioButton

    '''<summary>
    '''optPI5 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents optPI5 As Global.System.Web.UI.HtmlControls.HtmlInputRadioButton

    '''<summary>
    '''optPI6 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents optPI6 As Global.System.Web.UI.HtmlControls.HtmlInputRadioButton

    '''<summary>
    '''optPI7 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents optPI7 As Global.System.Web.UI.HtmlControls.HtmlInputRadioButton

    '''<summary>
    '''optPI8 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents optPI8 As Global.System.Web.UI.HtmlControls.HtmlInputRadioButton

    '''<summary>
    '''hidoptionval control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hidoptionval As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hiddata1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hiddata1 As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hiddata2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hiddata2 As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''btnPIprint control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnPIprint As Global.System.Web.UI.HtmlControls.HtmlInputButton

    '''<summary>
    '''btnPisave control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnPisave As Global.System.Web.UI.HtmlControls.HtmlInputButton

    '''<summary>
    '''divPlInti control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents divPlInti As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''UpdatePanel1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents UpdatePanel1 As Global.System.Web.UI.UpdatePanel

    '''<summary>
    '''lblReasonHeading control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblReasonHeading As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''hidheading control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hidheading As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''btncloseReason control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btncloseReason As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''txtReason control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtReason As Global.System.Web.UI.HtmlControls.HtmlTextArea

    '''<summary>
    '''btnReasonSave control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnReasonSave As Global.System.Web.UI.HtmlControls.HtmlInputButton

    '''<summary>
    '''divCancelReason control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents divCancelReason As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''UpdatePanel2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents UpdatePanel2 As Global.System.Web.UI.UpdatePanel

    '''<summary>
    '''form1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm
End Class
