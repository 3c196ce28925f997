<%@ Page Language="C#" AutoEventWireup="false" Inherits="guestbook" %>
<%@ Register Src="header.ascx" TagName="header" TagPrefix="uc1" %>
<%@ Register Src="foot.ascx" TagName="foot" TagPrefix="uc2" %>
<html>
<head><meta charset="utf-8" /><title>查看留言</title></head>
<body>
<form id="form1" runat="server">
<uc1:header ID="Header1" runat="server" />
<asp:DataList ID="DataList1" runat="server" DataSourceID="SqlDataSource1">
<ItemTemplate>
<p><b><%# Eval("subject") %></b> 留言人：<%# Eval("name") %> 时间：<%# Eval("postdate") %></p>
<p><%# Eval("content") %></p>
</ItemTemplate>
<SeparatorTemplate><hr /></SeparatorTemplate>
</asp:DataList>
<asp:SqlDataSource ID="SqlDataSource1" runat="server" ConnectionString="<%$ ConnectionStrings:database %>" ProviderName="<%$ ConnectionStrings:database.ProviderName %>"
  SelectCommand="SELECT * FROM [guestbook] ORDER BY [id] DESC" />
<asp:SqlDataSource ID="SqlDataSource2" runat="server" />
<uc2:foot ID="Foot1" runat="server" />
</form>
</body>
</html>
