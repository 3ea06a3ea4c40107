<%@ Control Language="vb" AutoEventWireup="false" CodeBehind="ucFooter.ascx.vb" Inherits="ucFooter" %>
<hr />
<div>
    <asp:HyperLink ID="hlAppTitle" runat="server" />
    <asp:Label ID="lblClickToActivate" runat="server" Text="(Click to activate)" />
    <asp:Label ID="Label2" runat="server" Text="Registered to:" />
    <asp:Label ID="lblRegisteredTo" runat="server" />
    <asp:HyperLink ID="hlCompany" runat="server" />
</div>
