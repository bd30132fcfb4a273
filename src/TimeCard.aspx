<%@ Page Title="" Language="vb" AutoEventWireup="false" MasterPageFile="~/Quadetra.Master" CodeBehind="TimeCard.aspx.vb" Inherits="Quadetra.Portal.TimeCard" %>
<asp:Content ContentPlaceHolderID="titr_page" runat="server">کارکرد پرسنل</asp:Content>
<asp:Content ContentPlaceHolderID="ContentPlaceHolder1" runat="server">
    <h2>ثبت کارکرد ماهانه</h2>
    <p><label for="Name_EMP">نام پرسنل</label><input type="text" id="Name_EMP" runat="server" readonly="readonly" /></p>
        <p><label for="WorkDayIns">روز کارکرد</label><input type="text" id="WorkDayIns" runat="server" /></p>
        <p><label for="OverHour">اضافه کار (ساعت)</label><input type="text" id="OverHour" runat="server" /></p>
        <p><label for="MissionDay">ماموریت (روز)</label><input type="text" id="MissionDay" runat="server" /></p>
        <p><label for="Absence">غیبت (روز)</label><input type="text" id="Absence" runat="server" /></p>
        <p><label for="DelayMin">تاخیر (دقیقه)</label><input type="text" id="DelayMin" runat="server" /></p>
        <p><label for="Shift">نوبت کاری</label><input type="text" id="Shift" runat="server" /></p>
        <p><label for="Sentry">نگهبانی</label><input type="text" id="Sentry" runat="server" /></p>
        <p><label for="Reward">پاداش</label><input type="text" id="Reward" runat="server" /></p>
        <p><label for="AB_Jarime">جریمه</label><input type="text" id="AB_Jarime" runat="server" /></p>
        <p><label for="AB_Vam">قسط وام</label><input type="text" id="AB_Vam" runat="server" /></p>
        <p><label for="AB_Mosaede">مساعده</label><input type="text" id="AB_Mosaede" runat="server" /></p>
        <p><label for="AB_Mosharekat">مشارکت</label><input type="text" id="AB_Mosharekat" runat="server" /></p>
        <p><label for="AB_Mosharekat2">مشارکت ۲</label><input type="text" id="AB_Mosharekat2" runat="server" /></p>
        <p><label for="AB_Peyk">پیک</label><input type="text" id="AB_Peyk" runat="server" /></p>
        <p><label for="AB_Madad">مددکاری</label><input type="text" id="AB_Madad" runat="server" /></p>
    <p><button type="submit" id="cmdSave" runat="server">ذخیره</button></p>
</asp:Content>
