Partial Public Class myAdministrator_Setups_Signatures

    '''<summary>
    '''ScriptManager1 control.
    '''</summary>
    Protected ScriptManager1 As Global.System.Web.UI.ScriptManager

    '''<summary>
    '''hdnID control.
    '''</summary>
    Protected hdnID As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''lbTable control.
    '''</summary>
    Protected lbTable As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lblinform control.
    '''</summary>
    Protected lblinform As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lblTitle control.
    '''</summary>
    Protected lblTitle As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''txtTitle control.
    '''</summary>
    Protected txtTitle As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''RequiredFieldValidator2 control.
    '''</summary>
    Protected RequiredFieldValidator2 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''lblDesc control.
    '''</summary>
    Protected lblDesc As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''txtDesc control.
    '''</summary>
    Protected txtDesc As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''RequiredFieldValidator3 control.
    '''</summary>
    Protected RequiredFieldValidator3 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''lblReport control.
    '''</summary>
    Protected lblReport As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''radTermReport control.
    '''</summary>
    Protected radTermReport As Global.System.Web.UI.WebControls.RadioButtonList

    '''<summary>
    '''imgLogo control.
    '''</summary>
    Protected imgLogo As Global.System.Web.UI.WebControls.Image

    '''<summary>
    '''btnEdit control.
    '''</summary>
    Protected btnEdit As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''logoUpload control.
    '''</summary>
    Protected logoUpload As Global.System.Web.UI.WebControls.FileUpload

    '''<summary>
    '''btnLoad control.
    '''</summary>
    Protected btnLoad As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''btnCanLogo control.
    '''</summary>
    Protected btnCanLogo As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''btnSave control.
    '''</summary>
    Protected btnSave As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''grd control.
    '''</summary>
    Protected grd As Global.System.Web.UI.WebControls.GridView
End Class
