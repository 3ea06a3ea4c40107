<%@ Control Language="vb" AutoEventWireup="false" CodeBehind="ucHeader.ascx.vb" Inherits="ucHeader" %>
<div>
    <asp:Image ID="imgLogo" runat="server" AlternateText="Logo" />
    <asp:Label ID="lblDirectoryTitle" runat="server" Font-Size="X-Large" Font-Bold="True" />
</div>
<hr />
