<%@ Page Title="" Language="vb" AutoEventWireup="false" MasterPageFile="~/Null_Master.Master" CodeBehind="Controls_Example.aspx.vb" Inherits="Quadetra.Portal.Controls_Example" %>
<%@ Register Src="~/ESH_Combo.ascx" TagPrefix="uc" TagName="ESH_Combo" %>
<%@ Register Src="~/ESH_Combo_Find.ascx" TagPrefix="uc" TagName="ESH_Combo_Find" %>
<%@ Register Src="~/EO_Date.ascx" TagPrefix="uc" TagName="EO_Date" %>
<%@ Register Src="~/ESH_Image.ascx" TagPrefix="uc" TagName="ESH_Image" %>
<%@ Register Src="~/Pic_Load.ascx" TagPrefix="uc" TagName="Pic_Load" %>
<%@ Register Src="~/Slider1.ascx" TagPrefix="uc" TagName="Slider1" %>
<asp:Content ContentPlaceHolderID="titr_page" runat="server">نمونه کنترل‌ها</asp:Content>
<asp:Content ContentPlaceHolderID="Content_Body" runat="server">
    <h2>نمونه کنترل‌های پرتال</h2>
    <uc:Slider1 ID="Slider_1" runat="server" />
    <p><label>استان</label><uc:ESH_Combo ID="ESH_Combo1" runat="server" /></p>
    <p><label>استان (جستجو)</label><uc:ESH_Combo_Find ID="ESH_Combo_Find1" runat="server" Caption="استان را انتخاب کنید" /></p>
    <p><label>تاریخ</label><uc:EO_Date ID="EO_Date1" runat="server" /></p>
    <uc:Pic_Load ID="Pic_Load1" runat="server" IS_Create_thumb="true" />
    <p><asp:Button ID="cmdCheck" runat="server" Text="بررسی و ذخیره" /></p>
    <p><asp:Label ID="lblResult" runat="server" /></p>
    <uc:ESH_Image ID="ESH_Image1" runat="server" />
</asp:Content>
