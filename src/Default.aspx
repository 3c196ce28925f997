<%@ Page Language="C#" AutoEventWireup="false" Inherits="_default" %>
<%@ Register Src="header.ascx" TagName="header" TagPrefix="uc1" %>
<%@ Register Src="foot.ascx" TagName="foot" TagPrefix="uc2" %>
<html>
<head><meta charset="utf-8" /><title>资料查询与提取</title></head>
<body>
<form id="form1" runat="server">
<uc1:header ID="Header1" runat="server" />
<uc2:foot ID="Foot1" runat="server" />
</form>
</body>
</html>
