<%@ Page Language="C#" AutoEventWireup="false" Inherits="queryxz" %>
<%@ Register Src="header.ascx" TagName="header" TagPrefix="uc1" %>
<%@ Register Src="foot.ascx" TagName="foot" TagPrefix="uc2" %>
<%@ Register Src="ziliao.ascx" TagName="ziliao" TagPrefix="uc3" %>
<html>
<head><meta charset="utf-8" /><title>选择查询</title></head>
<body>
<form id="form1" runat="server">
<uc1:header ID="Header1" runat="server" />
<p>部门：<asp:DropDownList ID="DropDownList1" runat="server" DataSourceID="SqlDataSource2" DataTextField="dept" />
类别：<asp:DropDownList ID="DropDownList2" runat="server" DataSourceID="SqlDataSource3" DataTextField="kind" />
年份：<asp:DropDownList ID="DropDownList3" runat="server" DataSourceID="SqlDataSource4" DataTextField="year" />
作者：<asp:DropDownList ID="DropDownList4" runat="server" DataSourceID="SqlDataSource5" DataTextField="author" />
<asp:Button ID="Button1" runat="server" Text="查询" /></p>
<asp:DataList ID="DataList1" runat="server" DataSourceID="SqlDataSource1" Visible="False"><ItemTemplate><uc3:ziliao runat="server" /></ItemTemplate></asp:DataList>
<asp:SqlDataSource ID="SqlDataSource2" runat="server" ConnectionString="<%$ ConnectionStrings:database %>" ProviderName="<%$ ConnectionStrings:database.ProviderName %>" SelectCommand="SELECT DISTINCT [dept] FROM [ziliao] ORDER BY [dept]" />
<asp:SqlDataSource ID="SqlDataSource3" runat="server" ConnectionString="<%$ ConnectionStrings:database %>" ProviderName="<%$ ConnectionStrings:database.ProviderName %>" SelectCommand="SELECT DISTINCT [kind] FROM [ziliao] ORDER BY [kind]" />
<asp:SqlDataSource ID="SqlDataSource4" runat="server" ConnectionString="<%$ ConnectionStrings:database %>" ProviderName="<%$ ConnectionStrings:database.ProviderName %>" SelectCommand="SELECT DISTINCT [year] FROM [ziliao] ORDER BY [year]" />
<asp:SqlDataSource ID="SqlDataSource5" runat="server" ConnectionString="<%$ ConnectionStrings:database %>" ProviderName="<%$ ConnectionStrings:database.ProviderName %>" SelectCommand="SELECT DISTINCT [author] FROM [ziliao] ORDER BY [author]" />
<asp:SqlDataSource ID="SqlDataSource1" runat="server" ConnectionString="<%$ ConnectionStrings:database %>" ProviderName="<%$ ConnectionStrings:database.ProviderName %>"
  SelectCommand="SELECT * FROM [ziliao] WHERE [dept] = ? AND [kind] = ? AND [year] = ? AND [author] = ? ORDER BY [postdate] DESC">
  <SelectParameters>
    <asp:ControlParameter Name="dept" ControlID="DropDownList1" />
    <asp:ControlParameter Name="kind" ControlID="DropDownList2" />
    <asp:ControlParameter Name="year" ControlID="DropDownList3" />
    <asp:ControlParameter Name="author" ControlID="DropDownList4" />
  </SelectParameters>
</asp:SqlDataSource>
<uc2:foot ID="Foot1" runat="server" />
</form>
</body>
</html>
