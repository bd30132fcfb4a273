<%@ Page Title="" Language="vb" AutoEventWireup="false" MasterPageFile="~/Quadetra.Master" CodeBehind="TimeCardList.aspx.vb" Inherits="Quadetra.Portal.TimeCardList" %>
<%@ Register Assembly="Telerik.Web.UI" Namespace="Telerik.Web.UI" TagPrefix="telerik" %>
<asp:Content ContentPlaceHolderID="titr_page" runat="server">کارکرد پرسنل</asp:Content>
<asp:Content ContentPlaceHolderID="ContentPlaceHolder1" runat="server">
    <h2>کارکرد ماهانه پرسنل</h2>
    <telerik:RadGrid ID="DGW" runat="server" />
</asp:Content>
