Option Strict Off
Option Explicit On


Imports System
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.IO
Imports System.Data

Public Class Retrieve_Session_State
    Inherits System.Web.UI.Page

    Private Sub InitializeComponent()

    End Sub

    Protected Sub Page_Init(ByVal Sender As Object, ByVal e As System.EventArgs) Handles MyBase.Init

        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()

    End Sub

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LoadFlights()

    End Sub

    ''' <summary>
    ''' All four session keys must already be set by Session_State.CheckFlights, because ToString on
    ''' a missing key throws.
    ''' </summary>
    Protected Sub LoadFlights()

        'Display the Session Values on the Form
        lbl_Return_Date.Text = Session("Return_Date").ToString()
        lbl_Departure_Date.Text = Session("Departure_Date").ToString()
        lbl_Destination_City.Text = Session("Destination_City").ToString()
        lbl_Departure_City.Text = Session("Departure_City").ToString()
        ' Outbound labels read departure then destination; the return labels swap them, so Ret2
        ' shows the departure city.
        lbl_Flight_Ret2.Text = Session("Departure_City").ToString()
        lbl_Flight_Ret.Text = Session("Destination_City").ToString()
        lbl_Flight_Dest.Text = Session("Departure_City").ToString()
        lbl_Flight_Dest2.Text = Session("Destination_City").ToString()

        Dim ds As New DataSet()
        ' MapPath resolves the file next to this page, and the file must exist there or opening it
        ' throws.
        Dim Fs As FileStream = New FileStream(Server.MapPath("Flights.xml"), FileMode.Open, FileAccess.Read)
        ds.ReadXml(Fs)          'Load a stream of data into the dataset
        Fs.Close()              'Close the file stream
        'Bind to a DataGrid
        DataGrid1.DataSource = ds.Tables(0).DefaultView     'Configure the DataGrid to display the dataset
        DataGrid1.DataBind()

        Dim ds2 As New DataSet()
        Dim Fs2 As FileStream = New FileStream(Server.MapPath("Flights2.xml"), FileMode.Open, FileAccess.Read)
        ds2.ReadXml(Fs2)          'Load a stream of data into the dataset
        Fs2.Close()              'Close the file stream
        'Bind to a DataGrid
        DataGrid2.DataSource = ds2.Tables(0).DefaultView      'Configure the DataGrid to display the dataset
        DataGrid2.DataBind()

    End Sub


End Class
