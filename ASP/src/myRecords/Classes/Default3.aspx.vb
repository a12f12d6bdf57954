' Defines a web page class built on BasePage that asks for session state access.
Imports System.Data.SqlClient
Imports VelveRia.Classes.Utilities

Partial Public Class myRecords_Classes_Default3
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' The body is empty, so loading the page does no extra work here.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub


End Class
