''' <summary>
''' Student records page that adds no logic of its own beyond its base page, with read-write session
''' state.
''' </summary>
Public Class myRecords_Students_Default
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState


    ''' <summary>
    ''' Empty, so loading does nothing beyond the base page.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

End Class
