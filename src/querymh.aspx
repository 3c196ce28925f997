<%@ Page Language="C#" AutoEventWireup="false" Inherits="querymh" %>
<%@ Register Src="header.ascx" TagName="header" TagPrefix="uc1" %>
<%@ Register Src="foot.ascx" TagName="foot" TagPrefix="uc2" %>
<%@ Register Src="ziliao.ascx" TagName="ziliao" TagPrefix="uc3" %>
<html>
<head><meta charset="utf-8" /><title>查询结果</title></head>
<body>
<form id="form1" runat="server">
<uc1:header ID="Header1" runat="server" />
<asp:DataList ID="DataList1" runat="server" DataSourceID="SqlDataSource1"><ItemTemplate><uc3:ziliao runat="server" /></ItemTemplate></asp:DataList>
<asp:SqlDataSource ID="SqlDataSource1" runat="server" ConnectionString="<%$ ConnectionStrings:database %>" ProviderName="<%$ ConnectionStrings:database.ProviderName %>"
  SelectCommand="SELECT * FROM [ziliao] WHERE [name] LIKE '%' || @content || '%' OR [content] LIKE '%' || @content || '%' ORDER BY [postdate] DESC">
  <SelectParameters><asp:QueryStringParameter Name="content" QueryStringField="content" /></SelectParameters>
</asp:SqlDataSource>
<uc2:foot ID="Foot1" runat="server" />
</form>
</body>
</html>
