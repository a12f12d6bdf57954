Imports Microsoft.VisualBasic

Partial Public Class myAdministrator_Users_Default
    Inherits VelveRia.Classes.Utilities.BasePage
    ''' <summary>
    ''' Empty handler: the page has only BasePage behaviour and its markup.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub




End Class
