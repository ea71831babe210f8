Option Strict On
Option Explicit On


Partial Public Class Session_State

    '''<summary>
    '''Cal_Departure_Date control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Cal_Departure_Date As Global.System.Web.UI.WebControls.Calendar

    '''<summary>
    '''cbo_Destination_City control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cbo_Destination_City As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''cmd_Check_Flights control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cmd_Check_Flights As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''lbl_ChangeColor control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lbl_ChangeColor As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Cal_Return_Date control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Cal_Return_Date As Global.System.Web.UI.WebControls.Calendar

    '''<summary>
    '''cbo_Departure_City control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents cbo_Departure_City As Global.System.Web.UI.WebControls.DropDownList
End Class
