Partial Public Class myAdministrator_Setups_Default
      Inherits VelveRia.Classes.Utilities.BasePage

    ''' <summary>
    ''' Empty: the markup holds only links, and its LinkButton posts to AutoAssignSubj.aspx.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
End Class
