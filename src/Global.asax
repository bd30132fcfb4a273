<%@ Application Language="VB" Inherits="Quadetra.Portal.Global_asax" %>
