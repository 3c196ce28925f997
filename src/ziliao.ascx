<%@ Control Language="C#" %>
<p><b><%# Eval("name") %></b></p>
<p>部门：<%# Eval("dept") %> 类别：<%# Eval("kind") %> 年份：<%# Eval("year") %> 作者：<%# Eval("author") %></p>
<p><%# Eval("content") %></p>
<p>发布日期：<%# Eval("postdate") %> <a href="regid.aspx?id=<%# Eval("id") %>">登记提取</a></p>
<hr />
