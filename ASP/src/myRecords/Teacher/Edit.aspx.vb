' Lets a user enter a teacher ID, looks up that staff record within the current user's school, and
' redirects to Add.aspx carrying the found ID. If the lookup fails, the page stays put and shows
' an error. The school ID is read once, when the page object is constructed.
Imports System.Web.UI.WebControls

Public Class myRecords_Teacher_Edit
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    ' Fields
    Private schID As String = New VelveRia.Classes.Utilities.GetUser().SchoolID

    ' Methods
    Protected Sub btnEdit_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim ID As String = Me.txtTeacherID.Text
        Try
            ' Any exception from the lookup, including an unknown ID, falls into the Catch and
            ' shows the error panel instead of redirecting.
            Dim staff As VelveRia.Classes.Data.School.Staff = VelveRia.Classes.Data.School.Staff.Get(ID, Me.schID)
            ' The query string uses the TeacherID returned by the lookup rather than the raw text
            ' box value.
            MyBase.Response.Redirect(("Add.aspx?TeacherID=" & staff.TeacherID))
        Catch
            Me.pnlError.Visible = True
            Me.lblError.Text = "Teacher ID could Not be found, please enter StudentID or Search for it"
        End Try
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    ' Properties
    Protected Overloads ReadOnly Property ApplicationInstance() As ASP.global_asax
        Get
            ' This cast succeeds only if the running application object is the site's global_asax
            ' type.
            Return CType(Context.ApplicationInstance, ASP.global_asax)
        End Get
    End Property

    Protected Overloads ReadOnly Property [Profile]() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    ' Fields
    Protected lblError As Label
    ''' <summary>
    ''' Only btnEdit_Click makes this panel visible, when the lookup throws.
    ''' </summary>
    Protected pnlError As Panel
    Protected txtTeacherID As TextBox
    Protected btnEdit As Button
End Class
