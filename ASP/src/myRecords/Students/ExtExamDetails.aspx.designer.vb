Partial Public Class myRecords_Students_ExtExamDetails

    '''<summary>
    '''hdnExamID control.
    '''</summary>
    Protected hdnExamID As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''hdnExtExamID control.
    '''</summary>
    Protected hdnExtExamID As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''txtStudentID control.
    '''</summary>
    Protected txtStudentID As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''RequiredFieldValidator5 control.
    '''</summary>
    Protected RequiredFieldValidator5 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''txtName control.
    '''</summary>
    Protected txtName As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtExamName control.
    '''</summary>
    Protected txtExamName As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''lbTable control.
    '''</summary>
    Protected lbTable As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lblinform control.
    '''</summary>
    Protected lblinform As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1 control.
    '''</summary>
    Protected Label1 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''dopSubject control.
    '''</summary>
    Protected dopSubject As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''RequiredFieldValidator4 control.
    '''</summary>
    Protected RequiredFieldValidator4 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''txtGrade control.
    '''</summary>
    Protected txtGrade As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtRemark control.
    '''</summary>
    Protected txtRemark As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''btnSave control.
    '''</summary>
    Protected btnSave As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''grd control.
    '''</summary>
    Protected grd As Global.System.Web.UI.WebControls.GridView
End Class
