<%@ Page Language="C#" AutoEventWireup="false" Inherits="ASP_Session_State.Session_State" %>
<html>
<head><title>Check Flights</title></head>
<body>
<form id="Form1" method="post" runat="server">
<asp:Label id="lbl_ChangeColor" runat="server">Departure date and return date</asp:Label>
<table>
<tr><td><asp:Calendar id="Cal_Departure_Date" runat="server" /></td>
<td><asp:Calendar id="Cal_Return_Date" runat="server" /></td></tr>
<tr><td>From: <asp:DropDownList id="cbo_Departure_City" runat="server">
<asp:ListItem>Boston</asp:ListItem><asp:ListItem>Chicago</asp:ListItem><asp:ListItem>Denver</asp:ListItem><asp:ListItem>Seattle</asp:ListItem>
</asp:DropDownList></td>
<td>To: <asp:DropDownList id="cbo_Destination_City" runat="server">
<asp:ListItem>Boston</asp:ListItem><asp:ListItem>Chicago</asp:ListItem><asp:ListItem>Denver</asp:ListItem><asp:ListItem>Seattle</asp:ListItem>
</asp:DropDownList></td></tr>
</table>
<asp:Button id="cmd_Check_Flights" runat="server" Text="Check Flights" />
</form>
</body>
</html>
