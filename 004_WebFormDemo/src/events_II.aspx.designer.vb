Option Strict On
Option Explicit On

Partial Public Class events_II

    '''<summary>
    '''Label1 control.
    '''</summary>
    Protected WithEvents Label1 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''span1 control.
    '''</summary>
    Protected WithEvents span1 As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    'the following two element declarations are for the HTML controls declared with the
    'runat="server" attribute set on them. This is how you programatically get to and access those
    'controls

    '''<summary>
    '''textbox1 control.
    '''</summary>
    Protected WithEvents textbox1 As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''button1 control.
    '''</summary>
    Protected WithEvents button1 As Global.System.Web.UI.HtmlControls.HtmlInputButton
End Class
