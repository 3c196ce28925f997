<%@ Page Language="C#" AutoEventWireup="false" Inherits="querymain" %>
<%@ Register Src="header.ascx" TagName="header" TagPrefix="uc1" %>
<%@ Register Src="foot.ascx" TagName="foot" TagPrefix="uc2" %>
<html>
<head><meta charset="utf-8" /><title>关键字查询</title></head>
<body>
<form id="form1" runat="server">
<uc1:header ID="Header1" runat="server" />
<p>关键字：<asp:TextBox ID="TextBox1" runat="server" /> <asp:Button ID="Button1" runat="server" Text="查询" /></p>
<uc2:foot ID="Foot1" runat="server" />
</form>
</body>
</html>
