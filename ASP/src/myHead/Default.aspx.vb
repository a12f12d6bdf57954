' On the first request only, the page asks a new Licence object how many days remain and calls
' Alert.Show with a renewal warning once 30 or fewer days are left. The message depends on whether
' the licence reports itself as a subscription or a trial. The Profile and ApplicationInstance
' properties return the current context's objects cast to their specific types.
Imports System.Web.Mail
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes
Imports VelveRia.Classes.Logic
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports VelveRia.Classes.Data.School.Financials

Public Class myHead_Default : Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState


    
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)


        ' Postbacks return here, so the warning appears only when the page is first opened, not on
        ' every button press.
        If IsPostBack Then Exit Sub
        Dim lic As New Licence
        Dim intDays As Integer = lic.getDaysLeft
        ' The boundary is inclusive: 30 days left shows a warning, 31 shows nothing.
        If intDays <= 30 Then
            If lic.isSubscription Then Alert.Show("velveRia Subsription will expire in " & intDays & " days Time. Please re-negotiate before it ceases entirely!")
            If lic.isTrial Then Alert.Show("velveRia Trial Version will expire in " & intDays & " days Time. Please re-negotiate before it ceases entirely!")
        End If
    End Sub

    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, ASP.global_asax)
        End Get
    End Property
    
End Class
