<%@ Control Language="vb" AutoEventWireup="false" CodeBehind="ESH_Combo_Find.ascx.vb" Inherits="Quadetra.Portal.ESH_Combo_Find" %>
<select id="Combox" runat="server"></select>
