Partial Public Class Controls_sPassTable

    '''<summary>
    '''hdnStudentID control.
    '''</summary>
    Protected hdnStudentID As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''fmViewPassport control.
    '''</summary>
    Protected fmViewPassport As Global.System.Web.UI.WebControls.FormView

    '''<summary>
    '''ObjectDataSource1 control.
    '''</summary>
    Protected ObjectDataSource1 As Global.System.Web.UI.WebControls.ObjectDataSource
End Class
