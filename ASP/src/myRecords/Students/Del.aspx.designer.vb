Partial Public Class myRecords_Students_Del

    '''<summary>
    '''lblError control.
    '''</summary>
    Protected lblError As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''pnlError control.
    '''</summary>
    Protected pnlError As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''txtStudentID control.
    '''</summary>
    Protected txtStudentID As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''reqID control.
    '''</summary>
    Protected reqID As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''btnDel control.
    '''</summary>
    Protected btnDel As Global.System.Web.UI.WebControls.Button
End Class
