<%@ Control Language="vb" AutoEventWireup="false" CodeBehind="EO_Date.ascx.vb" Inherits="Quadetra.Portal.EO_Date" %>
<asp:TextBox ID="txtSal" runat="server" MaxLength="10" placeholder="1405/01/01" dir="ltr" />
<img id="CalPic" runat="server" src="~/Images/Calendar.png" alt="تقویم" />
