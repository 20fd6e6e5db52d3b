<%@ Page AutoEventWireup="false" CodeBehind="checkedout.aspx.vb" Inherits="passwords_shared_checkedout" %>
<%@ Register TagPrefix="telerik" Namespace="Telerik.Web.UI" Assembly="Telerik.Web.UI" %>
<!DOCTYPE html>
<html>
<head id="Head1" runat="server">
    <title>Checked Out</title>
    <telerik:RadCodeBlock ID="RadCodeBlock1" runat="server">
        <asp:Literal ID="litHead" runat="server" />
    </telerik:RadCodeBlock>
</head>
<body>
    <form id="form1" runat="server">
        <telerik:RadScriptManager ID="RadScriptManager1" runat="server" />
        <telerik:RadAjaxManager ID="RadAjaxManager1" runat="server" />
        <telerik:RadAjaxPanel ID="MainPanel" runat="server">
            <asp:Image ID="Image1" runat="server" ImageUrl="~/blank.gif" AlternateText="" />
            <p><asp:Label ID="CheckedOutLabel" runat="server" /></p>
            <asp:LinkButton ID="CloseButton" runat="server" Text="Close" OnClientClick="window.close(); return false;" />
        </telerik:RadAjaxPanel>
    </form>
</body>
</html>
