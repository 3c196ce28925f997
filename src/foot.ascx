<%@ Control Language="C#" AutoEventWireup="false" Inherits="foot" %>
<hr />
<p>资料查询与提取系统 版权所有</p>
