Partial Public Class myAdministrator_School_SchInfo

    '''<summary>
    '''hdnTheme control.
    '''</summary>
    Protected hdnTheme As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''txtSch control.
    '''</summary>
    Protected txtSch As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''reqSch control.
    '''</summary>
    Protected reqSch As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''txtAddress control.
    '''</summary>
    Protected txtAddress As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''RequiredFieldValidator1 control.
    '''</summary>
    Protected RequiredFieldValidator1 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''txtPresident control.
    '''</summary>
    Protected txtPresident As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''reqHead control.
    '''</summary>
    Protected reqHead As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''txtPlace control.
    '''</summary>
    Protected txtPlace As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''reqPlace control.
    '''</summary>
    Protected reqPlace As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''txtEmail control.
    '''</summary>
    Protected txtEmail As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''drpCountry control.
    '''</summary>
    Protected drpCountry As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''txtPhone control.
    '''</summary>
    Protected txtPhone As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtInitials control.
    '''</summary>
    Protected txtInitials As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''reqIni control.
    '''</summary>
    Protected reqIni As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''dopTheme control.
    '''</summary>
    Protected dopTheme As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''lblMsg control.
    '''</summary>
    Protected lblMsg As Global.System.Web.UI.WebControls.Literal

    '''<summary>
    '''btnSave control.
    '''</summary>
    Protected btnSave As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''btnCancel control.
    '''</summary>
    Protected btnCancel As Global.System.Web.UI.WebControls.Button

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
End Class
