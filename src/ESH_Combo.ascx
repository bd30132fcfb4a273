<%@ Control Language="vb" AutoEventWireup="false" CodeBehind="ESH_Combo.ascx.vb" Inherits="Quadetra.Portal.ESH_Combo" %>
<asp:DropDownList ID="Combox" runat="server" />
