<%@ Page Language="VB" AutoEventWireup="false" CodeFile="buylicenses.aspx.vb" Inherits="admin_licenses_buylicenses" ViewStateEncryptionMode="Always" %>
<%@ Import Namespace="System.Web.UI" %>
<%@ Import Namespace="System.Web.UI.WebControls" %>
<%@ Import Namespace="Telerik.Web.UI" %>


<!DOCTYPE html>

<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
    <link rel="stylesheet" href="~/App_Themes/stylesheet-8000.css" type="text/css" />
<script type="text/javascript" src="/App_JScript/jquery-1.12.4.min.js"></script>
<script type="text/javascript" src="/App_JScript/cs_library-8692.min.js"></script>
    <title></title>
<asp:Literal runat="server" ID="litHead" />
    <telerik:RadCodeBlock ID="RadCodeBlock1" runat="server">
        <script type="text/javascript">


            function constructEmail()
            {
                var params = {
                    type: $('#form1').find("#<%=LicenseType.ClientID %> input.rcbInput").val(),
                    licenses: $('#NoLicenses').val(),
                    name: $('#RegistrationName').val()
                };
                return 'mailto:sales@examplesoftware.example?subject=Passwordstate - additional licenses&body=Pleaase provide a quote for the following ' + params.type + ' licenses with a quantity of : ' + params.licenses + ' e.g. Please provide a quote for the following ' + params.type + ' licenses with a quantity of : ' + params.licenses + ' e.g. Please provide a quote for the following ' + params.type + ' licenses with a quantity of : ' + params.licenses + ' e.g. Please provide a quote for the following ' + params.type + ' licenses with a quantity of : ' + params.licenses + '. Regards: ' + params.name;
            }

            function Close_Window() {
                window.close();
            }

 
        </script>

    </telerik:RadCodeBlock>
</head>
<body>
    <form id="form1" runat="server">
        <telerik:RadScriptManager ID="RadScriptManager1" runat="server" AsyncPostBackTimeout="3600"></telerik:RadScriptManager>
        <div id="outerPageContainer" class="outerPageContainer">
            <telerik:RadAjaxPanel ID="MainPanel" runat="server" Width="100%" CssClass="mainPanel" Style="overflow: auto;">
                <div id="innerPageContainer" class="innerPageContainer" style="overflow: visible;">
                    <div id="paddingContainer" class="paddingContainer">
                        <!-- Beginning of Content Area -->
                              
                        <div class="title"><asp:Image ID="Image1" runat="server" ImageUrl="~/images/black-licensing-16.png" ImageAlign="Baseline" />&nbsp;Request a Quote</div>
                        <div class="line" style="width: 100%; margin-bottom: 0px !important;"></div>
                        
                        <br />
                        If you need to purchase additional licenses for Passwordstate, you can do so using the button below - simply select the license type and quantity you require.
                       
                        <br /><br />
                        <strong>Please provide a quote for the following:</strong><br />
                        <table style="padding: 0px;">
                            <tr>
                                <td style="vertical-align:top; height: 25px;">License Type</td>
                                <td style="vertical-align:top; width: 10px; height: 25px;">&nbsp;:&nbsp;</td>
                                <td style="vertical-align:top; height: 25px;">
                                     <telerik:RadComboBox ID="LicenseType" runat="server" Skin="Metro" Width="250" AutoPostBack="true" CausesValidation="false" style="padding-left: 3px;">
                                        <Items>
                                            <telerik:RadComboBoxItem Value="Passwordstate Client Access Licenses" Text="Passwordstate Client Access Licenses" />    
                                            <telerik:RadComboBoxItem Value="High Availability Module" Text="High Availability Module" />
                                            <telerik:RadComboBoxItem Value="Password Reset Portal" Text="Password Reset Portal" />
                                            <telerik:RadComboBoxItem Value="Remote Site Locations" Text="Remote Site Locations" />
                                        </Items>
                                    </telerik:RadComboBox>
                                </td>
                            </tr>
                            <tr>
                                <td style="vertical-align:middle; height: 25px;">Additional Licenses</td>
                                <td style="vertical-align:middle; width: 10px; height: 25px;">&nbsp;:&nbsp;</td>
                                <td style="vertical-align:middle; height: 25px;">
                                    <table style="padding: 0px;">
                                        <tr>
                                            <td><asp:TextBox ID="NoLicenses" runat="server" Width="250" /></td>
                                            <td>&nbsp;or&nbsp;</td>
                                            <td>
                                                <asp:CheckBoxList ID="UpgradeEnterprise" runat="server" RepeatDirection="Horizontal" AutoPostBack="true">
                                                    <asp:ListItem Value="True" Text="Upgrade to Enterprise License"></asp:ListItem>
                                                </asp:CheckBoxList>
                                            </td>
                                        </tr>
                                    </table>
   
                                </td>
                            </tr>
                        </table>
                        <br />
                        <strong>Note: </strong>Example Software will ensure any Maintenance or Subscription license keys are properly co-terminated with your existing keys.<br /><br />
                        If you have any questions about this, please don't hesitate to contact us at <a href="mailto:sales@examplesoftware.example?subject=Sales Enquiry" class="homeLink">sales@examplesoftware.example</a>.
                        <!-- End of Content Area -->
                    </div>
                </div>
            </telerik:RadAjaxPanel>
        </div>

        <div class="popupFooter">
            <asp:LinkButton ID="BuyLicensesButton" runat="server" CssClass="stLink2" Text="Email Request for Quote" OnClientClick="location.href=constructEmail(); return false;"></asp:LinkButton>
            <asp:LinkButton ID="CloseButton" runat="server" CssClass="stLink2" Text="Close" OnClientClick="Close_Window()" style="margin-right: 25px;"></asp:LinkButton>
        </div>
        <asp:TextBox ID="RegistrationName" runat="server" style="display: none;"></asp:TextBox>
    </form>
</body>
</html>
