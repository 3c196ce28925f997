<%@ Page Language="C#" AutoEventWireup="false" Inherits="guestbookwrite" ValidateRequest="false" %>
<%@ Register Src="header.ascx" TagName="header" TagPrefix="uc1" %>
<%@ Register Src="foot.ascx" TagName="foot" TagPrefix="uc2" %>
<html>
<head><meta charset="utf-8" /><title>发表留言</title></head>
<body>
<form id="form1" runat="server">
<uc1:header ID="Header1" runat="server" />
<p>主题：<asp:TextBox ID="TextBox1" runat="server" /></p>
<p>姓名：<asp:TextBox ID="TextBox2" runat="server" /></p>
<p>内容：<br /><asp:TextBox ID="TextBox3" runat="server" TextMode="MultiLine" Rows="6" Columns="50" /></p>
<p><asp:Button ID="Button1" runat="server" Text="发表" /></p>
<asp:SqlDataSource ID="SqlDataSource1" runat="server" ConnectionString="<%$ ConnectionStrings:database %>" ProviderName="<%$ ConnectionStrings:database.ProviderName %>" />
<uc2:foot ID="Foot1" runat="server" />
</form>
</body>
</html>
