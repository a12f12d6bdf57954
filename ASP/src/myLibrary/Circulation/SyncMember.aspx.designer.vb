Partial Public Class myLibrary_Circulation_SyncMember

    '''<summary>
    '''btnSyncStudents control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected btnSyncStudents As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''btnSyncLecturers control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected btnSyncLecturers As Global.System.Web.UI.WebControls.Button
End Class
