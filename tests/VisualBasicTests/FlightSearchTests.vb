Imports Xunit

''' <summary>
''' Joins the "serve" collection, so these tests share one running Serve and don't run in parallel
''' with the other classes in it.
''' </summary>
<Collection("serve")>
Public Class FlightSearchTests

    <Fact>
    Public Sub Picked_dates_and_cities_reach_the_flights_page_with_both_files()
        ' Days 10 and 20 exist in every month, so both dates are valid whatever today is.
        Dim departure As New Date(Today.Year, Today.Month, 10)
        Dim returning As New Date(Today.Year, Today.Month, 20)
        Dim browser As New Browser()
        browser.Open("ASPSessionState/Session_State.aspx")
        ' Each Post sends back the hidden fields of the page the previous call returned, so this
        ' pick is carried into the next two posts.
        browser.Post("ASPSessionState/Session_State.aspx", "__EVENTTARGET", "Cal_Departure_Date", "__EVENTARGUMENT", Browser.DayArgument(departure))
        browser.Post("ASPSessionState/Session_State.aspx", "__EVENTTARGET", "Cal_Return_Date", "__EVENTARGUMENT", Browser.DayArgument(returning))
        Dim page As String = browser.Post("ASPSessionState/Session_State.aspx", "cbo_Departure_City", "Denver", "cbo_Destination_City", "Seattle", "cmd_Check_Flights", "Check Flights")

        Assert.Contains("id=""lbl_Departure_Date"">" & departure.ToLongDateString() & "<", page)
        Assert.Contains("id=""lbl_Return_Date"">" & returning.ToLongDateString() & "<", page)
        Assert.Contains("id=""lbl_Departure_City"">Denver<", page)
        Assert.Contains("id=""lbl_Destination_City"">Seattle<", page)
        ' The outbound labels read Denver to Seattle, and the return labels read the reverse.
        Assert.Contains("id=""lbl_Flight_Dest"">Denver<", page)
        Assert.Contains("id=""lbl_Flight_Dest2"">Seattle<", page)
        Assert.Contains("id=""lbl_Flight_Ret"">Seattle<", page)
        Assert.Contains("id=""lbl_Flight_Ret2"">Denver<", page)
        For Each flight As String In {"BE101", "BE117", "BE133", "BE202", "BE218", "BE234"}
            Assert.Contains("<td>" & flight & "</td>", page)
        Next
    End Sub

End Class
