<%@ Page Language="C#" AutoEventWireup="false" Inherits="login" %>
<%@ Register Src="header.ascx" TagName="header" TagPrefix="uc1" %>
<%@ Register Src="foot.ascx" TagName="foot" TagPrefix="uc2" %>
<html>
<head><meta charset="utf-8" /><title>管理员登录</title></head>
<body>
<form id="form1" runat="server">
<uc1:header ID="Header1" runat="server" />
<p>管理员ID：<asp:TextBox ID="TextBox1" runat="server" /></p>
<p><asp:Label ID="Label1" runat="server" Text="密码：" /><asp:TextBox ID="TextBox2" runat="server" TextMode="Password" /></p>
<p><asp:Button ID="Button1" runat="server" Text="登录" /> <asp:Button ID="Button2" runat="server" Text="取消" /></p>
<uc2:foot ID="Foot1" runat="server" />
</form>
</body>
</html>
