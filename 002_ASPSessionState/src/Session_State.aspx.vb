' Collects trip dates from two calendars and cities from two lists, saves them in session state,
' then redirects to Retrieve_Session_State.aspx, which reads the same four keys. Page load only
' styles the calendars, and the button click does the saving and redirecting.
Option Strict Off
Option Explicit On


Imports System
Imports System.Drawing
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Public Class Session_State
    Inherits System.Web.UI.Page

    Private Sub InitializeComponent()

    End Sub

    Protected Sub Page_Init(ByVal Sender As Object, ByVal e As System.EventArgs) Handles MyBase.Init

        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Choosing a date does nothing here; the selected date is read only when the button is
    ''' clicked.
    ''' </summary>
    Private Sub Cal_Departure_Date_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cal_Departure_Date.SelectionChanged

    End Sub

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        FormatPage()

    End Sub

    Protected Sub FormatPage()

        'Change the appearance of the calendar control
        Cal_Return_Date.BackColor = Color.Khaki
        Cal_Return_Date.TitleStyle.BackColor = Color.SteelBlue
        Cal_Return_Date.TitleStyle.Font.Bold = True

        Cal_Departure_Date.BackColor = Color.Khaki
        Cal_Departure_Date.TitleStyle.BackColor = Color.SteelBlue
        Cal_Departure_Date.TitleStyle.Font.Bold = True

    End Sub

    ''' <summary>
    ''' The key names must match those read by Retrieve_Session_State.
    ''' </summary>
    Protected Sub CheckFlights()

        'Set variables with the form values
        Session("Departure_Date") = Cal_Departure_Date.SelectedDate.ToLongDateString
        ' If no date was chosen, SelectedDate is DateTime.MinValue, so that date's long string is
        ' stored.
        Session("Return_Date") = Cal_Return_Date.SelectedDate.ToLongDateString
        ' With no item selected, SelectedItem is Nothing and reading Text throws.
        Session("Departure_City") = cbo_Departure_City.SelectedItem.Text
        Session("Destination_City") = cbo_Destination_City.SelectedItem.Text

        ' The redirect comes after all four values are stored, so the next page finds them in the
        ' same session.
        Response.Redirect("Retrieve_Session_State.aspx")

    End Sub

    Private Sub cmd_Check_Flights_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Check_Flights.Click

        CheckFlights()

    End Sub
End Class
