' Warns on the first, non-postback load when the licence has 30 or fewer days left, showing an
' alert worded for a subscription, a trial, or both.
Imports System.Web
Imports System.Web.Security
Imports System.Web.UI
Imports System.Web.Profile
Imports System.Web.UI.WebControls
Imports VelveRia.Classes.Utilities

Public Class myFinance_Default
    Inherits VelveRia.Classes.Utilities.BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not Page.IsPostBack Then
            Dim x As New VelveRia.Classes.Logic.Licence
            Dim d As Integer = x.getDaysLeft

            ' The check is inclusive, so exactly 30 days left still warns, and each flag below is
            ' tested separately, so both alerts show when both are true.
            If d <= 30 Then
                If x.isSubscription Then
                    VelveRia.Classes.Utilities.Alert.Show("velveRia Subsription will expire in " & d & " days Time. Please re-negotiate before it ceases entirely!")
                End If
                If x.isTrial Then
                    VelveRia.Classes.Utilities.Alert.Show("velveRia Trial Version will expire in " & d & " days Time. Please re-negotiate before it ceases entirely!")
                End If
            End If
        End If
    End Sub
End Class
