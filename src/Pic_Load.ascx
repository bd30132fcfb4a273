<%@ Control Language="vb" AutoEventWireup="false" CodeBehind="Pic_Load.ascx.vb" Inherits="Quadetra.Portal.Pic_Load" %>
<%@ Register Assembly="Telerik.Web.UI" Namespace="Telerik.Web.UI" TagPrefix="telerik" %>
<asp:UpdatePanel ID="UpdatePanel1" runat="server">
    <Triggers>
        <asp:PostBackTrigger ControlID="cmdOk" />
    </Triggers>
    <ContentTemplate>
        <div id="MasDiv" runat="server" class="pic-load">
            <asp:Label ID="lblCaption" runat="server" /><br />
            <asp:Image ID="Image1" runat="server" Width="120" /><br />
            <telerik:RadAsyncUpload ID="RadAsyncUpload1" runat="server" />
            <asp:Button ID="cmdOk" runat="server" Text="بارگذاری" />
            <asp:Button ID="cmdClear" runat="server" Text="پاک کردن" />
        </div>
    </ContentTemplate>
</asp:UpdatePanel>
