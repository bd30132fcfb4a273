<%@ Page Title="" Language="vb" AutoEventWireup="false" MasterPageFile="~/Quadetra.Master" CodeBehind="SalaryList.aspx.vb" Inherits="Quadetra.Portal.SalaryList" %>
<%@ Register Assembly="Telerik.Web.UI" Namespace="Telerik.Web.UI" TagPrefix="telerik" %>
<asp:Content ContentPlaceHolderID="titr_page" runat="server">حقوق</asp:Content>
<asp:Content ContentPlaceHolderID="ContentPlaceHolder1" runat="server">
    <h2>حقوق ماه جاری</h2>
    <p><asp:Button ID="cmdCompute" runat="server" Text="محاسبه حقوق" />
       <asp:Button ID="cmdDesign" runat="server" Text="طراحی فیش حقوقی" /></p>
    <telerik:RadGrid ID="DGW" runat="server" />
</asp:Content>
