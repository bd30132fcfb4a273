<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="Login.aspx.vb" Inherits="Quadetra.Portal.Renvolio_Login" %>
<%@ Register Assembly="Telerik.Web.UI" Namespace="Telerik.Web.UI" TagPrefix="telerik" %>
<!DOCTYPE html>
<html dir="rtl" lang="fa">
<head>
    <meta charset="utf-8" />
    <title>ورود به پرتال</title>
    <link href="/Styles/Site.css" rel="stylesheet" />
    <script src="node_modules/jquery/dist/jquery.min.js"></script>
    <script src="Scripts/waitBar.js"></script>
</head>
<body>
    <form id="form1" runat="server">
        <asp:ScriptManager ID="ScriptManager1" runat="server" />
        <main>
            <h2>ورود به پرتال</h2>
            <div class="alert"><span id="Warning_text"></span></div>
            <div id="waitBar">لطفا صبر کنید ...</div>
            <p><label for="inputuser">کد کاربری</label><input type="text" id="inputuser" runat="server" /></p>
            <p><label for="inputPassword">کلمه عبور</label><input type="password" id="inputPassword" runat="server" /></p>
            <p><label>کد امنیتی</label><telerik:RadCaptcha ID="RadCaptcha1" runat="server" /></p>
            <p><input type="submit" id="btn_login" runat="server" value="ورود" onclick="waitBar.showPleaseWait();" /></p>
        </main>
    </form>
</body>
</html>
