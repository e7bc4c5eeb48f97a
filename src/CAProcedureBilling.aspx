<%@ Page Title="" Language="VB" MasterPageFile="~/Mainpage.master" AutoEventWireup="false"
    CodeFile="CAProcedureBilling.aspx.vb" Inherits="Casualty_CAProcedureBilling" %>

<%@ Register Assembly="AjaxControlToolkit" Namespace="AjaxControlToolkit" TagPrefix="asp" %>
<asp:Content ID="Content3" ContentPlaceHolderID="HeadContent" runat="Server">

    <style type="text/css">
        .modalleft {
            position: fixed;
            z-index: 999;
            height: 100%;
            width: 100%;
            top: 0;
            filter: alpha(opacity=60);
            opacity: 0.6;
            -moz-opacity: 0.8;
        }

        .modalCenter {
            z-index: 1000;
            margin: 300px auto;
            width: 175px;
            opacity: 1;
            -moz-opacity: 1;
        }

        [data-g="search"] table {
            width: 100%;
        }

        [data-g="search"] .tableSearch {
            width: 40%;
        }

        .divselected {
            background-color: #cae1ff;
        }

        .divWhite {
            background-color: white;
        }

        .remarkBoxWidth textarea {
            width: 650px !important;
        }

        .container {
            width: 100%;
        }

        .left-div {
            float: left;
            width: 350px;
        }

        .right-div {
            margin-left: 352px;
        }

        .td_padding_top_five td {
            padding-top: 5px;
        }

        @-moz-document url-prefix() {
            #form #ctl00_body_CRBilling_cmbFrom {
                width: 80px;
            }
        }

        @-moz-document url-prefix() {
            #form #ctl00_body_dgCrBilling_ctl02_CmbDept {
                height: 22px;
                padding: 0px !important;
                width: 105px;
            }
        }

        .Submenucontent {
            color: #cae1ff;
            font-size: 11px;
            position: absolute;
            left: 5px;
            padding-left: 15px;
            padding-right: 0px;
            vertical-align: text-top;
            padding-bottom: 1px;
            padding-top: 10px;
        }

        .Submenunew {
            color: white;
            font-size: 16px;
            vertical-align: text-top;
            padding-bottom: 1px;
            opacity: 0.6;
            font-weight: bolder;
        }

        @-moz-document url-prefix() {
            .Submenunew {
                color: black;
            }

                .Submenunew table {
                    vertical-align: top !important;
                }
        }
    </style>

    <script src="../Scripts/accounts.js?v=<%=local_time%>" type="text/javascript"></script>
    <script src="../Scripts/Pharmacy.js?v=<%=local_time%>" type="text/javascript"></script>
    <script src="../Scripts/Patientreg.js?v=<%=local_time%>" type="text/javascript"></script>
    <script src="../Scripts/INV_Purchase.js?v=<%=local_time%>" type="text/javascript"></script>
    <script src="../Scripts/casualty.js?v=<%=local_time%>" type="text/javascript"></script>
    <script src="../Scripts/casemanager.js?v=<%=local_time%>" type="text/javascript"></script>
    <script src="../Scripts/default.js?v=<%=local_time%>" type="text/javascript"></script>
    <script src="../Scripts/pyrolInvestigation.js?v=<%=local_time%>" type="text/javascript"></script>
    <script src="../Scripts/QmsTrxMaster.js?v=<%=local_time%>" type="text/javascript"></script>
    <script src="../Scripts/QMS_AppointmentBooking.js?v=<%=local_time%>" type="text/javascript"></script>
    <script src="../Scripts/deptbooking.js?v=<%=local_time%>" type="text/javascript"></script>
    <script src="../Scripts/login.js?v=<%=local_time%>" type="text/javascript"></script>
</asp:Content>
<asp:Content ID="Content1" ContentPlaceHolderID="body" runat="Server">
    <asp:ScriptManager ID="ScriptManager1" runat="server">
    </asp:ScriptManager>
    <asp:UpdateProgress ID="divLoadMessage" runat="server">
        <ProgressTemplate>
                    <div class="divNormalMessage">
                        Processing.. Please Wait...
                    </div>
                </ProgressTemplate>
    </asp:UpdateProgress>
    <div class="Clear">
    </div>
    <div class="PageHeader Mandatory" style="width: 99%; height: 24px;">
        <div class="HLblSmallBlue" style="margin-top: 0px;">
            ::Casualty::Billing</div>
    </div>
    <div class="Menu" style="height: 17px;">
        <ul>

            <li><a href="#" onclick="loadHospitalCodes('BILLING', 'otherpb', 5, 'Search Billing')">Billing</a></li>
        </ul>
    </div>
    <div id="otherpb" style="width: 100%;">
    </div>
    <div class='modalleft'>
        <div class='modalCenter'>
            <img src='../ResourceImages/loadingAnimation.gif' style="height: 100px" alt='Loading...' />
        </div>
    </div>
    <div style="display: none">
        <select id="SelType" runat="server" style="display: none;">
            <option value="O">OP</option>
            <option value="I">IP</option>
            <option value="T">OUT</option>
        </select>
        <input type="hidden" id="hdipno" runat="server" />
        <input type="hidden" id="hdptype" runat="server" />
        <input type="hidden" id="hdptno" runat="server" />
        <input name="txtPatientID" type="text" id="txtPatientID" runat="server" style="width: 120px; height: 20px;" autofocus="" autocomplete="off"
            class="Mandatory" />
        <input type="hidden" id="hdbmcslno" runat="server" value="" />
        <input type="hidden" id="hdfrom" runat="server" value="" />
        <input type="hidden" id="hdvisitslno" runat="server" value="" />
        <input type="hidden" id="hdnopcslno" runat="server" value="" />
        <input type="hidden" id="hdnopno" runat="server" value="" />
        <input type="hidden" id="hdnconsoleedit" runat="server" value="" />
        <input type="hidden" id="hdnupdated" runat="server" value="0" />
        <input type="hidden" id="hdnarcancel" runat="server" />
        <input type="hidden" id="hdnMode" runat="server" />
        <input type="hidden" id="hiddiscamt" runat="server" />
        <input type="hidden" id="hiddeduct" runat="server" />
        <input type="hidden" id="hidcopayamt" runat="server" />
        <input type="hidden" id="hidadvance" runat="server" />
        <input type="hidden" id="hidpatientpayment" runat="server" />
        <input type="hidden" id="hidcredit" runat="server" />
        <input type="hidden" id="hidgross" runat="server" />
        <input type="hidden" id="hidnoninsured" runat="server" />
        <input type="hidden" id="HidCrLmtPntNo" runat="server" />
    </div>
    <div class='Clear'>
    </div>
    <div class="search" data-container="detailsList" data-g="search" style="display: none;
        width: 99%">
        <table style="border-collapse: collapse">
            <tr>
                <td style="width: 60px; height: 18px; text-align: left;" class="smalllabel">
                    Billing No
                </td>
                <td style="width: 100px">
                    <label id="lblBillingSerial" runat="server" style="background-color: rgb(249, 241, 200);" class="HValue">
            </label>
                </td>
                <td style="width: 90px; text-align: left;" class="smalllabel">
                    <input type="button" id="chkEdit" value=" + " onclick="enablenew()" />
                    &nbsp;Billing No
                </td>
                <td>
                    <label id="lblBillNo" runat="server" class="HighlightValue">
            </label>
                </td>
                <td style="width: 60px; text-align: right;" class="smalllabel">
                    Billing Date
                </td>
                <td style="width: 130px">
                    <label id="lblBillDate" runat="server" class="HValue" style="background-color: rgb(249, 241, 200);">
            </label>
                </td>
            </tr>
        </table>
    </div>
    <div class='Clear'>
    </div>
    <div id="DivPat" runat="server" style="display: none;" class="LGShadow LGBorder">
                        </div>
                        <table width="100%" style="table-layout: fixed;" >
                            <tr>
                                <td style="width:7%">
                                    Reg No
                                </td>
                                <td colspan="2" style="width: 36%">
                                    <input type="text" id="txtReg" readonly="readonly" style="width: 45%;" runat="server" />
                                    <input type="text" id="dtBilldate" style="width: 45%; height: 14px;display:none;" runat="server" />
                                </td>
                                <td  style="width: 7%; padding-left:10px; padding-right:10px;">
                                    Date
                                </td>
                                <td valign="top">
                                    <input type="text" id="txtDate" readonly="readonly" runat="server" />
                                </td>
                                <td style="vertical-align: top;">
                                    Due Date
                                </td>
                                <td valign="top">
                                    <textarea id="txtTime" style="background-color: transparent; height: 34px; border: none"
                                        readonly="readonly" cols="25" rows="5"></textarea>
                                </td>
                                <td style="vertical-align: top; padding-left:10px; padding-right:10px;">
                                    CASE-ID
                                </td>
                                <td style="vertical-align: top;">
                                    <input type="text" id="txtCaseid" readonly="readonly" runat="server" style="width:75%" />
                                </td>
                                <td rowspan="2" style="vertical-align: top; padding-left:10px;">
                                    <textarea id="txtHeight" style="background-color: transparent; height: 34px; border: none"
                                        readonly="readonly" rows="5" cols ="45"></textarea>
                                </td>
                                <td rowspan="2">
                                </td>
                                <td style="vertical-align: top;">
                                    Salutation
                                </td>
                                <td>
                                     <input name="txtSalutation" readonly="readonly" type="text" id="txtSalutation" runat="server" disabled="disabled"
                                        style="width: 50px; height: 16px;" class="Mandatory" autocomplete="off" /><input id="hidSalutation"
                                            type="hidden" runat="server" />
                                </td>
                            </tr>
                            <tr>
                                <td>
                                    Name
                                </td>
                                <td colspan="2">
                                    <input name="txtPatientName" type="text" readonly="readonly" id="txtPatientName" runat="server"
                                        disabled="disabled" style="width: 75%; height: 16px;" class="Mandatory" autocomplete="off" />
                                    <asp:HiddenField ID="hdfByName" runat="server" />
                                    <asp:HiddenField ID="hdfbstatus" runat="server" />
                                </td>
                                 
                               <td style="width: 7%;padding-left: 10px;padding-right: 10px;">
                                    Type
                               </td>
                                <td>
                                    <input name="txtType " type="text" id="txtType" runat="server" 
                                        readonly="readonly" disabled="disabled" style="width: 20.6%; height: 16px;"
                                    autocomplete="off" value="OP-Credit"/>
                                </td>
                               
                                <td style="vertical-align: top;">
                                    Nationality
                                </td>
                                <td valign="top">
                                    <input name="txtPatientType" readonly="readonly" type="text" id="txtPatientType" runat="server"
                                        disabled="disabled" style="width: 51%; height: 16px;" autocomplete="off" />
                                    <input id="hidNationality" runat="server" type="hidden" />
                                </td>
                                <td valign="top"  style="padding-left: 10px;padding-right: 10px;">
                                    Patient Type
                                </td>
                                <td valign="top">
                                    <input type="text" id="txtRemarks" readonly="readonly" style="width: 75%; height: 16px;" />
                                    <input id="hidPatientType" runat="server" type="hidden" />
                                </td>
                            </tr>
                            <tr>
                           
                                <td>
                                    Scheme
                                </td>
                                <td colspan="2">
                                    <input type="text" id="txtScheme" name="txtScheme" style="width: 75%"; readonly="readonly" disabled="disabled"/>
                                    <input id="hidScheme" type="hidden" runat="server" />
                                    <input type="hidden" id="hidInsslno" runat="server" />
                                </td>
                                <td>                                        
                                    Client
                                </td>
                                <td colspan="3">                                    
                                    <input name="txtClient" type="text" id="txtClient" runat="server" style="width: 88.5%; height: 16px;" autocomplete="off" disabled="disabled"/>
                                    <input id="hidClient" runat="server" type="hidden" />
                                </td>
                                
                                 <td style="padding-left: 10px;padding-right: 10px;" valign="top">
                                    Doctor
                                </td>
                                <td valign="top">
                                    <input name="txtDoctor" type="text" id="txtDoctor" runat="server" style="width: 88%; height: 16px;"
                                        class="Mandatory" autocomplete="off" />
                                    <input id="HidDocCode" name="HidDocCode" type="hidden" runat="server" />
                                </td>
                            </tr>
                            <tr>
                            </tr>
                        </table>
</asp:Content>
