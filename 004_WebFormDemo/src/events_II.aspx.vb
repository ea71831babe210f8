Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
''' <summary>
''' This is a typical code-behind class.  You use these to work around having scripting languages
''' embedded in your ASP pages.  There's nothing wrong with embedding scripting language code in your
''' ASP pages and in fact for small, quick-n-dirty apps, you may prefer it because everything is in 
''' one place.  This is an effective combination to keep things easier to read and maintain.
''' </summary>
Partial Public Class events_II
	Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "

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

End Class
