<%@ Control Language="C#" AutoEventWireup="false" Inherits="header" %>
<h1>资料查询与提取</h1>
<p>
<a href="Default.aspx">首页</a> |
<a href="newzl.aspx">最新资料</a> |
<a href="querymain.aspx">关键字查询</a> |
<a href="queryxz.aspx">选择查询</a> |
<a href="guestbook.aspx">查看留言</a> |
<a href="guestbookwrite.aspx">发表留言</a> |
<a href="help.aspx">帮助</a> |
<a href="login.aspx">管理员登录</a>
</p>
<hr />
