<%@ Page Language="C#" AutoEventWireup="false" Inherits="ASP_Session_State.Retrieve_Session_State" %>
<html>
<head><title>Flights</title></head>
<body>
<form id="Form1" method="post" runat="server">
<p>Departing <asp:Label id="lbl_Departure_Date" runat="server" />
from <asp:Label id="lbl_Departure_City" runat="server" /> to <asp:Label id="lbl_Destination_City" runat="server" /></p>
<p>Flights from <asp:Label id="lbl_Flight_Dest" runat="server" /> to <asp:Label id="lbl_Flight_Dest2" runat="server" /></p>
<asp:DataGrid id="DataGrid1" runat="server" />
<p>Returning <asp:Label id="lbl_Return_Date" runat="server" /></p>
<p>Flights from <asp:Label id="lbl_Flight_Ret" runat="server" /> to <asp:Label id="lbl_Flight_Ret2" runat="server" /></p>
<asp:DataGrid id="DataGrid2" runat="server" />
</form>
</body>
</html>
