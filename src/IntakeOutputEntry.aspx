<%@ Page Title="" Language="VB" MasterPageFile="~/PatientCarePage.master" AutoEventWireup="false" CodeFile="IntakeOutputEntry.aspx.vb" Inherits="NS_IntakeOutputEntry" EnableEventValidation="false" Debug="True" %>

<%@ Register Src="~/UserControl/PatientInfo.ascx" TagName="PatientInfo" TagPrefix="uc2" %>
<%@ Import Namespace="CylazaFx40.Sysatro.CAS.Core.Enum" %>
<asp:Content ID="Content3" ContentPlaceHolderID="cphStyleSheet" Runat="Server">


    <link href="../css/buttons.css" rel="stylesheet" />

    <link href="../css/welcome-ns.css" rel="stylesheet" />
    <link href="../css/isaac.001.css" rel="stylesheet" />

     <!--Nursing.Reports-->
    <style type="text/css">
        .IntakeTitle {
            text-align: right;
            background-color: #FFFFCC;
        }
        Tr.OutputTitle{
            background-color: #ECEBEA;
        }
        #divShowApprovedMOH {
            z-index: 100;
            padding: 10px;
            position: absolute;
            margin: 0;
            /*left: 17.5%;
            top: 30px;*/
            left: 24%;
            top: 750px;
            width: 40%;
            background-color: #FFFFFF;
        }
        #PanelComment12 {
            z-index: 100 !important;
            padding: 10px; 
            background-color: #FFFFFF; 
            border: 1px solid; 
            position: absolute;
            left: 17.5%;
            top: 30px;
            width: 75%;
            background-color: #FFFFFF;
             overflow-x: hidden;
             overflow-y:scroll; 
        }
        #PanelRecord{
            height:auto;
            padding: 10px; 
            background-color: #FFFFFF; 
            border: 1px solid; 
            position: absolute;
            left: 10%;
            top: 6%;
            width: 80%;
            background-color: #FFFFFF;
            overflow-x: hidden;
            overflow-y:scroll;
        }
    </style>
</asp:Content>

<asp:Content ID="Content2" ContentPlaceHolderID="cphOthers" Runat="Server">

    <script type="text/javascript" src="../javascript/jquery-1.9.1.js"></script>

    <script type="text/javascript" src="../javascript/jquery.Showfor.003.js"></script>
    <script src="../javascript/IntakeOutputEntry.js?id=01012021" type="text/javascript"></script>

    <script type="text/javascript" src="../javascript/NavigationSorting.js"></script>
    <link href="../css/NavigationSorting.css" rel="stylesheet" type="text/css" />


    <script type="text/javascript" src="../javascript/jquery.blockUI.002.js"></script>

    <script type="text/javascript" src="../javascript/jquery.cookie.js"></script>
    <script type="text/javascript" src="../javascript/drug-order-entry/popup-form.js?t=1"></script>
    <script type="text/javascript" src="../javascript/commentPopUp.js"></script>
    <%--  Disable back key--%>
    <script type="text/javascript" src="../javascript/limitbackkey.js?version=27.11.2020_4"></script>
</asp:Content>

<asp:Content ID="Content1" ContentPlaceHolderID="cphBody" Runat="Server">

    <div style="width:300px; top:520px; left:610px; margin:0 auto; position:absolute; float:left; padding-top:0px; z-index:14"  id="PanelComment12">
    </div>
    <div id="PanelRecord" style="border:solid 1px;background-color:#FAFAD2;display:none;z-index:99">
                    <div ID="Panel1" runat="server">
                        <b><a class="btn11" style="width:20px !important;" href="#" onclick="Close_Popup('PanelRecord');return false;">Close</a></b>
                        <table style="width: 100%; border:solid 1px;" cellpadding="0" cellspacing="0">
                            <%= GetCssHeaderPopup()%>
                            <tbody>
                                <tr>
                                    <td colspan="6">
                                        <div ID="dvGrid">
                                            
                                        </div>
                                    </td>
                                </tr>
                            </tbody>
                       </table>
                    </div>
                </div>
    <div id="PanelGrid" style="display:none;">
          
    </div>

    <div style="clear: both"></div>
    <uc2:PatientInfo ID="PatientInfo1" runat="server" />
    <div style="clear: both"></div>

    <div class="sub-title">
            INTAKE - OUTPUT
    </div>

    <!--InTake: Dịch từng giờ -->
    <div style="clear: both"></div>
    <div style="padding: 0px 0px 5px 0px; text-align: left; font-weight: bold;width:100%;vertical-align:top" id="tblIntake">
           
            <div style="width: 100%;left:0px;line-height:22px;vertical-align:middle;text-align:right; padding:0 0 10px 0px;search-form" id="tblNavigationSorting">
                <select style="width:85px;display:none" id="ddlSortByDateRang">
                    <option value="0">Latest</option>
                    <option value="1">Oldest</option>
                    <option value="2">Specific Date Range...</option>
                </select>
                <div style="float:left;color: #328038;display:none" id = "lblSpecificDate">
                    <label style="font-weight:bold">Specific Date(s)</label>
                    <input style="width:180px" type="text" id="txtNPSpecificDateRange" onchange="GetFullDateTime('NP');txtNPFromDate = $('#txtNPFromDate').val(); txtNPToDate = $('#txtNPToDate').val();" readonly="true"/>
                </div>
                 <div style="float:left;color: #328038;margin-right:8px">
                    <label style="font-weight:bold">From</label>
                    <input style="width:90px" type="text" maxlength="4" id="txtFromHour" onchange="GetNPVisitHisIOPage_FromHour_Keypress(event,'from_hour')" placeholder="00:00" />
                    <input style="width:95px" type="text" maxlength="4" id="txtFromDate" onchange="GetNPVisitHisIOPage_FromDate_Keypress(event,' + from_date + ')"  placeholder="DD/MM/YYYY"/>
                </div>
                <div style="float:left;color: #328038">
                    <label style="font-weight:bold">To</label>
                     <input style="width:90px" type="text" maxlength="4" id="txtToHour" onchange="GetNPVisitHisIOPage_ToHour_Keypress(event,'to_hour')" placeholder="23:59"/>  
                      <input style="width:95px" type="text" maxlength="4" id="txtToDate" onchange="GetNPVisitHisIOPage_ToDate_Keypress(event,' + to_date + ')"  placeholder="DD/MM/YYYY"/>
                </div>

                <div style="float:right">
                    <a class="btn-search" style="float:right;margin-right:-4px;position:relative" href="#" onclick="ResetTime('NP',5);GetNPVisitHisNew(1);return false;">Refresh</a>
                </div>

                <div style="float:right">
                    <a class="btn-search" style="float:left;margin-right:-4px;position:relative" href="#" onclick="ResetTime('NP',2);GetNPVisitHisNew(1);return false;">
                        Last 48 Hours
                    </a>
                </div> 
                <div style="float:right">
                    <a class="btn-search" style="float:left;margin-right:-4px;position:relative" href="#" onclick="ResetTime('NP',1);GetNPVisitHisNew(1);return false;">
                        Last 24 Hours
                    </a>
                </div>
            </div>
        <div style="float: left;top:250px;width: 53%;vertical-align:top; margin-right:2.65%" id = "Tbl_Intake">
                <asp:Repeater runat="server" ID="RptHead">
                                <HeaderTemplate>
                    <table class="tblWrap" style="width:95%;left:0px !important" id="table_header">
                        <tr>
                            <th colspan="3" style="position:relative;text-align:center; width:5%">
                                Comment
                                 <a href="#" onclick="IsEdit=0;IsPopupView=1;GetNPIntakeOutputHistoryNew();return false;" style="font-weight:normal;moz-transform:scale(.8);-webkit-transform:scale(.8);position:absolute;left: -20px;bottom: 3px;">
                                                  <span style="color:blue;text-decoration-line: underline;font-weight:normal">View All</span>
                                            </a>
                            </th>

                        </tr>
                                     <%--Header Type of Order --%>
                        <tr class="">
                            <th colspan="2"></th>
                            <th colspan="6" id="header_Intake">
                                <a href="#" onclick="ShowInterMedL2Page('1');return false;"><span style="color:blue;text-decoration-line: underline;">INTAKE</span></a>
                            </th>
                           
                            <th colspan="8" id="header_Output">
                                <a href="#" onclick="ShowInterMedL2Page('2');return false;"><span style="color:blue;text-decoration-line: underline;">OUTPUT</span></a> 
                            </th>
                            <th colspan="2">
                                <a href="#" onclick="ShowInterMedL2Page('3');return false;"><span style="color:blue;text-decoration-line: underline;">BLADDER IRRGN ML</span></a>
                            </th>
                            
                        </tr>

                        <%--Header Time --%>
                               <tr class="tr-head-date2">
                            <th style="text-align: left; width: 5%;" rowspan="3">
                                Date<br />
                                
                            </th>
                            <th style="text-align: center;width: 6%;" colspan="2" rowspan="2">
                                Time of occurrence<br />
                            </th>
                            <th style="text-align: center;" colspan="4">
                                Oral(ml)<br />
                            </th>
                            <th colspan="2">IV</th>
                            <th style="text-align: center" rowspan="3">Others</th>

                            <th colspan="2">NGT</th>
                            <th colspan="2">Wound Drainage</th>
                            <th colspan="2">Urine</th>
                            <th colspan="2">Others</th>
                        </tr>


                        <tr class="tr-head-date2">
                            <th style="text-align:center"> 
                                Water
                            </th>
                            <th style="text-align: center;"> 
                                Milk
                            </th>
                            <th style="text-align: center;">
                                Formula Feeds
                            </th>
                            <th style="text-align: center;">
                                Total
                            </th>
                            <th style="text-align: center;">
                                Parenteral(Blood, Colloid, Medication)
                            </th>
                            <th style="text-align: center;">
                                Other
                            </th>

                               <th style="text-align: center;">
                                Water
                            </th>
                            <th style="text-align: center;">
                                Drips
                            </th>
                            <th style="text-align: center;">
                                Drip
                            </th>

                            <th style="text-align: center;">
                                Amt
                            </th>


                            <th style="text-align: center;">
                                Drip
                            </th>
                            <th style="text-align: center;">
                                Amt
                            </th>
                        </tr>


                    </table>
                </HeaderTemplate>
                <ItemTemplate>

                </ItemTemplate>
                <FooterTemplate>
                    <table class="tblWrap" style="width:95%;left:0px !important" id="table_footer">
              <tr class="OutputTitle">
                                            
                                            <th style="text-align: center; width: 25%;" id="thCapIntake">INTAKE
                                            </th>
                                            <th style="text-align: center; width: 25%;" id="thCapOutput">OUTPUT
                                            </th>
                                            <th colspan="2" style="text-align: center; width: 8%;" id="thBladderIn">Bladder Irrgn(ml)
                                            </th>
                                            <th colspan="2" style="text-align: center; width: 10%;" id="thBladderOut">Bladder Irrgn(ml)
                                            </th>
                                        </tr>
                                        <tr class="">
                                            
                                            <th colspan="1" id="thrtIOBalance">
                                                <input id="hddr_txtIOBalance" style="width: 85%; padding-right: 1px; border-style: none; text-align: right;" type="text"  disabled="disabled" title="Total Intake"/>
                                            </th>
                                            <th id ="thrtDrainage">
                                                <input id="hddr_txtDate" type="text" style="width: 95%; padding-right: 1px; border-style: none;" />
                                            </th>

                                            <th colspan="4" id="thrtOral">
                                                <input id="txtIntakeNGT" style="width: 80%; padding-right: 1px; border-style: none; text-align: right;" type="text" disabled="disabled" />
                                                <input id="hddr_txtTotalInOral" type="text" style="width: 40%; padding-right: 1px; border-style: none; text-align: right;" disabled="disabled" />
                                                <input id="hddr_hdnTotalInOral" type="hidden" value="0" />
                                            </th>

                                            <th colspan="2" id="thrtParentral">
                                                <input id="hddr_txtTotalInParentral" type="text" style="width: 40%; padding-right: 1px; border-style: none; text-align: right;" disabled="disabled" />
                                                <input id="hddr_hdnTotalInParentral" type="hidden" value="0" />
                                            </th>
                                            <th id="thrtOtherInTake">
                                                <input id="hddr_txtTotalInOther" style="width: 40%; padding-right: 1px; border-style: none; text-align: right;" type="text"  disabled="disabled" />
                                                <input id="hddr_hdnTotalInOther" type="hidden" value="0" />
                                            </th>
                                            <th colspan="2" id="thrtBladderInItem">
                                                <input id="hddr_txtBladderIrrgIn" style="width: 40%; padding-right: 1px; border-style: none; text-align: right;" type="text"  disabled="disabled" />
                                                <input id="hddr_hdnBladderIrrgn" type="hidden" value="0" />
                                            </th>
                                            <th id="thrtTotalInTake">
                                                <input id="hddr_txtInTakeTotal" style="width: 40%; padding-right: 1px; border-style: none; text-align: right;display:none;" type="text"  disabled="disabled" />
                                                <input id="hddr_hdnInTakeTotal" type="hidden" value="0" />
                                            </th>
                                        
                                            <th colspan="2" id="thrtNGT">
                                                <input id="hddr_txtTotalNGT" style="width: 85%; padding-right: 1px; border-style: none; text-align: right;" type="text"  disabled="disabled" />
                                                <input id="hddr_hdnTotalNGT" type="hidden" value="0" />
                                            </th>
                                            <th id="thrtOutTakeOthers">
                                                <input id="hddr_txtTotalOutOther" style="width: 85%; padding-right: 1px; border-style: none; text-align: right;" type="text" disabled="disabled" />
                                                <input id="hddr_hdnTotalOutOther" type="hidden" value="0" />
                                            </th>
                                            <th id="thrtOutDrainage">
                                                <input id="hddr_txtTotalOutDrainage" style="width: 40%; padding-right: 1px; border-style: none; text-align: right;" type="text" disabled="disabled" />
                                                <input id="hddr_hdnTotalOutDrainage" type="hidden" value="0" />
                                            </th>
                                            <th id="thrtOutUrine">
                                                <input id="hddr_txtTotalOutUrine" style="width: 85%; padding-right: 1px; border-style: none; text-align: right;" type="text" disabled="disabled" />
                                                <input id="hddr_hdnTotalOutUrine" type="hidden" value="0" />
                                            </th>
                                            <th id="thrtOutOthers">
                                                <input id="hddr_txtTotalOutItemOther" style="width: 40%; padding-right: 1px; border-style: none; text-align: right;" type="text" disabled="disabled" />
                                                <input id="hddr_hdnTotalOutItemOther" type="hidden" value="0" />
                                            </th>
                                            <th colspan="2" id="thrtBladderOutItem">
                                                <input id="hddr_txtBladderIrrgOut" style="width: 40%; padding-right: 1px; border-style: none; text-align: right;" type="text" disabled="disabled" />
                                                <input id="hddr_hdnBladderIrrgOut" type="hidden" value="0" />
                                            </th>
                                        </tr>
                    </table>                          
                                </FooterTemplate >
                            </asp:Repeater>
        </div>
        <div style="width: 45%;float: left;margin-left:11%;vertical-align:top" id = "Tbl_Output">
                   
        </div>
    </div>
</asp:Content>
