<%@ Page Language="C#" AutoEventWireup="false" Inherits="WebFormDemo.calshow" %>
<html>
<head>
<title>Pick a date</title>
<script type="text/javascript">
// Puts the picked date into the field named by sendto in the opener's first form, then closes.
function senddate() {
  window.opener.document.forms[0].elements[document.getElementById("sendto").value].value = "<%= Calendar1.SelectedDate.ToShortDateString() %>";
  window.close();
}
</script>
</head>
<body id="mybody" runat="server">
<form id="Form1" method="post" runat="server">
<span id="myspan" runat="server"><asp:Calendar id="Calendar1" runat="server" /></span>
<input id="sendto" type="hidden" runat="server" />
</form>
</body>
</html>
