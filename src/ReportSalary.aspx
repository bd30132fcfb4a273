<%@ Page Title="" Language="vb" AutoEventWireup="false" MasterPageFile="~/Null_Master.Master" CodeBehind="ReportSalary.aspx.vb" Inherits="Quadetra.Portal.ReportSalary" %>
<%@ Register Assembly="Stimulsoft.Report" Namespace="Stimulsoft.Report.Web" TagPrefix="cc1" %>
<asp:Content ContentPlaceHolderID="titr_page" runat="server">گزارش حقوق</asp:Content>
<asp:Content ContentPlaceHolderID="Content_Body" runat="server">
    <p><asp:DropDownList ID="CMB_Report" runat="server" />
       <asp:Button ID="cmd_New" runat="server" Text="نمایش" />
       <asp:Button ID="cmdExport" runat="server" Text="خروجی اکسل" /></p>
    <cc1:StiWebViewer ID="StiWebViewer1" runat="server" />
</asp:Content>
