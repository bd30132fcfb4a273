<%@ Control Language="vb" AutoEventWireup="false" CodeBehind="ESH_Textbox.ascx.vb" Inherits="Quadetra.Portal.ESH_Textbox" %>
<asp:TextBox ID="txt" runat="server" />
