<%@ Page Language="vb" AutoEventWireup="false" Inherits="ManageBasePage" %>
<%@ Register Src="ucHeader.ascx" TagName="ucHeader" TagPrefix="uc1" %>
<%@ Register Src="ucManageMenu.ascx" TagName="ucManageMenu" TagPrefix="uc1" %>
<%@ Register Src="ucManageTable.ascx" TagName="ucManageTable" TagPrefix="uc1" %>
<%@ Register Src="ucFooter.ascx" TagName="ucFooter" TagPrefix="uc1" %>
<!DOCTYPE html>
<html>
<head><title>Vendors</title></head>
<body>
<form id="Form1" runat="server">
    <uc1:ucHeader ID="UcHeader1" runat="server" />
    <uc1:ucManageMenu ID="UcManageMenu1" runat="server" />
    <h3>Vendors</h3>
    <uc1:ucManageTable ID="UcManageTable1" runat="server" TableName="Vendors" />
    <uc1:ucFooter ID="UcFooter1" runat="server" />
</form>
</body>
</html>
