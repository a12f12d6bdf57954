Option Strict On
Option Explicit On

Partial Public Class myRecords_Classes_Search

    '''<summary>
    '''grdStudents control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected grdStudents As Global.System.Web.UI.WebControls.GridView
End Class
