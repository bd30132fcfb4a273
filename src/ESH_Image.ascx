<%@ Control Language="vb" AutoEventWireup="false" CodeBehind="ESH_Image.ascx.vb" Inherits="Quadetra.Portal.ESH_Image" %>
<asp:UpdatePanel ID="UpdatePanel1" runat="server">
    <ContentTemplate>
        <div id="MasDiv" runat="server" class="esh-image">
            <asp:Image ID="Image1" runat="server" Width="120" onclick="var b = document.getElementById(this.getAttribute('data-bigimage')); b.style.display = b.style.display == 'none' ? 'block' : 'none';" />
            <div id="bigimage" runat="server" style="display:none">
                <img id="Image2" runat="server" alt="" />
            </div>
        </div>
    </ContentTemplate>
</asp:UpdatePanel>
