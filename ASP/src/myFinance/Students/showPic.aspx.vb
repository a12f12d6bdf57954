''' <summary>
''' Sends a student's stored picture as the whole HTTP response, looking the record up by the
''' query-string ID together with the current user's school ID, then writing its content type and
''' raw image bytes.
''' </summary>
Public Class myFinance_Students_showPic
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    Protected form1 As System.Web.UI.HtmlControls.HtmlForm

    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Any exception raised in these steps is swallowed by the empty Catch, so a failed lookup
        ' gives no error page.
        Try
            Dim StudentID As String = Request.QueryString("ID")
            Dim ssch As String = New VelveRia.Classes.Utilities.GetUser().SchoolID
            Dim student As VelveRia.Classes.Data.School.Students = VelveRia.Classes.Data.School.Students.Get(StudentID, ssch)
            ' The content type goes out with the headers, so it is set before the bytes are
            ' written.
            Response.ContentType = student.ContentType
            Response.BinaryWrite(student.Image)
        Catch
        End Try
    End Sub
End Class
