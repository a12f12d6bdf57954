Option Strict On
Option Explicit On


Partial Public Class myRecords_Classes_Default

    '''<summary>
    '''pnlGenExams control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents pnlGenExams As Global.System.Web.UI.WebControls.Panel
End Class
