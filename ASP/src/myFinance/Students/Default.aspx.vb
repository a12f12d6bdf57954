''' <summary>
''' Page class that takes BasePage behaviour and requests read-write session state, adding no logic
''' of its own.
''' </summary>
Public Class myFinance_Students_Default
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Empty, so loading the page adds no work beyond the inherited behaviour.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

End Class
