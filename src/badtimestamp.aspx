<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="badtimestamp.aspx.vb" Inherits="hosts_gatewayerrors_badtimestamp" ViewStateEncryptionMode="Always" EnableSessionState="True" %>

<!DOCTYPE html>

<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
    <link href="~/App_Themes/stylesheet-8000.css" rel="stylesheet" type="text/css" />
    <title></title>
</head>
<body>
    <form id="form1" runat="server">
    <div id="outerPageContainer" class="outerPageContainer" style="width: 100%; height: 100%;" runat="server">
        <div id="innerPageContainer" class="innerPageContainer" style="overflow: visible;">
            <div id="paddingContainer" class="paddingContainer">

                    <div class="homePageTitle" style="padding-right: 15px;"><asp:Label ID="TitleLabel" runat="server" CssClass="homePageTitle">Bad Authentication Timestamp</asp:Label></div>
           
                    <div id="titleLine" class="line" style="width: 100%; margin-top: -5px;" runat="server"></div> 
                    It appears the authentication attempt has taken longer than the allowed maximum time, causing an authentication failure attempt.
                <br /><br />
                If this is a reoccurring issue for you, please contact CybeNex for assistance.<br />
            </div>
            </div>
        </div>
    </form>
</body>
</html>
