<%@ Page Title="" Language="vb" AutoEventWireup="false" MasterPageFile="~/Quadetra.Master" CodeBehind="Default.aspx.vb" Inherits="Quadetra.Portal.Dashborad" %>
<%@ Import Namespace="Quadetra.Portal" %>
<asp:Content ContentPlaceHolderID="titr_page" runat="server">داشبورد</asp:Content>
<asp:Content ContentPlaceHolderID="ContentPlaceHolder1" runat="server">
    <h2 id="txt_Welcome" runat="server"></h2>
    <p id="txt_P1" runat="server"><%= E_Titr1 %></p>
    <p id="txt_P2" runat="server"><%= E_Titr2 %></p>
    <p id="txt_P3" runat="server"><%= E_Titr3 %></p>
    <p id="txt_P4" runat="server">برای شروع یکی از بخش‌های بالای صفحه را انتخاب کنید.</p>
</asp:Content>
