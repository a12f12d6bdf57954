Option Strict On
Option Explicit On


Partial Public Class myAdministrator_Users_Search

    '''<summary>
    '''txtStudentID control.
    '''</summary>
    Protected txtStudentID As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtLastName control.
    '''</summary>
    Protected txtLastName As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtFirstName control.
    '''</summary>
    Protected txtFirstName As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtOtherName control.
    '''</summary>
    Protected txtOtherName As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''dopSex control.
    '''</summary>
    Protected dopSex As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''btnFind control.
    '''</summary>
    Protected btnFind As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''grdStudents control.
    '''</summary>
    Protected grdStudents As Global.System.Web.UI.WebControls.GridView

    '''<summary>
    '''Profile property.
    '''</summary>
    Protected Shadows ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    Protected Shadows ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property
End Class
