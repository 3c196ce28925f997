<%@ Page Language="C#" AutoEventWireup="false" Inherits="regid" %>
<%@ Register Src="header.ascx" TagName="header" TagPrefix="uc1" %>
<%@ Register Src="foot.ascx" TagName="foot" TagPrefix="uc2" %>
<html>
<head><meta charset="utf-8" /><title>登记提取资料</title></head>
<body>
<form id="form1" runat="server">
<uc1:header ID="Header1" runat="server" />
<p>资料编号：<asp:TextBox ID="TextBox1" runat="server" /></p>
<p>姓名：<asp:TextBox ID="TextBox6" runat="server" /></p>
<p>提取日期：<asp:TextBox ID="TextBox2" runat="server" /></p>
<asp:Calendar ID="Calendar1" runat="server" />
<p>登记时间：<asp:TextBox ID="TextBox3" runat="server" /></p>
<p>地址：<asp:TextBox ID="TextBox4" runat="server" /></p>
<p>备注：<asp:TextBox ID="TextBox5" runat="server" TextMode="MultiLine" /></p>
<p><asp:Button ID="Button1" runat="server" Text="提交" /> <asp:Label ID="Label1" runat="server" /></p>
<asp:SqlDataSource ID="SqlDataSource1" runat="server" ConnectionString="<%$ ConnectionStrings:database %>" ProviderName="<%$ ConnectionStrings:database.ProviderName %>" />
<uc2:foot ID="Foot1" runat="server" />
</form>
</body>
</html>
