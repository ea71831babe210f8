Imports Xunit

<Collection("serve")>
Public Class WebFormDemoTests

    ''' <summary>
    ''' Label text that shows on the first visit and again after a post.
    ''' </summary>
    Private Const LabelText As String = "With ViewState On, the text in this label will get posted back and preserved."

    <Fact>
    Public Sub Events_first_visit_is_loaded_not_posted_and_shows_the_label()
        Dim page As String = New Browser().Open("WebFormDemo/events_II.aspx")
        ' The page writes its event lines before the html tag, so a first visit shows only the
        ' load line.
        Assert.StartsWith("<BR>the page was loaded<html>", page)
        Assert.Contains(LabelText, page)
    End Sub

    <Fact>
    Public Sub Events_post_with_typed_markup_runs_the_events_in_order_and_shows_it_encoded()
        Dim browser As New Browser()
        browser.Open("WebFormDemo/events_II.aspx")
        Dim page As String = browser.Post("WebFormDemo/events_II.aspx", "textbox1", "<b>hi</b>", "button1", "Post")
        ' A post adds the posted and clicked lines after the load line, in that order.
        Assert.StartsWith("<BR>the page was loaded<BR>the page was posted<BR>the button was clicked<html>", page)
        ' The typed markup comes back HTML-encoded rather than as a bold tag.
        Assert.Contains("<font color=red>&lt;b&gt;hi&lt;/b&gt;</font>", page)
        Assert.Contains(LabelText, page)
    End Sub

    <Fact>
    Public Sub Calshow_keeps_sendto_selects_today_and_sends_a_picked_day()
        Dim browser As New Browser()
        Dim page As String = browser.Open("WebFormDemo/calshow.aspx?sendto=when")
        Assert.Contains("value=""when""", page)
        ' Today's short date appears as a quoted script string, and no senddate call is made yet.
        Assert.Contains("""" & Today.ToShortDateString() & """;", page)
        Assert.DoesNotContain("senddate();", page)

        Dim picked As Date = Today.AddDays(1)
        ' The query is posted again so that sendto is kept; for 2 January 2000, DayArgument would
        ' give "1".
        page = browser.Post("WebFormDemo/calshow.aspx?sendto=when", "__EVENTTARGET", "Calendar1", "__EVENTARGUMENT", Browser.DayArgument(picked))
        Assert.StartsWith("<SCRIPT FOR=window EVENT=onload LANGUAGE=JScript>" & vbCrLf & "return senddate();" & vbCrLf & "</script>", page)
        Assert.Contains("""" & picked.ToShortDateString() & """;", page)
        Assert.Contains("value=""when""", page)
    End Sub

End Class
