Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Public Class calshow
	Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "

	Protected WithEvents Calendar1 As System.Web.UI.WebControls.Calendar

	Protected WithEvents mybody As System.Web.UI.HtmlControls.HtmlGenericControl
	Protected WithEvents sendto As System.Web.UI.HtmlControls.HtmlInputHidden

	Protected WithEvents myspan As System.Web.UI.HtmlControls.HtmlGenericControl

	Private Sub InitializeComponent()

    End Sub

    'CODEGEN: NOTE: The following procedure is required by the Web Form Designer
    'Do not modify it using the code editor.
    Protected Sub Page_Init(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

	Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' Only on the first request. A postback from picking a day must not reset the selection to
		' today or overwrite the sendto value.
		If (Not Page.IsPostBack) Then
			'retrieve the parameters passed to the page
			sendto.Value = Request.QueryString("sendto")

			Calendar1.SelectedDate = DateTime.Now

		End If

	End Sub

	Private Sub Calendar1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendar1.SelectionChanged
		' Written only after a selection-change postback. The block runs on window onload, once
		' the whole page is loaded, and senddate must be defined in the page's own script.
		Response.Write("<SCRIPT FOR=window EVENT=onload LANGUAGE=JScript>" + ControlChars.NewLine)
		Response.Write("return senddate();" + ControlChars.NewLine)
		Response.Write("</script>" + ControlChars.NewLine)

	End Sub

End Class
