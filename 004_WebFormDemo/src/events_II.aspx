<%@ Page Language="C#" AutoEventWireup="false" Inherits="WebFormDemo.events_II" ValidateRequest="false" %>
<html>
<head><title>Page events</title></head>
<body>
<form id="Form1" method="post" runat="server">
<p><asp:Label id="Label1" runat="server" /></p>
<p><span id="span1" runat="server"></span></p>
<input id="textbox1" type="text" runat="server" />
<input id="button1" type="submit" value="Post" runat="server" />
</form>
</body>
</html>
