Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

''' <summary>
''' A code-behind class. This class is used to hide or code-behind scripting language code
''' from the ASP file and put it in a separate file.  There are advantages and disadvantages 
''' to this approach.  If you are converting an ASP app into an ASP.NET app and aren't ready
''' to do a full rewrite, these are the mechanism you can use to help with the conversion.
''' They'll be a lot less work when it comes time to do the rewrite.  The class this file declares
''' inherits from System.Web.UI.Page.
''' </summary>
Partial Public Class events_II
	Inherits System.Web.UI.Page

	''' <summary>
	''' Runs on every request before any control event handler, so "the page was loaded" always
	''' comes before "the button was clicked". Response.Write text lands ahead of the rendered page
	''' markup.
	''' </summary>
	Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

		'track  when the page has loaded. This will put something in the stream to show the state
		'of the page when it was loaded
		Response.Write("<BR>the page was loaded")

		'always make note of what state the enableviewstate flag is in
		Page.EnableViewState = True

		If Not Page.EnableViewState Then
			Response.Write("<BR>enableviewstate is false")

		End If

		'when happens when a postback occurs, i.e. the form on the page is submitted?
		If (Page.IsPostBack) Then
			Response.Write("<BR>the page was posted")

			'set the span1 string property with the information from the textbox1 element
			'The span HTML control declared in the ASPX file has it's runat="server" attribute
			'set, so it exposes a string property that you can set which will change the content
			'between the open and close tags of that span element.  A Label web control exposes
			'a similar property, however you have to place the content between the Label web control
			'open and close tags to get at them.  Label1.Text can be used to set and get the text that
			'will go between those open and close tags.  In this case, all we're doing is setting between
			'one set of open span tags and one set of closing span tags.  A web control of type Label
			'with it's Text property would be overkill. This shows you which control is best to use and 
			'that sometimes you can mix and match of different kinds of elements to get what you want.
			Dim ss As String
			' HtmlEncode keeps typed markup from being rendered into InnerHtml, so typing <b>
			' shows as the literal text &lt;b&gt;.
			ss = "The following text: <i><font color=red>" + Server.HtmlEncode(textbox1.Value) + "</font></i> was entered in the textbox"

			'what happens if enableviewstate = True?
			span1.InnerHtml = ss

		Else
			' Set only on the first request. On later postbacks the label keeps this text through
			' view state, because EnableViewState is True.
			Label1.Text = "With ViewState On, the text in this label will get posted back and preserved."
		End If

	End Sub

	''' <summary>
	''' Fires only on a postback from button1, after Page_Load, so its line follows "the page was
	''' posted".
	''' </summary>
	Private Sub button1_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles button1.ServerClick

		Response.Write("<BR>the button was clicked")

	End Sub

	Private Sub events_II_PreRender(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.PreRender

	End Sub

End Class
