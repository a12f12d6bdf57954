' Base class for the cataloging start page; Page_Load does nothing, so all content comes from
' mylibrary_cataloging_default_aspx.
Imports System.Data.SqlClient
Imports VelveRia.Classes.Utilities


Public Class myLibrary_Cataloging_Default
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

End Class
