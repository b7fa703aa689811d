<%@ Page  Language="vb" EnableEventValidation="false" AutoEventWireup="true" CodeBehind="IntakeOutputEntry.aspx.vb" Inherits="NS_IntakeOutputEntry" EnableViewState="True" Culture="auto" meta:resourcekey="PageResource2" UICulture="auto" %>

<%@ Register Assembly="CylazaFx40.Sysatro.CAS.Core" Namespace="CylazaFx40.Sysatro.CAS.Core"
    TagPrefix="cc2" %>
<%@ Register Assembly="CylazaFx40.Sysatro.CAS.Core" Namespace="CylazaFx40.Sysatro.CAS.Core"
    TagPrefix="CAS" %>
<%@ Register Assembly="CylazaFx40.Sysatro.CAS.Core" Namespace="CylazaFx40.Sysatro.CAS.Core"
    TagPrefix="cc1" %>
<!DOCTYPE html>
<html <%=Cylaza.util.dir ()%>>
    <head runat="server">
        <meta http-equiv="X-UA-Compatible" content="IE=Edge" />
    </head>
    <body id="Body1" runat="server">
        <link href="StyleSheet/ns.scheduleofcare.css" type="text/css" rel="Stylesheet" />
        <style type="text/css">
            .tbl_IO
            {
                width: 100%;
            }

                .tbl_IO th, .tbl_IO td
                {
                    padding: 4px;
                }

                .tbl_IO tr
                {
                    cursor: pointer;
                }
        </style>
        <script type="text/javascript" language="javascript" src="Script/Javascript.js?q=1.4.5"></script>
        <script type="text/javascript" language="javascript" src="Script/ns.utils.js?q=1.4.5"></script>
        <form id="formIntakeOutput" runat="server" target='<%= IIf((Not (Request.Form("HidIsTransfusionDone")) Is Nothing) AndAlso Request.Form("HidIsTransfusionDone").ToString() = "1" AndAlso Not String.IsNullOrEmpty(Session("ReportPath")), "_blank", "_self") %>'>
            <asp:ScriptManager ID="smDS" runat="server" EnablePartialRendering="true">
            </asp:ScriptManager>
            <div style="width: 610px; margin: auto; text-align: center;">
                <table cellpadding="0" cellspacing="0" id="tblIntakeOutputEntryContent" runat="server" style="table-layout: fixed; width: 610px; margin-top: 10px;
                    border-spacing: 0;" dir="<%=  Cylaza.util.dirValue() %>">
                    <tr>
                        <td valign="top">
                            <div style="height: 30px; background-color: #B3D3DF; width: 610px; valign: middle;">
                                <div style="float: right; padding-top: 3px; padding-right: 5px;" class="backButton"
                                    onclick="window.open('ScheduleofCare.aspx', '_self');" title='<%= GetLocalResourceObject("btnBackToolTip.ToolTip")%>'>
                                </div>
                                <table style="width: 100%">
                                    <tr>
                                        <td style="text-align: left; padding-left: 5px">
                                            <asp:Label ID="lblMessage" CssClass="lblValue" runat="server" Style="padding-left: 10px;
                                                word-wrap: break-word; padding-right: 10px; color: Red;" meta:resourcekey="lblMessageResource2">
                                            </asp:Label>
                                        </td>
                                        <td style="text-align: left;">
                                            <asp:Label ID="lblIOSheetMessage" CssClass="lblValue" runat="server" Style="display: none;
                                                word-wrap: break-word; width: 100%;" meta:resourcekey="lblIOSheetMessageResource2">
                                            </asp:Label>
                                        </td>
                                    </tr>
                                    <tr>
                                        <td style="text-align: right; padding-right: 5px; width: 100%;">
                                            <asp:DropDownList ID="ddl_CurrentWard" CssClass="DropDownListCSS" Width="250px" runat="server"
                                                AutoPostBack="True" meta:resourcekey="ddl_CurrentWardResource2">
                                            </asp:DropDownList>
                                        </td>
                                    </tr>
                                </table>
                            </div>
                            <div runat="server" id="ShowPrintIcon" style="float: right;">
                                <div class="branding">
                                </div>
                            </div>
                            <div>
                                <asp:Panel ID="pnlAssessmentCategory" runat="server" BackColor="White" meta:resourcekey="pnlAssessmentCategoryResource2">
                                </asp:Panel>
                            </div>
                            <div id="menuTab" class="NGLABCtrl_TabContainer" style="width: 610px; margin-top: 10px;
                                text-align: center; float: left; height: 30px; overflow: auto;">
                            </div>
                            <div id="outerdiv" class="outerdiv" style="width: 600px; height: 100%">
                                <asp:Panel runat="server" ID="pnlViewIO" Style="padding-top: 10px;" BackColor="White"
                                    meta:resourcekey="pnlViewIOResource2">
                                    <div id="Div3" style="padding-top: 10px; width: 590px; float: left; height: 30px;
                                        padding-left: 10px; padding-right: 10px;">
                                        <div style="width: 100%;">
                                            <div style="float: left; width: 205px; padding-left: 20px;">
                                                <asp:DropDownList ID="ddlEventSheet" runat="server" AutoPostBack="True" CssClass="DropDownListCSS"
                                                    Width="200px" meta:resourcekey="ddlEventSheetResource2">
                                                </asp:DropDownList>
                                            </div>
                                            <div style="float: left;">
                                                <div style="padding-top: 3px; padding-left: 20px; vertical-align: middle; width: 250px;">
                                                    <asp:Label runat="server" CssClass="lblCaption" ID="lblFromDate" meta:resourcekey="lblFromDateResource2"></asp:Label>
                                                    <div style="float: right; width: 145px;">
                                                        <My:DateCtrl runat="server" ID="dtFromDate" ReadOnly="True" CssClass="lblValue" Width="70px"
                                                            Type="DateOnly" IsDateFuture="true" AutoPostBack="True" meta:resourcekey="dtFromDateResource2" />
                                                    </div>
                                                </div>
                                                <div style="padding-top: 3px; padding-left: 20px; vertical-align: middle; width: 250px;">
                                                    <asp:Label runat="server" CssClass="lblCaption" ID="lblToDate" meta:resourcekey="lblToDateResource2"></asp:Label>
                                                    <div style="float: right; width: 145px;">
                                                        <My:DateCtrl runat="server" ID="dtToDate" ReadOnly="True" CssClass="lblValue" Width="70px"
                                                            Type="DateOnly" IsDateFuture="true" AutoPostBack="True" meta:resourcekey="dtToDateResource2" />
                                                    </div>
                                                </div>
                                            </div>
                                            <div style="clear: both;">
                                            </div>
                                        </div>
                                        <div style="padding-top: 3px; padding-left: 20px; vertical-align: middle; float: left;
                                            width: 250px;">
                                        </div>
                                        <div style="padding-top: 3px; padding-left: 20px; vertical-align: middle; float: right;
                                            width: 250px;">
                                        </div>
                                    </div>
                                    <div style="width: 100%; float: left;">
                                        <asp:CheckBox ID="chkWithInactive" runat="server" CssClass="lblCaption" AutoPostBack="True"
                                            meta:resourcekey="chkWithInactiveResource2" />
                                    </div>
                                    <asp:CheckBox ID="chkBalanceAdjust" runat="server" CssClass="lblCaption" AutoPostBack="True" />
                                    <div style="width: 575px; float: left; padding-left: 25px; padding-right: 10px;">
                                        <asp:Repeater ID="RepIOSheets" runat="server">
                                            <HeaderTemplate>
                                                <table class="tbl_IO" cellspacing="0" border="1" cellpadding="0">
                                                    <thead>
                                                        <tr style="background-color: #E5EDF4; position: sticky; top: 0; z-index: 100;">
                                                            <th class="colhead" colspan="2" style="border-bottom: 0; text-align: left; font-weight: normal;
                                                                text-indent: 2px; width: 60%">
                                                                <%=GetLocalResourceObject("lblIOType")%>
                                                            </th>
                                                            <th class="colhead" style="width: 25%; text-align: center; border-bottom: 0; font-weight: normal;">
                                                                <%=GetLocalResourceObject("lblModifyFrom")%>
                                                            </th>
                                                            <th class="colhead" style="width: 15%; text-align: center; border-bottom: 0; font-weight: normal;">
                                                                <%=GetLocalResourceObject("lblModifyTo")%>
                                                            </th>
                                                        </tr>
                                                    </thead>
                                                </table>
                                            </HeaderTemplate>
                                            <ItemTemplate>
                                                <table class="tbl_IO" cellspacing="0" border="1" cellpadding="0">

                                                    <tr style=" <%# If(Common.FormatString(Eval("IOSheetCode"), "", "CDBNull")=Request.form("hidIOSheetCode"),"background-color: hsl(205deg 72% 81%);color:white" ,"background_color:inherit" )%>"
                                                        id="trIOSheet" runat="server" data-iosheetcode="<%#Eval("IOSheetCode")%>"
                                                        onclick="callIOEntry('<%# Eval("IOSheetCode")%>' ,'<%# Eval("IOCode")%>',this)">
                                                        <td>
                                                            <table class="tbl_IO" width="100%" cellspacing="0" border="0" cellpadding="0">
                                                                <%If Common.FormatString(Request.Form("hidIOCode")) = String.Empty Then%>
                                                                <tr runat="server" id="trIOType" onclick="CallIOTransfusion(event)">
                                                                    <%Else%>
                                                                    <tr runat="server" id="trIOType" onclick="CallIOTransfusion(event)">
                                                                        <%End If%>
                                                                        <td style="width: 3%; text-align: left; background-color: <% if common.FormatString(Request.Form("hidIOCode")) =common.formatstring( Eval("IOCode")) then response.Write("#B3D3DF") else Response.write ("#E5EDF4")%>;">
                                                                            <%#If(Eval("balance") > 0, "<img id='ImgBalance" & Eval("IOCode") & "' src='../img/number_blue_c.gif'/>", If(Eval("balance") < 0, "<img id='ImgBalance" & Eval("IOCode") & "' src='../img/number_red_c.gif'/>", ""))%>
                                                                        </td>
                                                                        <td id="tdIOtype" runat="server" style="width: 57%; background-color: <% if common.FormatString(Request.Form("hidIOCode")) = common.formatstring( Eval("IOCode")) then response.Write("#B3D3DF") else Response.write ("#E5EDF4")%>">
                                                                            <asp:Label CssClass="lblCaption" ID="tdIOTransfusionType" data-iosheetcode='<%# Eval("IOSheetCode")%>'
                                                                                Text='<%# HttpUtility.HtmlEncode(Common . FormatString(Eval("IOTransfusionType")))%>' runat="server"></asp:Label>
                                                                        </td>
                                                                        <td id="tdIOFrom" data-iocode='<%# Eval("IOCode")%>' style="width: 20%; text-align: left;
                                                                            background-color: <% if common.FormatString(Request.Form("hidIOCode")) = common.formatstring( Eval("IOCode")) then response.Write("#B3D3DF") else Response.write ("#E5EDF4")%>">
                                                                            <table style="width: 100%;">
                                                                                <tr align="center">
                                                                                    <td>
                                                                                        <input type="checkbox" id="chk" data-iocode='<%# Eval("IOCode")%>'  onClick="doFromCheckBox('tdTo0','<%# Eval("TD1")%>', '<%# Eval("TD2")%>');doSumFrom('tdFromTotal','<%# Eval("TD1")%>','<%# Eval("TD2")%>','bladder','fromdate'); EnableDisableOkBtn('<%# Eval("TD1")%>', '<%# Eval("TD2")%>');SetValue('tdFromTotal', '<%# Eval("TD3")%>','0','hidHCTotal','hidHBTotal','fromdate','hidDailyBalance','hidPrevBalance' )"/>
                                                                                    </td>
                                                                                    <td style="text-align: left">
                                                                                        <My:DateCtrl CssClass="lblCaption" ID="dt" runat="server" type="dateonly" Width="80px"
                                                                                            ReadOnly="True" DoNotDisableSelection="true"></My:DateCtrl>
                                                                                    </td>
                                                                                </tr>
                                                                            </table>
                                                                        </td>
                                                                        <td id="tdTo0" style="color: blue; text-align: right; width: 20%; background-color: <% if common.FormatString(Request.Form("hidIOCode")) = common.formatstring( Eval("IOCode")) then response.Write("#B3D3DF") else Response.write ("#E5EDF4")%>">
                                                                            <%#formatnumber(Eval("TD3"),2)%>
                                                                        </td>
                                                                    </tr>
                                                            </table>
                                                        </td>
                                                    </tr>
                                                    <tr id="trTotalOutput" visible="false" runat="server">
                                                        <td colspan="2">
                                                            <table width="100%" cellspacing="0" border="1" cellpadding="0">
                                                                <tr style="background-color: #E5EDF4">
                                                                    <td style="text-indent: 6px; height: 20px; width: 70%;" align="left" valign="middle">
                                                                        <asp:Label runat="server" Text='<%# HttpUtility.HtmlEncode(Eval("IOSheetText")) %>' ID="label1" CssClass="lblCaption"></asp:Label>
                                                                    </td>
                                                                    <td style="text-align: right; font-weight: bold; width: 15%" class="lblCaption">
                                                                        <%#formatnumber(If(Eval("IOSheetText") Like Common.GetValue(Scheduling, "IOTotal"), Eval("NGTIntake"), Eval("NGTOutput")), 2)%>
                                                                    </td>
                                                                    <td style="text-align: right; font-weight: bold; width: 15%" class="lblCaption">
                                                                        <%#formatnumber(If(Eval("IOSheetText") Like Common.GetValue(Scheduling, "IOTotal"), Eval("OtherIntake"), Eval("OtherOutput")), 2)%>
                                                                    </td>
                                                                </tr>
                                                            </table>
                                                            <td>
                                                    </tr>

                                                    <%# IIf(Eval("Type") = 0, "", IIf(Eval("Type") = 1, "<tr>
                                    <td colspan='3' style='padding-left:15px;'>" + getIOsheetBInEntry(Eval("TotalResultTimeWise"), Eval("BladderInItem"), Eval("IOCode"), Request.Form("hidIOSheetCode"), Eval("CatheterType")) + "
                                        <table cellpadding='0' cellspacing='1' border='0' width='100%' style=' font-size:100%;
                                        border-style:none;'>
                                        " + getFooterBladderin(Eval("BladderInItem"), Eval("BladderInItemVal")) + "
                                        </table>
                                    </td>
                                </tr>", "<tr>
                                         <td colspan='3' style='padding-left:15px;'>" + getIOsheetBOutEntry(Eval("TotalResultTimeWise"), Eval("BladderOutItem"), Eval("IOCode"), Request.Form("hidIOSheetCode")) + "
                                        <table cellpadding='0' cellspacing='1' border='0' width='100%' style=' font-size:100%; border-style:none' >" + getFooterBladderOut(Eval("BladderOutItem"), Eval("BladderOutItemVal"), Eval("OutTotal")) + "
                                         </table>
                             </td></tr>")))%>
                                        </table>
                                        <asp:HiddenField ID="hidInTotal" Value='<%#  Eval("InTotal")%>' runat="server" />
                                        <asp:HiddenField ID="hidOutTotal" Value='<%#  Eval("OutTotal")%>' runat="server" />
                                        <asp:HiddenField ID="hdn_BladderOutItem" Value='<%# Eval("BladderOutItem")%>' runat="server" />
                                        <asp:HiddenField ID="hdn_BladderOutItemCode" Value='<%# Eval("BladderOutItemCode")%>' runat="server" />
                                        <asp:HiddenField ID="hdn_BladderOutItemVal" Value='<%# Eval("BladderOutItemVal")%>' runat="server" />
                                        <asp:HiddenField ID="hdnIntakeNGT" Value='<%# Eval("IntakeNGT")%>' runat="server" />
                                        </itemtemplate>
                                        <FooterTemplate>
                                            <asp:Label ID="lblFooter" runat="server" />
                                        </FooterTemplate>
                                        </asp:Repeater>
                        </div>
                        <asp:HiddenField runat="server" ID="hidDialogCaption" />
                        <div runat="server" id="divIOEntryGridStaticPart" style="width: 100%;
            height: 380px;">
                            <table id="tblIoItemGrid" class="Flowsheet-table" dir="ltr" style="width: 150%;
                    border-collapse: collapse; u: ExternalSystemDefault;" cellspacing="0" cellpadding="0"
                    border="0">
                                <tbody>

                                    <tr class="Flowsheet-header" style="position: sticky; top: 0; background-color: #E5EDF4; cursor: default; z-index: 5">
                                        <%=GetLocalResourceObject("lblHeaderToday") + " - " + Common.ConvDateToString(System.DateTime.Now, GetLocalResourceObject("ScheduleofCare_pnlEventTemplates.aspx_Culturestring"))%>
                                        <th class="Flowsheet-lbl" style="width: 17%; background-color: #E5EDF4; border-right: 1px solid #EEE; cursor: default">
                                            <%=GetLocalResourceObject("lblInOutItemType")%>
                                        </th>
                                        <th class="Flowsheet-lbl" style="width: 10%; border-right: 1px solid #EEE; cursor: default">
                                            <%=GetLocalResourceObject("lblTimeCaption")%>
                                        </th>
                                    </tr>

                                    <tr class="Flowsheet-header">

                                        <th class="Flowsheet-lbl" style="width: 17%; text-align: right; background-color: #E5EDF4; border-right: 1px solid #EEE; cursor: default">
                                            <asp:Label ID="lblTotalIntake" runat="server" CssClass="lblValue" ForeColor="Blue"></asp:Label>
                                        </th>
                                        <th class="Flowsheet-lbl" style="width: 10%; text-align: right; background-color: #E5EDF4; cursor: default">
                                            <asp:Label ID="lblTotalOut" runat="server" CssClass="lblValue" ForeColor="Blue"></asp:Label>
                                        </th>
                                    </tr>

                                </tbody>
                            </table>
                        </div>

                        <div runat="server" id="divIOEntryGrid" dir="<%=Cylaza.Util.DirValue()%>" style="width: 150%; overflow: scroll;
            height: 380px; background-color: #e5edf4">
                            <asp:Repeater ID="RepTransfusion" runat="server">
                                <HeaderTemplate>
                                    <table id="tblIoItemGrid" class="Flowsheet-table" dir="ltr" style="width: 100%;
                    background-color: #e5edf4; border-collapse: collapse; u: ExternalSystemDefault;"
                                        cellspacing="0" cellpadding="0" border="0">
                                        <tbody>
                                            <tr class="Flowsheet-header">
                                                <th class="Flowsheet-lbl" style="width: 3%; border-right: 1px solid #EEE">
                                                </th>
                                                <th class="Flowsheet-lbl" style="width: 17%; background-color: white; padding-left: 5px;
                                border-right: 1px solid #EEE">
                                                    <%=GetLocalResourceObject("lblInOutItemType")%>
                                                    &nbsp;
                                                </th>
                                                <th class="Flowsheet-lbl" style="width: 10%; background-color: white; border-right: 1px solid #EEE">
                                                    <%=GetLocalResourceObject("lblTimeCaption")%>
                                                </th>
                                                <%=If(Eval("TotalResultTimeWise").Count > 0, getIOHpIteminColumnEntry(Eval("TotalResultTimeWise")), "")%>
                                            </tr>
                                        </tbody>
                                    </table>
                                </HeaderTemplate>
                                <ItemTemplate>
                                    <table id="tblIoItemGrid" class="Flowsheet-table" dir="ltr" style="width: 100%;
                    background-color: #e5edf4; border-collapse: collapse; u: ExternalSystemDefault;"
                                        cellspacing="0" cellpadding="0" border="0">
                                        <tbody>
                                            <tr>
                                                <td class="Flowsheet-value" style="width: 3%; text-align: center">
                                                    <%#If(common.formatstring( Eval("InfusionCheck"))=0,"", "<img id=ImgInfusion src='../img/icon_to_do.gif' />")%>
                                                </td>
                                                <td class="Flowsheet-value" style="width: 17%; padding-left: 20px; background-color: White;">
                                                    <table style="width: 100%" cellpadding="0" cellspacing="0">
                                                        <tr>
                                                           <%#If(Eval("Type") = 0, "", If(Eval("Type") = 1, "<tr>
                            <td style='padding-left: 15px; background-color: #e5edf4;background-color: #e5edf4; border-bottom: 1px solid #8baac5; border-left: 1px solid #8baac5;'>
                                       Bladder IN
                            </td>
                                </tr>
                                " + getHpIOSheetInDetailsEntry(Eval("InTotal"), Eval("BladderInItem"), Eval("IntakeNGT")) + "", "")) %>
                                                           
                                                        </tr>
                                                       
                                                    </table>

                                                </td>
                                                <td class="Flowsheet-value" style="vertical-align: top; white-space: pre-line; max-width: 0;
                                    width: 10%; background-color: White;">
                                                    <%#HttpUtility.HtmlEncode(Eval("InOutTime"))%>
                                                </td>
                                                <%#If(Eval("Type") = 0, "", If(Eval("Type") = 1, getIOHpGridInTotalinColumnEntry(Eval("TotalResultTimeWise"), Eval("InTotal")), ""))%>
                                               

                                            </tr>
                                        </tbody>
                                    </table>
                                </ItemTemplate>
                                <FooterTemplate>
                                    <table style="width: 100%" cellpadding="0" cellspacing="0">
                                        <%# If(Common.FormatString(Eval("InTotal")) = 0, "", getHPIOsheetIntotalGridEntry(Eval("TotalResultTimeWise")))%>
                                        <%# If(Common.FormatString(Eval("InTotal")) = 0, "", "</table>")%>
                                        <%#If(Common.FormatString(Eval("BladderOutItemCode")) = 0, "", getHpIOSheetHeaderGrid(Eval("TotalResultTimeWise"), Eval("BladderOutItem"), Eval("BladderOutItemCode"), Eval("BladderOutItemVal"), Eval("OutTotal")))%>
                                        <asp:HiddenField ID="hdn_BladderOutItem" Value='<%# Eval("BladderOutItem")%>' runat="server" />
                                        <asp:HiddenField ID="hdn_BladderOutItemCode" Value='<%# Eval("BladderOutItemCode")%>'
                                            runat="server" />
                                        <asp:HiddenField ID="hdn_BladderOutItemVal" Value='<%# Eval("BladderOutItemVal")%>'
                                            runat="server" />
                                        <asp:HiddenField ID="hdnOutTotal" Value='<%# Eval("OutTotal")%>' runat="server" />
                                    </table>
                                </FooterTemplate>
                            </asp:Repeater>
                        </div>
                        <td valign="top">
                            <div id="divIOtotal" style="display: none;">
                                <table class="branding LastBranding" style="width: 100%;">
                                    <tr>
                                        <th style="width: 55%;">
                                            <asp:Label ID="Label31" runat="server" Text="Grand Total" CssClass="lblCaption"></asp:Label>
                                        </th>
                                        <th style="width: 15%; text-align: right;">
                                            <asp:Label ID="Label32" runat="server" CssClass="lblValue" Style="padding-left: 10px;"></asp:Label>
                                        </th>
                                        <th style="width: 15%; text-align: right;">
                                            <asp:Label ID="Label33" runat="server" CssClass="lblValue" Style="padding-left: 10px;"></asp:Label>
                                        </th>
                                        <th style="width: 10%; text-align: right;">
                                            <asp:Label ID="Label34" runat="server" CssClass="lblValue" Style="padding-left: 10px;"></asp:Label>
                                        </th>
                                        <th style="width: 15%; text-align: right; padding-left: 10px;">
                                            <asp:Label ID="Label35" runat="server" CssClass="lblValue" Style="padding-left: 10px;"></asp:Label>
                                        </th>
                                        <th style="width: 15%; text-align: right; padding-left: 10px;">
                                            <asp:Label ID="Label36" runat="server" CssClass="lblValue" Style="padding-left: 10px;"></asp:Label>
                                        </th>
                                        <th style="width: 15%; text-align: right; padding-left: 10px;">
                                            <asp:Label ID="Label37" runat="server" CssClass="lblValue" Style="padding-left: 10px;"></asp:Label>
                                        </th>
                                        <th style="width: 15%; text-align: right; padding-left: 10px;">
                                            <asp:Label ID="Label38" runat="server" CssClass="lblValue" Style="padding-left: 10px;"></asp:Label>
                                        </th>
                                        <th style="width: 15%; text-align: right; padding-left: 10px;">
                                            <asp:Label ID="Label39" runat="server" CssClass="lblValue" Style="padding-left: 10px;"></asp:Label>
                                        </th>
                                        <th style="width: 15%; text-align: right; padding-left: 10px;">
                                            <asp:Label ID="Label40" runat="server" CssClass="lblValue" Style="padding-left: 10px;"></asp:Label>
                                        </th>
                                        <th style="width: 15%; text-align: right; padding-left: 10px;">
                                            <asp:Label ID="Label41" runat="server" CssClass="lblValue" Style="padding-left: 10px;"></asp:Label>
                                        </th>
                                        <th style="width: 15%; text-align: right; padding-left: 10px;">
                                            <asp:Label ID="Label42" runat="server" CssClass="lblValue" Style="padding-left: 10px;"></asp:Label>
                                        </th>
                                        <th style="width: 15%; text-align: right; padding-left: 10px;">
                                            <asp:Label ID="Label43" runat="server" CssClass="lblValue" Style="padding-left: 10px;"></asp:Label>
                                        </th>
                                        <th style="width: 15%; text-align: right; padding-left: 10px;">
                                            <asp:Label ID="Label44" runat="server" CssClass="lblValue" Style="padding-left: 10px;"></asp:Label>
                                        </th>
                                        <th style="width: 15%; text-align: right; padding-left: 10px;">
                                            <asp:Label ID="Label45" runat="server" CssClass="lblValue" Style="padding-left: 10px;"></asp:Label>
                                        </th>
                                        <th style="width: 15%; text-align: right; padding-left: 10px;">
                                            <asp:Label ID="Label46" runat="server" CssClass="lblValue" Style="padding-left: 10px;"></asp:Label>
                                        </th>
                                    </tr>
                                </table>
                            </div>
                    </tr>
                    <tr>
                        <td>
                            <asp:Panel ID="Panel1" runat="server" ScrollBars="Horizontal" Width="580px">
                                <asp:Table runat="server" ID="tblIOTxt">
                                    <asp:TableRow runat="server">
                                        <asp:TableCell runat="server">
                                            <asp:DropDownList ID="cmbIOITems" runat="server" Width="150px">
                                            </asp:DropDownList>
                                        </asp:TableCell>
                                        <asp:TableCell runat="server" Style="padding-left: 20px">
                                            <asp:DropDownList ID="cmbIOValue" runat="server" Width="110px">
                                            </asp:DropDownList>
                                        </asp:TableCell>
                                        <asp:TableCell runat="server" Style="padding-left: 20px">
                                            <asp:ImageButton ID="imgSelect" runat="server" ImageUrl="../img/Blue/button_save.bmp"
                                                Style="border-width: 0px;" meta:resourcekey="imgSelectResource2" />
                                        </asp:TableCell>
                                    </asp:TableRow>
                                </asp:Table>
                                <asp:Table runat="server" ID="tblIOTime">
                                    <asp:TableRow runat="server">
                                        <asp:TableCell runat="server">
                                            <asp:RadioButtonList ID="optTime" runat="server" meta:resourcekey="optTimeResource2">
                                                <asp:ListItem Text="Current Time" Value="0" meta:resourcekey="ListItemResource2"></asp:ListItem>
                                                <asp:ListItem Text="Other Time" Value="1" meta:resourcekey="ListItemResource3"></asp:ListItem>
                                                <asp:ListItem Text="IO Time" Value="2" meta:resourcekey="ListItemResource4"></asp:ListItem>
                                            </asp:RadioButtonList>
                                        </asp:TableCell>
                                        <asp:TableCell VerticalAlign="Top" runat="server">
                                            <div>
                                                <My:DateCtrl CssClass="lblCaption" ID="dtIODate" runat="server" meta:resourcekey="dtIODateResource2"></My:DateCtrl>
                                                <My:TimeCtrl ID="tmIOTime" runat="server" meta:resourcekey="tmIOTimeResource2"></My:TimeCtrl>
                                            </div>
                                        </asp:TableCell>
                                    </asp:TableRow>
                                </asp:Table>
                            </asp:Panel>
                        </td>
                        <td>
                        </td>
                        <asp:ValidationSummary ID="ValidationSummary1" runat="server" ShowMessageBox="True"
                            ShowSummary="False" ValidationGroup="ValidateIO" meta:resourcekey="ValidationSummary1Resource2" />
                        </tr>
                    </asp:Panel>
                    <!-- Intake output grid  -->
                    <div id="divIODataGrid" style="width: 150%;  overflow: auto;height:380px;">
                    </div>
                    <!-- Transfusion Panel -->
                    <asp:HiddenField runat="server" ID="HidIsTransfusionDone" />
                    <asp:Panel runat="server" ID="pnlIoTransfusion" BackColor="White" meta:resourcekey="pnlIoTransfusionResource2">
                    </asp:Panel>
                    <!-- Transfusion Panel end-->
                    </tr> </asp:Panel> </table> </td> </tr>
                        <tr>
                            <td>
                            </td>
                        </tr>
                </table>
                <table id="tblIOMentalStatusEntry" runat="server" dir="<%=  Cylaza.util.dirValue() %>"
                    style="table-layout: fixed; width: 610px; margin-top: 10px; border-spacing: 0;">
                    <tr>
                        <td>
                            <asp:Panel ID="pnlMentalStatus" runat="server" meta:resourcekey="pnlMentalStatusResource2">
                            </asp:Panel>
                        </td>
                    </tr>
                </table>
            </div>
            <cc1:CASHiddenField runat="server" ID="hidIOCode" />
            <cc1:CASHiddenField ID="hidIOSheetCode" runat="server" />
            <cc1:CASHiddenField ID="hidforview" runat="server" />
            <cc1:CASHiddenField ID="hidScreenTitle" runat="server" />
            <cc1:CASHiddenField ID="UserCulture" runat="server" />
            <cc1:CASHiddenField ID="hidTransfusionStatus" runat="server" />
            <cc1:CASHiddenField ID="hidIOTime" runat="server" />
            <cc2:CASHiddenField ID="hidFromDate" runat="server"></cc2:CASHiddenField>
            <cc2:CASHiddenField ID="hidToDate" runat="server"></cc2:CASHiddenField>
            <asp:Button ID="btnPopulateMenuTab" runat="server" Style="display: none;" OnClientClick="return PopulateMenuTab('1');" />
        </form>

        <script type="text/javascript" language="javascript">

            if (window.name.substring(0, 4) != "tab_") {
                window.location = "index.aspx";
            }

            var oSelectedIOSheetRow = null;
            var OSelectedImgBalance = null;
            function CallIOTransfusion() {
                form1.btnTransfusion.click();
            }

            //Chrome doesn't render FORM generated using JQUERY. so the post back does not happen Designer code, but this trick work out fine.
            function postbackwithValue(command, value) {
                var target = $("#__EVENTTARGET");
                if (target.length === 0) $('<input/>').attr({ type: 'hidden', id: "__EVENTTARGET", name: '__EVENTTARGET' }).appendTo(form1);
                var argument = $("#__EVENTARGUMENT");
                if (argument.length === 0) $('<input/>').attr({ type: 'hidden', id: "__EVENTARGUMENT", name: '__EVENTARGUMENT' }).appendTo(form1);
                $("#__EVENTTARGET").val(command);
                $("#__EVENTARGUMENT").val(value);
                __doPostBack(command, value);
            }

            function callIOEntry(iosheetcode, iocode, obj) {
                if (oSelectedIOSheetRow != null) {
                    oSelectedIOSheetRow.setAttribute("style", "background_color:inherit");
                }
                obj.setAttribute("style", "background-color: hsl(205deg 72% 81%); color: white");
                oSelectedIOSheetRow = obj;

                if (OSelectedImgBalance != null && OSelectedImgBalance != "ImgBalance" + iocode && document.getElementById(OSelectedImgBalance) != null) {
                    document.getElementById(OSelectedImgBalance).src = document.getElementById(OSelectedImgBalance).src.toString().replace("_c.gif", ".gif")
                    OSelectedImgBalance = null;
                }
                OSelectedImgBalance = "ImgBalance" + iocode;
                if (document.getElementById('ImgBalance' + iocode) != null) {
                    document.getElementById('ImgBalance' + iocode).src = document.getElementById('ImgBalance' + iocode).src.toString().replace(".gif", "_c.gif");
                }

        }

            var CurrentIdRep;
        function FromRadioClicked(id) {
                CurrentIdRep = id;
                form1.btnDateTimeDummy.click();
            }
        </script>
        <script runat="server">
            Function getIOsheetBInEntry(ByVal TotalResultTimeWise As Object, ByVal BladderInItem As String, ByVal IOCode As String, ByVal IOsheetCode As String, ByVal CatheterType As Integer) As String
                Dim RetData As String = ""
                Dim srtIOName As String

                RetData = "<table cellpadding='0' cellspacing='0' id='tblIOsheet' border='0'  width='100%' dir=" & Cylaza.util.dirValue & ">"

                For i = 0 To TotalResultTimeWise.Count - 1
                    If CatheterType = 0 Then
                        If BladderInItem.Contains("'']") Then
                            srtIOName = BladderInItem.Replace("''", common.GetValue(scheduling, "Catheter")) + "' '"
                            RetData &= "
                      <tr>
                       <td style='padding:3px;background-color: #e5edf4;border-bottom: 1px solid #8baac5;border-left: 1px solid #8baac5;'>" & "Intermittent" & "</td>
                       </tr>"

                        Else
                            If BladderInItem Like "*'Intermittent'*" Then
                                srtIOName = BladderInItem.Replace("''", common.GetValue(scheduling, "Catheter")) + "' '"
                            Else
                                srtIOName = BladderInItem.Replace("'']", common.GetValue(scheduling, "Catheter") + "']")
                            End If

                        End If
                    Else
                        If BladderInItem.Contains("'" & Cylaza.Util.GetLocalResourceObject("Intermittent") & "']") Then
                            srtIOName = BladderInItem.Replace("''", common.GetValue(scheduling, "Catheter")) + "' '"
                            RetData &= "
                       <tr>
                     <td style='padding:3px;background-color: #e5edf4;border-bottom: 1px solid #8baac5;border-left: 1px solid #8baac5;'>" & "Intermittent" & "</td>
                     </tr>"
                        Else
                            If BladderInItem Like "*'Intermittent'*" Then
                                srtIOName = BladderInItem.Replace("''", common.GetValue(scheduling, "Catheter")) + "' '"
                            Else
                                srtIOName = BladderInItem.Replace("'']", common.GetValue(scheduling, "Catheter") + "']")
                            End If

                        End If
                    End If
                    RetData &= "<tr style='background-color: #e5edf4' align='left' class='Flowsheet-row' >
                       <td style='padding-right:3px;background-color: #e5edf4;width:180px;border-bottom: 1px solid #8baac5;border-left: 1px solid #8baac5;'>" & HttpUtility.HtmlEncode(srtIOName) & "</td>
                        <td style='width:75px;border-bottom: 1px solid #8baac5;'></td>
                       <td valign='bottom' style='border-bottom: 1px solid #8baac5; background-color: #e5edf4; vertical-align:middle;text-align:left;'><input type='text' id='txtBladderIn" + IOCode + "_" & i & "' data-io='in' data-iosheet='bladder' data-iocategory='" & TotalResultTimeWise(i).CategoryCode & "' style='width:45px' onblur='SetTotalBladderin(" & TotalResultTimeWise.Count & ", """ & IOCode & """)'  onkeydown='return isValidBladderOutput(event)'/>     
                </tr>"
                Next
                RetData &= "</table>"
                getIOsheetBInEntry = RetData
            End Function

            Function getFooterBladderin(ByVal BladderInItem As String, ByVal BladderInItemVal As String) As String

                Dim RetData As String = ""
                Dim BladderInItemArr() As String
                Dim BladderInItemValArr() As String
                Dim srtIOName As String
                Dim strTimeName As String
                Dim strTimeValues() As String
                Dim OralInVal As Decimal = 0
                Dim ParenterInVal As Decimal = 0
                Dim OtherInVal As Decimal = 0

                If BladderInItem.Contains("'']") Then
                    srtIOName = BladderInItem.Replace("''", common.GetValue(scheduling, "Catheter")) + "' '"
                Else
                    If BladderInItem Like "*'Intermittent'*" Then
                        srtIOName = BladderInItem.Replace("''", common.GetValue(scheduling, "Catheter")) + "' '"
                    Else
                        srtIOName = BladderInItem.Replace("'']", common.GetValue(scheduling, "Catheter") + "']")
                    End If

                End If

                strTimeName = BladderInItemVal
                strTimeValues = strTimeName.Split(Me.Delimeter)
                RetData = "<tr id='trBladderInItem' class='Flowsheet-row'>"
                RetData &= "<td style='padding-left:15px;width: 70%;background-color: #e5edf4;background-color: #e5edf4; border-bottom: 1px solid #8baac5; border-left: 1px solid #8baac5;'>"
                RetData &= "Total"
                RetData &= "</td>"
                RetData &= "<td style='padding-left:10px;background-color: #e5edf4; border-bottom: 1px solid #8baac5; text-align:right' id='tdBladderInItem' >"
                RetData &= HttpUtility.HtmlEncode(strTimeValues(8))
                RetData &= "</td>"
                RetData &= "</tr>"
                getFooterBladderin = RetData
            End Function

            Function getIOsheetBOutEntry(ByVal TotalResultTimeWise As Object, ByVal BladderoutItem As String, ByVal IOCode As String, ByVal IOsheetCode As String) As String
                Dim dLatestInOutDate As Date = Now()
                Dim RetData As String = ""
                Dim blnHeaderShownBladderOut As Boolean = False

                RetData = "<table cellpadding='0' cellspacing='0' width='100%' id='tblpouchoutput' border='0' >"
                For i As Integer = 0 To TotalResultTimeWise.Count - 1
                    If dLatestInOutDate <> TotalResultTimeWise(i).Inputdate Then
                        dLatestInOutDate = TotalResultTimeWise(i).Inputdate
                    Else
                        Exit For
                    End If
                Next
                Dim strTimeName = BladderoutItem
                Dim strTimeValues() As String
                Dim srtIOName As String
                strTimeValues = strTimeName.Split(Me.Delimeter)
                RetData &= "  <tr>
                        <td style='padding:3px;background-color: #e5edf4;border-bottom:1px solid #8baac5;border-left: 1px solid #8baac5;' colspan='2'> " & "Total" & "</td>
                        </tr>"
                For itm = 0 To strTimeValues.Count - 1
                    RetData &= "  <tr>
                                            <td style='padding-right:4px;background-color: #e5edf4;border-bottom:1px solid #8baac5;border-left: 1px solid #8baac5;'>"
                    If strTimeValues(itm) Like Common.GetValue(Scheduling, "NGTAspirateNew") & "*" Then
                        srtIOName = HttpUtility.HtmlEncode(strTimeValues(itm)).Replace(HttpUtility.HtmlEncode(Common.GetValue(Scheduling, "NGTAspirateNew") & " "), HttpUtility.HtmlEncode(Common.GetValue(Scheduling, "NGTAspirate")) & " (" & "</td>
                                            <td style='background-color: #e5edf4; border-top: 1px solid #8baac5;text-indent:30px;' rowspan='2'><input type='text' id='txtBladderOut" + IOCode + "_" & itm & "' style='width:47px' /> </td>
                                      </tr> <tr style='background-color: #e5edf4;'> <td class='TableLblCaption' style='padding-right:4px;background-color: #e5edf4;border-bottom:1px solid #8baac5;border-left: 1px solid #8baac5;'>") & ")"
                    ElseIf strTimeValues(itm) Like Common.GetValue(Scheduling, "DrainageTubeNew") & " " & Common.GetValue(Scheduling, "Leakage") & "*" Then
                        srtIOName = HttpUtility.HtmlEncode(strTimeValues(itm).Replace(Common.GetValue(Scheduling, "DrainageTubeNew") & " " & Common.GetValue(Scheduling, "Leakage"), Common.GetValue(Scheduling, "DrainageTube") + " 1 (" & Common.GetValue(Scheduling, "Leakage") & ")"))
                    ElseIf strTimeValues(itm) Like Common.GetValue(Scheduling, "DrainageTubeNew") & " " & Common.GetValue(Scheduling, "Medi-fil") & "*" Then
                        srtIOName = HttpUtility.HtmlEncode(strTimeValues(itm).Replace(Common.GetValue(Scheduling, "DrainageTubeNew") & " " & Common.GetValue(Scheduling, "Medi-fil"), Common.GetValue(Scheduling, "DrainageTube") + " 2 (" & Common.GetValue(Scheduling, "Medi-fil") & ")"))
                    ElseIf strTimeValues(itm) Like Common.GetValue(Scheduling, "DrainageTubeNew") & " " & Common.GetValue(Scheduling, "Off") & "*" Then
                        srtIOName = HttpUtility.HtmlEncode(strTimeValues(itm).Replace(Common.GetValue(Scheduling, "DrainageTubeNew") & " " & Common.GetValue(Scheduling, "Off"), Common.GetValue(Scheduling, "DrainageTube") + " 3 (" & Common.GetValue(Scheduling, "Off") & ")"))
                    ElseIf strTimeValues(itm) Like Common.GetValue(Scheduling, "DrainageTubeNew") & " " & Common.GetValue(Scheduling, "Medi-Vac") & "*" Then
                        srtIOName = HttpUtility.HtmlEncode(strTimeValues(itm).Replace(Common.GetValue(Scheduling, "DrainageTubeNew") & " " & Common.GetValue(Scheduling, "Medi-Vac"), Common.GetValue(Scheduling, "DrainageTube") + " 4 (" & Common.GetValue(Scheduling, "Medi-Vac") & ")"))
                    Else
                        srtIOName = HttpUtility.HtmlEncode(strTimeValues(itm))
                    End If
                    RetData &= srtIOName & "</td>
                                         <td style='padding-right:4px;background-color: #e5edf4;border-right:1px solid #8baac5;border-bottom:1px solid #8baac5;border-left: 1px solid #8baac5;text-indent:30px;'> <input type='text' id='txtBladderOut" + IOCode + "_" & itm & "' style='width:47px' /> </td> </tr>  "
                Next
                RetData &= "</table>"
                getIOsheetBOutEntry = RetData

            End Function
            Function getFooterBladderOut(ByVal BladderoutItem As String, ByVal BladderoutItemVal As String, ByVal OutTotal As String) As String
                Dim dLatestInOutDate As Date = Now()
                Dim RetData As String = ""
                Dim blnHeaderShownBladderOut As Boolean = False
                Dim strTimeName = BladderoutItem
                Dim strTimeValues() As String
                strTimeValues = strTimeName.Split(Me.Delimeter)
                RetData = "<tr id='trBladderOutItem' class='Flowsheet-row'>"
                RetData &= "<td style='padding-left:15px;width: 70%;background-color: #e5edf4;background-color: #e5edf4; border-bottom: 1px solid #8baac5; border-left: 1px solid #8baac5;'>"
                RetData &= "Total"
                RetData &= "</td>"
                RetData &= "<td style='padding-left:10px;background-color: #e5edf4; border-bottom: 1px solid #8baac5; text-align:right' id='tdBladderOutItem' >"
                RetData &= HttpUtility.HtmlEncode(strTimeValues(9))
                RetData &= "</td>"
                RetData &= "</tr>"
                getFooterBladderOut = RetData
            End Function

            Function getHpIOSheetInDetailsEntry(ByVal InTotal As Object, ByVal BladderInItem As String, ByVal hdnIntakeNGT As Object) As String

                Dim RetData As String = ""
                Dim HinArr() As String
                Dim hInNGT As String = ""
                Dim hInNGTArr As String = ""
                Dim HinOrNGTArr() As String
                Dim hInOralsArr As String = ""
                If InTotal Like "*'NGT'*" Then
                    HinArr = Split(InTotal, "']['")
                    For itm = 0 To HinArr.Count - 1
                        If HinArr(itm) Like "*Catheter*" Or HinArr(itm) Like "*Parenteral*" Then
                            HinOrNGTArr = Split(HinArr(itm), "', '")
                            For itm2 = 0 To HinOrNGTArr.Count - 1
                                If HinOrNGTArr(itm2) Like "*NGT*" Then
                                    If hInNGTArr = "" Then
                                        hInNGTArr = HinOrNGTArr(itm2)
                                    Else
                                        hInNGTArr += "', '" & HinOrNGTArr(itm2)
                                    End If
                                End If
                            Next
                        End If
                    Next
                    hInNGT = hInNGTArr.Replace("NGT", "'NGT").Replace("']['", "") + "'']"
                    HinOrNGTArr = Nothing
                Else
                    hInNGT = ""
                End If

                For Each itm In HinArr
                    If itm Like "*Oral*" Then
                        If hInOralsArr = "" Then
                            hInOralsArr = itm
                        Else
                            hInOralsArr += "],['" & itm
                        End If
                        Exit For
                    End If
                Next
                RetData = "<table width='100%' border='0'  cellpadding='0' cellspacing='0' style='font-size:100%;border-style:none;'  id='" & "tblHpIoSheet_" & InTotal(0).Inputdate & "'>"
                If hInNGT IsNot Nothing Then
                    If InTotal Like "*'NGT'*" And Not InTotal.Contains("NGT']") Then
                        RetData &= " <tr>
                                            <td style='background-color: #e5edf4;text-align:left;width:180px;border-bottom: 1px solid #8baac5;border-left: 1px solid #8baac5;padding-right:20px;'>" & HttpUtility.HtmlEncode(hInNGT) & " </td>
                            <td style='width:75px;border-bottom: 1px solid #8baac5;'></td>
                                             <td style='width:70px;border-bottom: 1px solid #8baac5;'><input type='text' id='txtIntakeNGT" & "' style='width:47px'/>                 
                                             </td>                                           
                                       </tr>"
                    End If
                End If
                RetData &= "<tr>
                                    <td colspan='3' style='padding-left:15px;'>" + getIOsheetBInEntry(InTotal, BladderInItem, InTotal(0).IOCode, Request.Form("hidIOSheetCode"), "") + "
                                        <table cellpadding='0' cellspacing='1' border='0' width='100%' style=' font-size:100%;
                                        border-style:none;'>
                                        " + getFooterBladderin(BladderInItem, InTotal(0).BladderInItemVal) + "
                                        </table>
                                    </td>
                                </tr>"

                RetData &= "</table>"

                getHpIOSheetInDetailsEntry = RetData
            End Function

            Function getHpIOSheetOutDetailsEntry(ByVal OutTotal As Object, ByVal BladderOutItem As String, ByVal strIosheet As String, ByVal IOsheetText As String, ByVal totalNGT As Boolean) As String
                Dim RetData As String = ""
                RetData = "<tr>
                                         <td colspan='3' style='padding-left:15px;padding-right:8px;'>" + getIOsheetBOutEntry(OutTotal, BladderOutItem, OutTotal(0).IOCode, Request.Form("hidIOSheetCode")) + "
                                        <table cellpadding='0' cellspacing='1' border='0' width='100%' style=' font-size:100%;
                                        border-style:none'>" + getFooterBladderOut(BladderOutItem, OutTotal(0).BladderoutItemVal, "") + "
                                         </table>
                             </td></tr>"

                getHpIOSheetOutDetailsEntry = RetData
            End Function

            Function getIOHpGridInTotalinColumnEntry(ByVal time As Object, ByVal Intotal As String) As String
                Dim RetData As String = ""
                Dim strIn As String
                Dim strTotal As String
                strIn = Intotal & "']['NGT"
                strTotal = Intotal

                For i = 0 To time.Count - 1
                    RetData &= "<td  Class='Flowsheet-value' style='width:10%;vertical-align:top;background-color: white;'>
                                     <table cellpadding='0' cellspacing='0' border='0' width='100%'>
                                      <tr>
                                        <td style='text-align:center;background-color: white;'>
                                               <input type='text' id='txt" & HttpUtility.HtmlEncode(Intotal) & "_" & i & "' style='width:50px' />                                      
                                        </td>
                                       </tr>
                                     </table>
                                 </td>"
                Next
                'OtherIn and total
                If Intotal Like "*Oral*" Then
                    RetData &= "<td  Class='Flowsheet-value' style='width:10%;vertical-align:top;; background-color: white;'>
                                        <table style='width: 100%;' >
                                             <tr>
                                                <td style='text-align:center;background-color: white;'> 
                        <input type='text' id='txtOtherIn" & HttpUtility.HtmlEncode(common.FormatString(Intotal)) & "' style='width:50px' />                                                       
                                                </td>
                                              </tr>
                                        </table>
                                   </td>  "
                End If

                getIOHpGridInTotalinColumnEntry = RetData
            End Function

            Function getHpIOsheetIntotalGridEntry(ByVal time As Object) As String
                Dim RetData As String = ""
                Dim strTotal As String
                RetData = "<tr ID='" & "trInTotal' class='Flowsheet-header' style='border-style: none'>                              
                               <th class='Flowsheet-lbl' style='width: 17%;text-align:right;background-color: #e5edf4;/*padding-right:20px*/;border-style: none'>
                                     " & Cylaza.Util.GetLocalResourceObject("lblTotal") & "                               
                               </th>"
                For i = 0 To time.Count - 1
                    RetData &= "<th class='Flowsheet-lbl' style='width: 10%;background-color: #e5edf4;border-right:1px solid #ddd;border-style: none'>
                                     <table cellpadding='0' cellspacing='0' border='0' style='width:
                                         100%'>
                                        <tr >
                                             <td style='text-align:center;padding-right:10px'>
                                                 <input type='text'  style='width: 50px' id='txtInTotal" & i & "' disabled='disabled' />                                             
                                                </td>
                                          </tr>
                                      </table>                        
                                 </th>"
                Next
                getHPIOsheetIntotalGridEntry = RetData
            End Function


            Function getHpIOSheetHeaderGrid(ByVal TotalResultTimeWise As Object, ByVal BladderOutItem As String, ByVal BladderOutItemCode As String, ByVal BladderOutItemVal As String, ByVal OutTotal As String) As String

                Dim RetData As String = ""

                RetData = "<tr>
                               <td  ></td>
                               <td colspan='3' >
                                       <table width='100%' cellpadding='0' cellspacing='0' border='0' height='20px' style='border-left: 1px solid #8baac5;border-bottom: 1px solid #8baac5;border-right: 1px solid #8baac5;background-color:#e5edf4;'>
                                           <tr style='cursor:pointer'  id='trTotalOutput' >   
                                                     <td style='padding-left:5px;width:65%;height:20px;background-color:#e5edf4;' valign='middle' class='TableLblCaption' >
                                                     Total Output
                                                     </td>                                                   
                                                                  
                                          </tr>
                                </table>
                            </td>
                        </tr>
                        <tr id='trBladderOutItem' class='Flowsheet-row' height='20px'>
                           <td></td>
                               <td  colspan='3' >
                                <table cellpadding='0' cellspacing='0' border='0' width='100%'>
                                   <tr>
                                    <td style='background-color: #e5edf4;padding-left:30px;width:65%;text-align:left;border-bottom: 1px solid #8baac5;border-left: 1px solid #8baac5;'>
                                             " & HttpUtility.HtmlEncode(BladderOutItem) & "
                                    </td>"
                For i = 0 To TotalResultTimeWise.Count - 1
                    RetData &= "<td id='tdBladderOut" + HttpUtility.HtmlEncode(BladderOutItemCode + i.ToString) + "' style='width:5%;vertical-align:top'>
                                    <table cellpadding='0' cellspacing='0' border='0' width='100%' >
                                     <tr>
                                       <td style='padding-right:2px;vertical-align:top;background-color: #e5edf4;border-bottom: 1px solid #8baac5;border-left: 1px solid #8baac5;border-right: 1px solid #8baac5;'  id='tdBladderOut" + HttpUtility.HtmlEncode(BladderOutItemCode + BladderOutItemVal + i.ToString) + "' >
                                                </td>                                           
                                       </tr>
                                   </table>
                               </td>"
                Next
                RetData &= "<td style='padding-left:5px; background-color: #e5edf4;border-bottom: 1px solid #8baac5; border-right: 1px solid #8baac5;' align='center' id='tdBladderOutItemAmount' >"
                RetData &= HttpUtility.HtmlEncode(OutTotal)
                RetData &= "</td>"
                RetData &= "</tr >"

                getHpIOSheetHeaderGrid = RetData
            End Function
        </script>
    </body>
</html>
