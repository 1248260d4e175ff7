
    <link href="../CSS/jquery-ui/jquery-ui.min.css" rel="stylesheet" type="text/css" />
    <script src="../Scripts/jquery.min.js" type="text/javascript"></script>
    <script src="../Scripts/jquery-ui.min.js" type="text/javascript"></script>
    <script src="../Scripts/jquery.datetimepicker.full.min.js" type="text/javascript"></script>
    <script type="text/javascript">
        $(document).ready(function () {
            $('#tabs').tabs();
            DrawDatePicker();
            Setwindow();
            SetPlaceFields();                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
         
            if ('');
            }
            $(window).resize(Setwindow);
        });

        function ShowSuccess(msg) {
            ShowError('Success', msg);
        }

        function ShowError(title, msg) {
            $('<div></div>').text(msg).dialog({ title: title, modal: true, buttons: { OK: function () { $(this).dialog('close').remove(); } } });
        }

        function ChangeLbl() {
            $('#btnSave').val('Update[Alt+S]');
        }

        // A saved certificate can be previewed, approved and sent to the police.
        function EnableBtn() {
            ChangeLbl();
            $('#btnPrint, #btnPlInti, #btnApprove, #btnAppCancel, #txtApprove').prop('disabled', false);
        }

        function FormFields() {
            return $('#tabs').find('input[type!="hidden"], textarea, select');
        }

        // An approved certificate is read-only until its approval is cancelled.
        function DisableCntrls() {
            FormFields().prop('disabled', true);
            $('#btnSave, #btnApprove, #txtApprove').prop('disabled', true);
        }

        function EnableCntrls() {
            if ($('#hdnApprove').val() != '') return;
            FormFields().not('.ClsNotDisable').prop('disabled', false);
            $('#btnSave').prop('disabled', false);
            if ($('#hidDataExist').val() == 'Y') EnableBtn();
            SetPlaceFields();
        }

        // The police station and post-mortem place are asked only when their radio says Yes.
        function SetPlaceFields() {
            $('#txtpolicestation').prop('disabled', !$('#optpoliceyes').prop('checked'));
            $('#txtPMInformPlace').prop('disabled', !$('#OptPMInformYes').prop('checked'));
        }

        function Setwindow() {
            $('#tabs').css('height', Math.max(260, $(window).height() - 150) + 'px');
        }

        function isNumber(evt) {
            var code = evt.which ? evt.which : evt.keyCode;
            return code < 32 || (code >= 48 && code <= 57);
        }

        function ClrscrPIOPt() {
            $('#txtPIData1, #txtPIData2').val('');
        }

        function LoadOptData() {
            var opt = $('#hidoptionval').val();
            if (opt != '') $('#optPI' + opt).prop('checked', true);
            $('#txtPIData1').val($('#hiddata1').val());
            $('#txtPIData2').val($('#hiddata2').val());
        }

        // A host may render no postback script for Approve, which starts disabled.
        $(document).on('click', '#btnApprove', function () {
            if (!this.onclick) __doPostBack('btnApprove', '');
        });

        $(document).on('click', '#btnAppCancel', function () {
            $('#divOverlaymsg, #divCancelReason').show();
            $('#txtReason').focus();
        });

        $(document).on('click', '#btnPlInti', function () {
            $('#btnPILoad').click();
        });

        $(document).on('click', '#imgClosePI', function () {
            $('#divPlInti').hide();
        });

        $(document).on('change keyup', '#txtPIData1', function () {
            $('#hiddata1').val($(this).val());
        });

        $(document).on('change keyup', '#txtPIData2', function () {
            $('#hiddata2').val($(this).val());
        });

        $(document).on('change', "input[name='optpolice'], input[name='OptPMInform']", SetPlaceFields);

        // Medical Officer and Approved by: a doctor is picked by name; the hidden input after the field
        // takes the doctor's code.
        $(document).on('focus', '.clsDictList', function () {
            if ($(this).data('ui-autocomplete')) return;
            $(this).autocomplete({
                minLength: 1,
                source: function (request, response) {
                    $.getJSON('../AjaxRequest.aspx?ReqType=EMR_GetDoctor&Name=' + encodeURIComponent(request.term), response);
                },
                focus: function () {
                    return false;
                },
                select: function (event, ui) {
                    $(this).val(ui.item.label);
                    $(this).next('input[type="hidden"]').val(ui.item.value);
                    return false;
                }
            });
        });
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                        
        $(document).on('click', '#btnPrint', function () {
                var VstIpNo;
                if ('' + '&ArSlno=' + ArSlno;
                window.open(url, '_blank');
            });

        $(document).on('click', '#btnPIprint', function () {
                var VstIpNo;                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                   
                if ('';
                window.open(url, '_blank');
            });

        // Choosing an option fetches the details saved for it.
        $(document).on('change', "input[name='optPI']", function () {
                var Option = $(this).val(), RequestUrl;
                $('#hidoptionval').val(Option);
                var VstIpNo;                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                        
                if ('' + "&Option=" + Option;
                $.getJSON(RequestUrl, function (data) {
                    $("#hiddata1").val(data.data1);
                    $("#hiddata2").val(data.data2);
                    LoadOptData();
                });
            });

        function DrawDatePicker() {
            $.datetimepicker.setLocale('en');
            $('#txtDOI').datetimepicker({ timepicker: false, format: 'd/m/Y', formatDate: 'd/m/Y', scrollInput: false });
            $('#txtDTExam, #txtInfoDate, #txtAdmDate, #txtDisDate, #txtDate, #txtPIData1').datetimepicker({
                format: 'd/m/Y h:i:s A', formatDate: 'd/m/Y', formatTime: 'H:i', step: 15, scrollInput: false,
                onShow: TimeLimit, onSelectDate: TimeLimit
            });                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                    
            if ('');
            }
        }

        // The visit's (OP) or admission's (IP) date is the earliest the date-time pickers allow; d is
        // "dd/MM/yyyy" followed by the time.
        function DatePickSetting(d) {
            var MinDate = d.split(" ")[0];
            if (MinDate == '') return;
            $('#txtDTExam, #txtInfoDate, #txtAdmDate, #txtDisDate, #txtDate, #txtPIData1').datetimepicker('setOptions', { minDate: MinDate });
        }

        // "hh:mm[:ss] [AM|PM]" after the date, as "HH:mm".
        function ToTime(d) {
            var p = d.split(" "), t = (p[1] || '').split(':'), h = parseInt(t[0], 10) || 0;
            if (p[2] == 'PM' && h < 12) h += 12;
            if (p[2] == 'AM' && h == 12) h = 0;
            return (h < 10 ? '0' : '') + h + ':' + (t[1] || '00');
        }

        // A picked date as "dd/MM/yyyy".
        function DayOf(ct) {
            return ('0' + ct.getDate()).slice(-2) + '/' + ('0' + (ct.getMonth() + 1)).slice(-2) + '/' + ct.getFullYear();
        }

        // On the earliest day, the time starts at the visit's or admission's time.
        function TimeLimit(ct) {                   
            if ('';
                AdmitTime = ToTime(AdmitTime);
                this.setOptions({ minTime: ct && DayOf(ct) == AdmitDate ? AdmitTime : false });
            }
            else {                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                            
                var VisitDate = '';
                VisitTime = ToTime(VisitTime);
                this.setOptions({ minTime: ct && DayOf(ct) == VisitDate ? VisitTime : false });
            }
        }
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                        
    </script>

                    <div class="divHeading">
                        Police Intimation
                        <img id="imgClosePI" src="../Img/Clear.png" alt="Close" title="Close" style="position: absolute;
                            right: 4px; top: 4px; width: 19px; height: 20px; cursor: pointer;" />
                    </div>
                    <table class="tblForm">
                        <tr>
                            <td>
                                Ref No :
                                                                                                                                   
                                                                                                   
                                                                                                   
                                                                 
                        </td>
                    </tr>
                </table>
                <table class="tblForm tblOptions">
                    <tr>
                        <td>
                                                                             <label for="optPI1"
                    id="lblPI1" style="font-weight: bold; cursor: pointer;">
                    Brought Dead</label>
                            </td>
                            <td>
                                                                                                                                   
                                                    <label for="optPI2"
                    id="lblPI2" style="font-weight: bold; cursor: pointer;">
                    Died during Treatment</label>
                            </td>
                        </tr>
                        <tr>
                            <td>
                                                                                                         <label for="optPI3"
                    id="lblPI3" style="font-weight: bold; cursor: pointer;">
                    Admitted</label>
                            </td>
                            <td>
                                                                                                                                   
                                    <label for="optPI4"
                    id="lblPI4" style="font-weight: bold; cursor: pointer;">
                    Discharged</label>
                            </td>
                        </tr>
                        <tr>
                            <td>
                                                      <label for="optPI5"
                    id="lblPI5" style="font-weight: bold; cursor: pointer;">
                    Referred to Higher Centre</label>
                            </td>
                            <td>
                                                                                                                                  <label for="optPI6"
                    id="lblPI6" style="font-weight: bold; cursor: pointer;">
                    Absconded</label>
                            </td>
                        </tr>
                        <tr>
                            <td>
                                                                                                           <label for="optPI7"
                    id="lblPI7" style="font-weight: bold; cursor: pointer;">
                    Unidentified Patient</label>
                            </td>
                            <td>
                                                                                                                                   
                             </td></tr>
                </table>
                <div class="divPIData">
                    Date &amp; Time : <input type="text" id="txtPIData1" readonly="readonly" />
                    Remarks : <input type="text" id="txtPIData2" maxlength="100" />
                </div>
                                                        
        <div id="tabs">
            <ul>
                <li><a href="#tabCertificate">Wound Certificate</a></li>
                <li><a href="#tabPolice">Police</a></li>
                <li><a href="#tabDischarge">Accident &amp; Discharge</a></li>
            </ul>
            <div id="tabCertificate">
        <table class="tblForm">
            <tr>
                <td class="lbl">
                    W.C. No</td>
                <td>
                                                                                                                       
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                                                   
                                                                          
                </td>
                <td class="lbl">
                    Date of Injury</td>
                <td>
                                                                                                                       
                                          
                </td>
            </tr>
            <tr>
                <td class="lbl">
                    Date &amp; Time of Examination</td>
                <td>
                                                                                                                       
                                                       
                </td>
                <td class="lbl">
                    Identification Mark 1</td>
                <td>
                                                                                                                       
                                                                                                   
                </td>
            </tr>
            <tr>
                <td class="lbl">
                    Identification Mark 2</td>
                <td>
                                                                                                                       
                                                                
                </td>
                <td class="lbl">
                    Brought by</td>
                <td>
                                                                                                                       
                                                                                                   
                                                         
                </td>
            </tr>
            <tr>
                <td class="lbl">
                    Cause (alleged)</td>
                <td colspan="3">
                                                                                                                       
                                                                  
                </td>
            </tr>
            <tr>
                <td class="lbl">
                    Clinical Injuries</td>
                <td colspan="3">
                                                                                                                       
                                                                    
                </td>
            </tr>
            <tr>
                <td class="lbl">
                    Investigations</td>
                <td colspan="3">
                                                                                                                       
                                                             
                </td>
            </tr>
            <tr>
                <td class="lbl">
                    Opinion on Injury</td>
                <td>
                                                                                                                       
                                                                       
                </td>
                <td class="lbl">
                    Medical Officer</td>
                <td>
                                                                                                                       
                                                                                              
                </td>
            </tr>
            <tr>
                <td class="lbl">
                    Issued To</td>
                <td>
                                                                                                                       
                                                           
                </td>
                <td class="lbl">
                    Requisition No</td>
                <td>
                                                                                                                       
                                                                                                   
  
                </td>
            </tr>
            <tr>
                <td class="lbl">
                    Station</td>
                <td>
                                                                                                                       
                                                           
                </td>
                <td class="lbl">
                    No. of Sheets</td>
                <td>
                                                                                                                       
                                        
                </td>
            </tr>
        </table>
    </div>
            <div id="tabPolice">
        <table class="tblForm">
            <tr>
                <td class="lbl">
                    Dying Declaration</td>
                <td>
                                                                                                                       
                                                                                                   
                                                                                             <label for="OPtDyingNo"
                        id="Label4" style="font-weight: bold; cursor: pointer;">
                        No</label>
                </td>
                <td class="lbl">
                    Police Report No</td>
                <td>
                                                                                                                       
                                                                                               
                </td>
            </tr>
            <tr>
                <td class="lbl">
                    Police Informed</td>
                <td>
                                                                                                                       
                                                                 <label for="optpoliceNo"
                        id="Label1" style="font-weight: bold; cursor: pointer;">
                        No</label>
                </td>
                <td class="lbl">
                    Police Station</td>
                <td>
                                                                                                                       
                                                                                                   
   
                </td>
            </tr>
            <tr>
                <td class="lbl">
                    Date &amp; Time Informed</td>
                <td>
                                                                                                                       
                                                                       
                </td>
                <td class="lbl">
                    How Police Informed</td>
                <td>
                                                                                                                       
                                                    
                </td>
            </tr>
            <tr>
                <td class="lbl">
                    Post-mortem Informed</td>
                <td>
                                                                                                                       
                                                                <label for="OptPMInformNo"
                        id="Label6" style="font-weight: bold; cursor: pointer;">
                        No</label>
                </td>
                <td class="lbl">
                    Post-mortem Place</td>
                <td>
                                                                                                                       
                                                                                         
                </td>
            </tr>
        </table>
    </div>
            <div id="tabDischarge">
        <table class="tblForm">
            <tr>
                <td class="lbl">
                    Place of Accident</td>
                <td>
                                                                                                  
                </td>
                <td class="lbl">
                    Condition at Discharge</td>
                <td>
                                                                                                                       
                                                                                                   
         
                </td>
            </tr>
            <tr>
                <td class="lbl">
                    Diagnosis</td>
                <td colspan="3">
                                                                                                                       
                                                                    
                </td>
            </tr>
            <tr>
                <td class="lbl">
                    Weapon or Poison</td>
                <td colspan="3">
                                                                                                                       
                                                                                                   
      
                </td>
            </tr>
            <tr>
                <td class="lbl">
                    Remarks</td>
                <td colspan="3">
                                                                                                                       
                                                              
                </td>
            </tr>
            <tr>
                <td class="lbl">
                    Nature of Injury</td>
                <td>
                                                                                                                       
                                                                
                </td>
                <td class="lbl">
                    Date of Admission</td>
                <td>
                                                                                                                       
                                                                                                 
                </td>
            </tr>
            <tr>
                <td class="lbl">
                    Date of Discharge</td>
                <td>
                                                                                                                       
              
                </td>
                <td class="lbl">
                    Pay Type</td>
                <td>
                                                                                                                       
                                                                                                   
     
                </td>
            </tr>
            <tr>
                <td class="lbl">
                    Pay No</td>
                <td>
                                                                                                                       
                            
                </td>
            </tr>
        </table>
    </div>
        </div>
        <table class="tblForm tblApprove">
            <tr>
                <td class="lbl">
                    Approved by</td>
                <td>
                                                                                                                       
                                
                                </td>
                            </tr>
                        </table>
            <div class="divButtons">
                                                                                                                   
                                                                                                   
                                                                             
                        </td>
                    </tr>
                </table>
                                                                                                               
                                                                                                   
                                                         