<%@ Page Language="C#" %>
<%@ Register TagPrefix="cc1" Namespace="WebControlLibrary1" Assembly="WebControlLibrary1" %>
<html>
<body>
<cc1:WebCustomControl1 id="WebCustomControl11" runat="server" Text="Hello" />
</body>
</html>
