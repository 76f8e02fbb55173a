<%@ Page Language="VB" AutoEventWireup="false" Inherits="EMR_SurgeryConsent" CodeFile="SurgeryConsent.aspx.vb" %>

<!DOCTYPE html>
<html>
<head runat="server">
    <meta http-equiv="Content-Type" content="text/html; charset=utf-8" />
    
    <title>Consent For Surgery/Treatment</title>
    <link href="../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css" rel="stylesheet" />
    <link href="../css/EMRStyle.css" rel="stylesheet" type="text/css" />
    <link href="../css/EMRPatientRecord.css" rel="stylesheet" type="text/css" />
    <link href="../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.min.css" rel="stylesheet"
        type="text/css" />
    
    <link href="../CSS/jquery.datetimepicker.css" rel="stylesheet" type="text/css" />
    <script type="text/javascript" src="../javascript/jquery/jquery.min.js"></script>
    <script type="text/javascript">
        function ShowError(title, message) {
            alert(title + ': ' + message);
        }
        var RefreshParen = false;
        function PageLoad() {
             RefreshParen = true;
            var paramData = {};
            paramData.action = 'GetDate';
            PageMethods.GetServerDate(paramData, OnGetDatesucess, OnGetDatesucessError);
            //Open Popup for Edit
            function OnGetDatesucess(result) {
                if (result != "") {
                       document.getElementById("<%=hdnDocode.ClientID%>").value = '<%=HttpUtility.JavaScriptStringEncode(Request("DoCode"))%>';
                        document.getElementById("<%=hdndpcode.ClientID%>").value = '<%=HttpUtility.JavaScriptStringEncode(Request("PT_NO"))%>';

                        var paramData = {};
                        paramData.doctorcode = '<%=HttpUtility.JavaScriptStringEncode(Request("DoCode"))%>';
                        paramData.dpcode = $('#hdndpcode').val();
                        if ('<%=HttpUtility.JavaScriptStringEncode(Request("OPIP"))%>' == "IP") {
                            paramData.visitNo = '<%=HttpUtility.JavaScriptStringEncode(request("IpNo"))%>';
                        } else {
                            paramData.visitNo = '<%=HttpUtility.JavaScriptStringEncode(request("VisitNo"))%>';
                        }
                        paramData.opip = '<%=HttpUtility.JavaScriptStringEncode(Request("OPIP"))%>'
                        var paramList = 'RequestType=GetSurgeryConsent';
                        paramList += '<|>docode=' + '<%=HttpUtility.JavaScriptStringEncode(Request("DoCode"))%>' + '&pt_no=' + '<%=HttpUtility.JavaScriptStringEncode(Request("Pt_No"))%>';
                        PageMethods.GetServerDate(paramData, OnSuccess, function (err) { alert(err._message); });
                        //for IP surgery consent
                        var paramData = {};
                        paramData.doctorcode = '<%=HttpUtility.JavaScriptStringEncode(Request("DoCode"))%>';
                        paramData.dpcode = $('#hdndpcode').val();
                        if ('<%=HttpUtility.JavaScriptStringEncode(Request("OPIP"))%>' == "IP") {
                            paramData.visitNo = '<%=HttpUtility.JavaScriptStringEncode(request("IpNo"))%>';
                        } else {
                            paramData.visitNo = '<%=HttpUtility.JavaScriptStringEncode(request("VisitNo"))%>';
                        }
                        paramData.opip = '<%=HttpUtility.JavaScriptStringEncode(Request("OPIP"))%>'
                        var paramList = 'RequestType=GetSurgeryPTAck';
                        PageMethods.GetServerDate(paramData, OnSuccess2, function (err) { alert(err._message); });

                } else {

                    var surgType = $("#hdnType").val() == "S" ? "49" : "50";
                    var langauge = $('#drpLanguage').val();
                    if (surgType == '49' && langauge == '2') {
                        translatetoRegional();
                    } else {
                        parent.openPopup("../EMR/SurgeryConsentAck.aspx?PT_NO=" + '<%=HttpUtility.JavaScriptStringEncode(Request("PT_NO"))%>' + "&DoCode=" + '<%=HttpUtility.JavaScriptStringEncode(Request("DoCode"))%>' + "&Popup=Y&VisitNo=" + '<%=HttpUtility.JavaScriptStringEncode(Request("VisitNo"))%>' + "&ConsentCode=" + $("#hdnconsentcode").val() + "&Type=" + surgType + "&Language=" + langauge + "&IpNo=" + '<%=HttpUtility.JavaScriptStringEncode(Request("IpNo"))%>', "Consent For Surgery/Treatment", 900, 500, 0, 0, "resizable=yes,scrollbars=yes,toolbar=no,top=50,left=150,directories=no,status=no");
                    }
                }
            }
            function OnGetDatesucessError(error) {
                alert(error._message);
            }
        }
       
    </script>
</head>
<body>
    <form id="form1" runat="server">
    <asp:ScriptManager ID="ScriptManager1" runat="server">
    </asp:ScriptManager>
    <asp:UpdateProgress ID="updateProgress1" runat="server">
        <ProgressTemplate>
            <div class="divLoadStatus" style="top: 40px">
                Working...Please Wait...
            </div>
        </ProgressTemplate>
    </asp:UpdateProgress>
    <div id="SummaryDiv" style="width: 100%; padding: 3px !important; box-sizing: border-box;">
        <div class="TitleDisplay">
            <label id="lblTitle" runat="server">
                Consent For Surgery/Treatment
            </label>
            Surgeon<font color="red"> * :</font>
                
                <input type="text" id="txtSurgeon" runat="server" style="width: 17%;" class="Mandatory" />
            <input type="hidden" runat="server" id="hdnDocode" />
            <input type="hidden" runat="server" id="hdndpcode" />
            <input type="hidden" runat="server" id="hdnconsentcode" />
            <input type="hidden" runat="server" id="hidProcedureCOde" />
            <input type="hidden" runat="server" id="hdnType" />
            <input type="hidden" runat="server" id="hdnSrcode" />
            <input type="hidden" runat="server" id="hdnSurgeryName" />
        </div>
        <div id="divSurgeryRequest" style="width: 100%;padding: 5px; max-height: 100px; height: 100px;overflow: auto;box-sizing: border-box;">
            <asp:Repeater ID="rptSurgeryRequest" runat="server">
                <HeaderTemplate>
                    <table style="width: 100%;">
                        <tr >
                            <td style="width: 5%; text-align: left;" class="DisplayFont TDPart">
                                
                            </td>
                            
                            <td style="width: 10%; text-align: left;" class="DisplayFont TDPart">Date
                            </td>
                            <td style="width: 20%; text-align: left;" class="DisplayFont TDPart">Doctor Name
                            </td>
                            <td style="width: 40%; text-align: left;" class="DisplayFont TDPart">Name Of Surgery
                            </td>
                             <td style="width: 15%; text-align: center;" class="DisplayFont TDPart"></td>
                        </tr>
                    </table>
                </HeaderTemplate>
                <ItemTemplate>
                    <tr >
                        <td class="btnTd" style="width: 5%; text-align: left;">
                            <%#container.ItemIndex+1%>
                            <input type="hidden" id="hidSlno" value="<%#container.ItemIndex+1%>" runat="server" />
                            <input type="hidden" id="hidSurno" value='<%#Container.DataItem("ReqNo")%>' runat="server" />
                        </td>

                        <td style="width: 10%; white-space: initial; text-align: left;"  >
                         <%# new GenFunction().GetDateString(CDate(Container.DataItem("SurgeryDate")), "dd/MM/yyyy hh:mm:ss tt")%>
                            <input type="hidden" id="hdnSurDate" value='<%# new GenFunction().GetDateString(CDate(Container.DataItem("SurgeryDate")), "dd/MM/yyyy hh:mm:ss tt")%>' runat="server" />
                            

                        </td>
                        <td style="width: 10%; white-space: initial; text-align: left;" >
                            <%#:If(Container.DataItem("DoctorName") = "Dr.", "", Container.DataItem("DoctorName"))%>
                            <input type="hidden" id="hdnSurDocName" value='<%#Container.DataItem("DoctorName")%>' runat="server" />
                            <input type="hidden" id="hdnDoctorCode" value='<%#Container.DataItem("DoctorCode")%>' runat="server" />
                        </td>

                        <td style="width: 10%; white-space: initial; text-align: left;" title=' <%#:Container.DataItem("SurgeryName")%>' >
                           <%#:Container.DataItem("SurgeryName")%>
                            <input type="hidden" id="hdnsurCode" value='<%#Container.DataItem("SurgeryCode")%>' runat="server" />
                            <input type="hidden" id="hdnSurgeryName" value='<%#Container.DataItem("SurgeryName")%>' runat="server" />
                        </td>                        
                        <td width="10%" style="text-align: center; white-space: initial;">
                             <asp:ImageButton ID="imgAddSurgery" runat="server" CssClass="NewButton" ImageUrl="../Img/Ok.png"
                                ToolTip="Add Surgery" Style="padding: 2px" CommandArgument='<%#Container.DataItem("ReqNo")%>'
                                CommandName="AddSurgery" />
                        </td>
                    </tr>
                </ItemTemplate>
                <FooterTemplate>
                    </table>
                </FooterTemplate>
            </asp:Repeater>
        </div>
        <div id="divDetails" class="LGBorder" style="padding: 8px; box-sizing: border-box;">
            <label id="lblHead" class="SubText">
                Surgery</label>
            <asp:UpdatePanel ID="UpdatePanel1" 
                runat="server">
                <ContentTemplate>
                    <div id="divSurgery" style="height: 95%;">
                        <input type="text" id="txtNameofProcedure" runat="server" style="width: 85%; float: left;"
                            placeholder="Select" />
                        <input type="Button" id="BtnNameofProcd" runat="server" class="NewButton" value="Add"
                            style="width: 36px;
                            display: none;" />
                        <asp:Repeater ID="rptProcedure" runat="server">
                            <HeaderTemplate>
                            </HeaderTemplate>
                            <ItemTemplate>
                                <tr>
                                    <td style="width: 2%;">
                                        <%#Container.ItemIndex+1%>
                                    </td>
                                    <td style="width: 88%;">
                                        <asp:Label ID="lblProcedure" runat="server" Text='<%#:Container.DataItem("Description")%>'></asp:Label>
                                        <input type="hidden" id="hdnProcdCode" value='<%#Container.DataItem("SurgCODE")%>'
                                            runat="server" />
                                        <input type="hidden" id="hdnSurgeryname" value='<%#Container.DataItem("Description")%>'
                                            runat="server" />
                                    </td>
                                    <td style="width: 10%;">
                                        <asp:ImageButton ID="imgDelete" runat="server" CssClass="NewButton" ImageUrl="../Img/boxclose.png"
                                            ToolTip="Delete Row" Style="padding: 0px" CommandArgument='<%#Container.DataItem("SurgCODE")%>'
                                            CommandName="DeleteRow" />
                                    </td>
                                </tr>
                            </ItemTemplate>
                            <FooterTemplate>
                            </FooterTemplate>
                        </asp:Repeater>
                    </div>
                </ContentTemplate>
                <Triggers>
                    <asp:AsyncPostBackTrigger ControlID="BtnNameofProcd" EventName="ServerClick" />
                    <asp:AsyncPostBackTrigger ControlID="btnLoad" EventName="ServerClick" />
                    <asp:AsyncPostBackTrigger ControlID="rptSurgeryRequest" EventName="ItemCommand" />
                </Triggers>
            </asp:UpdatePanel>
            <div id="divTreatment" style="display: none;">
                <textarea id="txtTreatment" maxlength="1990" runat="server" style="width: 97%; height: 350px;"></textarea>
            </div>
            &nbsp;
            <input type="button" id="btnLoad" runat="server" class="NewButton" value="" style="min-width: 90px;
            height: 30px; display: none;" />
    </div>
    </form>
</body>
</html>
