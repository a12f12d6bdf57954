' On first load only, warns the user with an alert when the licence has 30 or fewer days left,
' with the message chosen by whether it is a subscription or a trial.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Web.HttpContext
Imports System.Web.HttpApplication
Imports System.Data.OleDb

Public Class myRecords_Default
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return DirectCast(Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As ASP.global_asax
        Get
            Return DirectCast(Context.ApplicationInstance, ASP.global_asax)
        End Get
    End Property

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            Dim oLic As New VelveRia.Classes.Logic.Licence
            Dim days As Integer = oLic.getDaysLeft
            ' The test is inclusive, so exactly 30 days triggers the warning, as does any lower
            ' count, including zero or negative.
            If days <= 30 Then
                If oLic.isSubscription Then
                    VelveRia.Classes.Utilities.Alert.Show("velveRia Subsription will expire in " & days & " days Time. Please re-negotiate before it ceases entirely!")
                End If
                ' These are separate If blocks rather than ElseIf, so a licence reporting both
                ' flags shows both alerts.
                If oLic.isTrial Then
                    VelveRia.Classes.Utilities.Alert.Show("velveRia Trial Version will expire in " & days & " days Time. Please re-negotiate before it ceases entirely!")
                End If
            End If
        End If
    End Sub

End Class
