<%@ Page Language="C#" AutoEventWireup="false" Inherits="help" %>
<%@ Register Src="header.ascx" TagName="header" TagPrefix="uc1" %>
<%@ Register Src="foot.ascx" TagName="foot" TagPrefix="uc2" %>
<html>
<head><meta charset="utf-8" /><title>帮助</title></head>
<body>
<form id="form1" runat="server">
<uc1:header ID="Header1" runat="server" />
<h2>帮助</h2>
<ul>
<li>最新资料：列出最新的十份资料。</li>
<li>关键字查询：按名称或内容中的关键字查找资料。</li>
<li>选择查询：按部门、类别、年份和作者查找资料。</li>
<li>找到资料后点“登记提取”，填写姓名、提取日期和备注，登记提取资料。</li>
<li>查看留言、发表留言：留言板。</li>
<li>管理员登录：管理员用ID和密码登录。</li>
</ul>
<uc2:foot ID="Foot1" runat="server" />
</form>
</body>
</html>
