Partial Public Class myFund_Students_BalFwd

    '''<summary>
    '''hdnID control.
    '''</summary>
    Protected hdnID As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''lblError control.
    '''</summary>
    Protected lblError As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''pnlError control.
    '''</summary>
    Protected pnlError As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''lbTable control.
    '''</summary>
    Protected lbTable As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lblinform control.
    '''</summary>
    Protected lblinform As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''txtStudentID control.
    '''</summary>
    Protected txtStudentID As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''RequiredFieldValidator2 control.
    '''</summary>
    Protected RequiredFieldValidator2 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''btnFind control.
    '''</summary>
    Protected btnFind As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''txtName control.
    '''</summary>
    Protected txtName As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''lblBal control.
    '''</summary>
    Protected lblBal As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''txtBalance control.
    '''</summary>
    Protected txtBalance As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''RangeValidator1 control.
    '''</summary>
    Protected RangeValidator1 As Global.System.Web.UI.WebControls.RangeValidator

    '''<summary>
    '''RequiredFieldValidator3 control.
    '''</summary>
    Protected RequiredFieldValidator3 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''Label2 control.
    '''</summary>
    Protected Label2 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''dopClass control.
    '''</summary>
    Protected dopClass As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''RequiredFieldValidator1 control.
    '''</summary>
    Protected RequiredFieldValidator1 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''btnSave control.
    '''</summary>
    Protected btnSave As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''pnlDisplay control.
    '''</summary>
    Protected pnlDisplay As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''Profile property.
    '''</summary>
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property
End Class
