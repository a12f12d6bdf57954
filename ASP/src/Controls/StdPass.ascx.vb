' Stores any StudentID assigned to it in hdnStudentID.Value; the property cannot be read back, and
' Page_Load does nothing.
Partial Public Class Controls_StdPass
    Inherits System.Web.UI.UserControl

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Public WriteOnly Property StudentID() As String
        Set(ByVal value As String)
            hdnStudentID.Value = value
        End Set
    End Property
End Class
