<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="alert.aspx.vb" Inherits="help_alert" EnableViewState="true" ViewStateEncryptionMode="Always" %>
<%@ Register Assembly="Telerik.Web.UI" Namespace="Telerik.Web.UI" TagPrefix="telerik" %>

<!DOCTYPE html>

<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
    <link href="~/App_Themes/stylesheet-8000.css" rel="stylesheet" type="text/css" />
<script type="text/javascript" src="/App_JScript/jquery-1.12.4.min.js"></script>
<script type="text/javascript" src="/App_JScript/cs_library-8397.min.js"></script>
    <title></title>
    <asp:Literal ID="litHead" runat="server" />
    <telerik:RadCodeBlock ID="RadCodeBlock1" runat="server">
        <script type="text/javascript">
                       
            function GetRadWindow() {
                var oWindow = null;
                if (window.radWindow) oWindow = window.radWindow; //Will work in Moz in all cases, including clasic dialog  
                else if (window.frameElement.radWindow) oWindow = window.frameElement.radWindow; //IE (and Moz as well)  

                return oWindow;
            }

            function Close_Window() {
                GetRadWindow().close();
            }

        </script>
    </telerik:RadCodeBlock>
</head>
<body>
    <form id="form1" runat="server">
        <telerik:RadScriptManager ID="RadScriptManager1" runat="server" AsyncPostBackTimeout="3600" />
        <div id="outerPageContainer" class="outerPageContainer">
            <telerik:RadAjaxPanel ID="MainPanel" runat="server" Width="100%" CssClass="mainPanel" Style="overflow: auto;">
                <div id="innerPageContainer" class="innerPageContainer" style="overflow: visible;">
                    <div id="paddingContainer" class="paddingContainer">
                        <!-- Beginning of Content Area -->
                              
                        <div class="title"><asp:Image runat="server" ID="Image1" ImageUrl="~/images/black-error-16.png" ImageAlign="Baseline" />&nbsp;Important</div>
                        <div class="line" style="width: 120px; margin-bottom: 0px !important;"></div>
                        
                        <br />
                        <asp:Label runat="server" ID="AlertLabel"></asp:Label>
                        
                        <!-- End of Content Area -->
                    </div>
                </div>
            </telerik:RadAjaxPanel>
        </div>

        <div class="popupFooter">
            <asp:LinkButton runat="server" ID="CloseButton" CssClass="stLink2" Text="Close" OnClientClick="Close_Window()" style="margin-right: 25px;" />
        </div>
    </form>
</body>
</html>
