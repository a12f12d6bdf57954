' Code-behind for a page built on the shared BasePage; its own load handler does no work.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports VelveRia.Classes

Partial Public Class myFund_Default
    Inherits VelveRia.Classes.Utilities.BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub 
End Class
