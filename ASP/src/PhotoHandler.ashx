<%@ WebHandler Language="VB" Class="PhotoHandler" %>

Imports System.IO
Imports VelveRia.Classes.Utilities.Photo

''' <summary>
''' Sends the stored photo of a student (StudentID, or MemID: a library member's ID is the student's)
''' or of a teacher (TeacherID); where none is stored, the blank picture of the Size asked for
''' (S, M or L).
''' </summary>
Public Class PhotoHandler
    Implements IHttpHandler

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim photo As Stream = Nothing
        Dim teacherID As String = context.Request.QueryString("TeacherID")
        Dim studentID As String = context.Request.QueryString("StudentID")
        If studentID Is Nothing Then studentID = context.Request.QueryString("MemID")

        If teacherID IsNot Nothing Then
            photo = PhotoManager.GetTeacherPhoto(teacherID)
        ElseIf studentID IsNot Nothing Then
            photo = PhotoManager.GetStudentPhoto(studentID)
        End If

        If photo Is Nothing Then
            Select Case context.Request.QueryString("Size")
                Case "S"
                    photo = PhotoManager.GetPhoto(PhotoSize.Small)
                Case "L"
                    photo = PhotoManager.GetPhoto(PhotoSize.Large)
                Case Else
                    photo = PhotoManager.GetPhoto(PhotoSize.Medium)
            End Select
        End If

        context.Response.ContentType = "image/jpeg"
        Using photo
            photo.CopyTo(context.Response.OutputStream)
        End Using
    End Sub

    Public ReadOnly Property IsReusable() As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property
End Class
