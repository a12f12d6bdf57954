Partial Public Class myLibrary_Circulation_FindMem

    '''<summary>
    '''MemberList control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected MemberList As Global.System.Web.UI.WebControls.GridView
End Class
