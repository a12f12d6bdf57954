Partial Public Class Controls_test

    '''<summary>
    '''p control.
    '''</summary>
    Protected p As Global.Controls_StdPass
End Class
