' On the first load of the administrator home page, reads the licence's remaining days and, when
' 30 or fewer remain, raises an alert worded for a subscription or a trial licence. The Profile
' and ApplicationInstance properties give typed access to the current context's profile and
' application objects.
Imports VelveRia.Classes.Utilities
Imports System.Web
Imports System.Web.UI

Public Class myAdministrator_Default
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

#Region " Web Form Designer Generated Code "

    Protected Shadows ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected Shadows ReadOnly Property ApplicationInstance() As ASP.global_asax
        Get
            Return CType(Context.ApplicationInstance, ASP.global_asax)
        End Get
    End Property
#End Region

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Postbacks skip the whole licence check, so the alert appears once per page visit rather
        ' than on every button click.
        If Not IsPostBack Then
            Dim lic As New VelveRia.Classes.Logic.Licence
            Dim daysLeft As Integer = lic.getDaysLeft

            ' The test is inclusive: daysLeft = 30 alerts and 31 does not; zero or negative values
            ' also pass.
            If daysLeft <= 30 Then
                If lic.isSubscription Then
                    VelveRia.Classes.Utilities.Alert.Show("velveRia Subsription will expire in " & daysLeft & " days Time. Please re-negotiate before it ceases entirely!")
                End If

                ' This is a separate If rather than ElseIf, so a licence that reports both
                ' subscription and trial produces two alerts.
                If lic.isTrial Then
                    VelveRia.Classes.Utilities.Alert.Show("velveRia Trial Version will expire in " & daysLeft & " days Time. Please re-negotiate before it ceases entirely!")
                End If
            End If
        End If
    End Sub
End Class
