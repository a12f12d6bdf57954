' On the first request of this page, checks the licence and shows an alert when 30 or fewer days
' remain, with one message for a subscription and one for a trial.
Imports System.Web.UI
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Logic
Imports System.Web.UI.WebControls

Partial Public Class myLibrary_Default
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs)
        If Not IsPostBack Then

            Dim L As New Licence()
            Dim daysLeft As Integer = L.getDaysLeft()

            ' With daysLeft 30 the alert shows and with 31 it does not; zero or negative values
            ' also pass this check.
            If daysLeft <= 30 Then
                If L.isSubscription() Then
                    Alert.Show("velveRia Subsription will expire in " & daysLeft & " days Time. Please re-negotiate before it ceases entirely!")
                End If

                If L.isTrial() Then
                    Alert.Show("velveRia Trial Version will expire in " & daysLeft & " days Time. Please re-negotiate before it ceases entirely!")
                End If
            End If
        End If
    End Sub

End Class
