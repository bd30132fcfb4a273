<%@ Page Title="" Language="vb" AutoEventWireup="false" MasterPageFile="~/Quadetra.Master" CodeBehind="UserList.aspx.vb" Inherits="Quadetra.Portal.UserList" %>
<%@ Register Assembly="Telerik.Web.UI" Namespace="Telerik.Web.UI" TagPrefix="telerik" %>
<asp:Content ContentPlaceHolderID="titr_page" runat="server">کاربران</asp:Content>
<asp:Content ContentPlaceHolderID="ContentPlaceHolder1" runat="server">
    <h2>کاربران شعب</h2>
    <p><a href="User.aspx?STID=0">تعریف کاربر جدید</a></p>
    <telerik:RadGrid ID="DGW" runat="server" />
</asp:Content>
