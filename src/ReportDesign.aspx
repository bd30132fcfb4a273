<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="ReportDesign.aspx.vb" Inherits="Quadetra.Portal.ReportDesign" %>
<%@ Register Assembly="Stimulsoft.Report" Namespace="Stimulsoft.Report.Web" TagPrefix="cc1" %>
<!DOCTYPE html>
<html dir="rtl" lang="fa">
<head>
    <meta charset="utf-8" />
    <title>طراحی گزارش</title>
    <link href="/Styles/Site.css" rel="stylesheet" />
</head>
<body>
    <form id="form1" runat="server">
        <main>
            <p><asp:DropDownList ID="CMB_Report" runat="server" />
               <asp:Button ID="cmd_New" runat="server" Text="نمایش" />
               <asp:Button ID="cmdExport" runat="server" Text="خروجی اکسل" /></p>
            <cc1:StiWebDesigner ID="StiWebDesigner1" runat="server" />
        </main>
    </form>
</body>
</html>
