<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="Default.aspx.vb" Inherits="_Default" %>
<%@ Register Src="ucHeader.ascx" TagName="ucHeader" TagPrefix="uc1" %>
<%@ Register Src="ucFooter.ascx" TagName="ucFooter" TagPrefix="uc1" %>
<!DOCTYPE html>
<html>
<head><title>Company Directory</title></head>
<body>
<form id="Form1" runat="server">
    <uc1:ucHeader ID="UcHeader1" runat="server" />
    <asp:Panel ID="panelPeople" runat="server">
        <h3>People</h3>
        <asp:GridView ID="gvPeople" runat="server" AutoGenerateColumns="False">
            <Columns>
                <asp:BoundField DataField="Name" HeaderText="Name" />
                <asp:BoundField DataField="Department" HeaderText="Department" />
                <asp:BoundField DataField="Phone" HeaderText="Phone" />
                <asp:BoundField DataField="Email" HeaderText="Email" />
            </Columns>
        </asp:GridView>
    </asp:Panel>
    <asp:Panel ID="panelDepts" runat="server">
        <h3>Departments</h3>
        <asp:GridView ID="gvDepts" runat="server" AutoGenerateColumns="False">
            <Columns>
                <asp:BoundField DataField="Name" HeaderText="Name" />
                <asp:BoundField DataField="Phone" HeaderText="Phone" />
            </Columns>
        </asp:GridView>
    </asp:Panel>
    <asp:Panel ID="panelVendors" runat="server">
        <h3>Vendors</h3>
        <asp:GridView ID="gvVendors" runat="server" AutoGenerateColumns="False">
            <Columns>
                <asp:BoundField DataField="Name" HeaderText="Name" />
                <asp:BoundField DataField="VendorType" HeaderText="Type" />
                <asp:BoundField DataField="Phone" HeaderText="Phone" />
            </Columns>
        </asp:GridView>
    </asp:Panel>
    <asp:Panel ID="panelLinks" runat="server">
        <h3>Links</h3>
        <asp:GridView ID="gvLinks" runat="server" AutoGenerateColumns="False">
            <Columns>
                <asp:HyperLinkField DataTextField="Name" DataNavigateUrlFields="URL" HeaderText="Link" />
            </Columns>
        </asp:GridView>
    </asp:Panel>
    <uc1:ucFooter ID="UcFooter1" runat="server" />
</form>
</body>
</html>
