<%@ Page Title="" Language="vb" AutoEventWireup="false" MasterPageFile="~/Quadetra.Master" CodeBehind="User.aspx.vb" Inherits="Quadetra.Portal.User" %>
<%@ Register Src="~/ESH_Textbox.ascx" TagPrefix="uc" TagName="ESH_Textbox" %>
<asp:Content ContentPlaceHolderID="titr_page" runat="server">کاربر</asp:Content>
<asp:Content ContentPlaceHolderID="ContentPlaceHolder1" runat="server">
    <h2>تعریف و اصلاح کاربر</h2>
    <p><label>کد کاربری</label><uc:ESH_Textbox ID="txt_Code" runat="server" Noe_Text="_Num" /></p>
    <p><label>نام کاربر</label><uc:ESH_Textbox ID="txt_Name" runat="server" Noe_Text="_String" /></p>
    <p><label>استان</label><asp:DropDownList ID="Z_Ostan" runat="server" AutoPostBack="true" /></p>
    <p><label>شعبه</label><asp:DropDownList ID="Z_Shobe" runat="server" />
        <uc:ESH_Textbox ID="txtShobe" runat="server" Noe_Text="_String" Enabled="false" Visible="false" /></p>
    <p><asp:CheckBox ID="IS_PASS" runat="server" Text="تغییر کلمه عبور" Visible="false" /></p>
    <p><label>کلمه عبور</label><uc:ESH_Textbox ID="txt_Pass1" runat="server" Noe_Text="_Pass" /></p>
    <p><label>تکرار کلمه عبور</label><uc:ESH_Textbox ID="txt_Pass2" runat="server" Noe_Text="_Pass" /></p>
    <p><asp:CheckBox ID="IS_WEB_Master" runat="server" Text="مدیر وب" /></p>
    <p><asp:Button ID="cmdSave" runat="server" Text="ذخیره" /></p>
</asp:Content>
