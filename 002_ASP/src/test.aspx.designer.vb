Partial Public Class Controls_test

    '''<summary>
    '''p control.
    '''</summary>
    Protected p As Global.ASP.controls_stdpass_ascx
End Class
