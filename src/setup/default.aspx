<%@ Page Language="VB" AutoEventWireup="false" CodeFile="default.aspx.vb" Inherits="setup_default" ViewStateEncryptionMode="Always" %>
<%@ Register Assembly="Telerik.Web.UI" Namespace="Telerik.Web.UI" TagPrefix="telerik" %>

<!DOCTYPE html>

<html xmlns="http://www.w3.org/1999/xhtml">
<head id="Head1" runat="server">
    <link rel="shortcut icon" type="image/x-icon" href="~/images/favicon.ico" />
<link href="~/App_Themes/stylesheet-8000.css" rel="stylesheet" type="text/css" />
<script src="/App_JScript/jquery-1.12.4.min.js" type="text/javascript"></script>
    <title>Passwordstate</title>
    <asp:Literal ID="litHead" runat="server" />
<style type="text/css">
html, body, form 
{
height:100%;
margin:0;
padding:0;
overflow:hidden;
}

#wrapper {
width: 100%;
height: 100%;
margin: auto;
position: relative;
}

#header {
height: 72px !important;
}

#headerTable {
    height: 36px !important; /* 36 pixels less than #header  */
}

#content {
position:absolute;
top: 74px !important;
bottom: 0px !important;
width:100%;
overflow: none;
}
  
div.TelerikModalOverlay
{
background: black;
background-color: Black !important;
filter: alpha(opacity=40) !important;/*for IE 5.5+*/ 
opacity: .4 !important;/*for FF 2x, Opera 9x*/ 
-moz-opacity: .4 !important;/*for FF 1x*/  
}

/* Remove white borders for RadWindow Metro theme, and reposition left icon*/
.RadWindow_Metro table .rwTopLeft, 
.RadWindow_Metro table .rwTopRight,  
.RadWindow_Metro table .rwFooterLeft,  
.RadWindow_Metro table .rwFooterRight,  
.RadWindow_Metro table .rwFooterCenter,  
.RadWindow_Metro table .rwBodyLeft,  
.RadWindow_Metro table .rwBodyRight
{    
    display: none !important;   
}
.RadWindow_Metro .rwIcon
{
    padding-left: 15px;
}

</style>
<telerik:RadCodeBlock ID="RadCodeBlock1" runat="server">
<script type="text/javascript">

    function pageLoad() {

        window.frames["shell_frame"].location = "/setup/defaultshell.aspx";

    } // End of pageLoad()


    function openMyRadWindow(strURL, strWidth, strHeight) {
        // Open the RadWindow with the specified parameters
        var wnd = radopen(strURL, "HelpWindow");
        wnd.setSize(strWidth, strHeight);
        wnd.center();
    }

    //This function is needed to prevent the iframes behind the popup window
    //being hidden (go blank) when we click on the title, or resize, etc.
    function WindowDragStart(oWin, args) {
        var resizeExtender = oWin._resizeExtender;
        //DISABLE iframe hiding
        resizeExtender.set_hideIframes(false);
    }
</script>
</telerik:RadCodeBlock>
</head>
<body class="PageBackground">
<form id="form1" runat="server">
<telerik:RadScriptManager ID="RadScriptManager1" runat="server" AsyncPostBackTimeout="3600"></telerik:RadScriptManager>
<!-- Animation Effects on the RadWindowManager caused fonts in IE to be a bit blurry, so I've had to remove - don't add back -->
 <telerik:RadWindowManager 
                ID="PopupWindow" 
                runat="server" 
                ApplyStyleSheetSkin="true" 
                Skin="Metro" 
                Width="400px" 
                Height="200px" 
                VisibleStatusbar="false" 
                Modal="true" 
                Behaviors="Resize, Move" 
                VisibleTitlebar="true"  
                AutoSizeBehaviors="WidthProportional, HeightProportional" 
                ShowContentDuringLoad="false" 
                ReloadOnShow="false" 
                VisibleOnPageLoad="false" 
                DestroyOnClose="true"   
                KeepInScreenBounds="true" 
                OnClientDragStart="WindowDragStart"
                style="z-index: 7002 !important;">
    </telerik:RadWindowManager>
    <telerik:RadAjaxManager 
        ID="RadAjaxManager1" 
        runat="server" 
        ApplyStyleSheetSkin="True" 
        AsyncPostBackTimeout="3600">
    </telerik:RadAjaxManager>
 
<div style="height: 100%;" class="PageBackground">
        <div id="wrapper">
            <!-- Header -->
            <div id="header" class="BaseColor">
                <table style="width: 100%; border-style: none;">
                    <tr>
                        <td style="padding-top: 3px; vertical-align: top;">
                            <a href="/" title="Passwordstate Home Page">
                                <img runat="server" id="PasswordstateLogo" src="/images/logos/passwordstate_logo.png" alt="Passwordstate Home Page" style="float: left; border-style: none; margin-left: -3px; padding-right: 10px;">
                            </a>
                        </td>
                    </tr>
                </table>
                <div style="height: 35px; background-color: #f0f1f4; padding-top: 7px;">
                    <div id="NavTitle" class="panelTitle" style="float: left; width: 250px; margin-left: 7px;">Navigation - Setup</div>
                    <div id="ContentTitle" class="panelTitle" style="float: left;"></div>
                </div>
            </div>

            <!-- Content -->
            <div id="content">
                 <iframe id="shell_frame" name="shell_frame" width="100%" height="100%" frameborder="0" scrolling="auto" style="background-color: White;"></iframe>
            </div>
        </div>
    </div>

</form>            
</body>
</html>
