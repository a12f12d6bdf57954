' Stores and reads photo bytes for teachers, students, albums and the school logo in a SQL Server
' database, using one shared connection string. Uploads pass through ResizeImageFile, which asks
' CalculateDimensions for a size whose longer side is 198 pixels and re-encodes the picture as
' JPEG before a stored procedure saves it. Readers run a scalar query and wrap the returned bytes
' in a MemoryStream, or return Nothing when the result is not a byte array. GetPhoto serves a
' placeholder file from disk instead. Each call opens and disposes its own connection, so calls
' share no connection state.
Imports System.Web.HttpContext
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Imaging
Imports VelveRia.Classes

Namespace VelveRia.Classes.Utilities.Photo
Public Class PhotoManager

    ''' <summary>
    ''' Read once, when the class is first used, and reused by every method.
    ''' </summary>
    Shared connectionString As String = (New ConnString).ConnectString
    ''' <summary>
    ''' The photo is resized before the command runs. Invalid image bytes make the resize throw
    ''' before the connection opens, so nothing is written. The content type is fixed to image/jpeg
    ''' because ResizeImageFile always outputs JPEG.
    ''' </summary>
    Public Shared Sub AddTeacherPhoto(ByVal LectID As String, ByVal BytesOriginal As Byte())
        Using cn As New SqlClient.SqlConnection(connectionString)
            Using cmdAdd As New SqlClient.SqlCommand("[velveRia].[AddTeacherPhoto]", cn)
                cmdAdd.CommandType = CommandType.StoredProcedure
                cmdAdd.Parameters.Add(New SqlClient.SqlParameter("@TeacherID", LectID))
                cmdAdd.Parameters.Add(New SqlClient.SqlParameter("@SchoolID", "SCH01"))
                cmdAdd.Parameters.Add(New SqlClient.SqlParameter("@Image", PhotoManager.ResizeImageFile(BytesOriginal, 198)))
                cmdAdd.Parameters.Add(New SqlClient.SqlParameter("@ContentType", "image/jpeg"))
                cn.Open()
                cmdAdd.ExecuteNonQuery()
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Same flow as AddTeacherPhoto, keyed by student ID and sent to the student procedure.
    ''' </summary>
    Public Shared Sub AddStudentPhoto(ByVal StudentID As String, ByVal BytesOriginal As Byte())
        Using cn As New SqlClient.SqlConnection(connectionString)
            Using cmdAdd As New SqlClient.SqlCommand("[velveRia].[AddStudentPhoto]", cn)
                cmdAdd.CommandType = CommandType.StoredProcedure
                cmdAdd.Parameters.Add(New SqlClient.SqlParameter("@StudentID", StudentID))
                cmdAdd.Parameters.Add(New SqlClient.SqlParameter("@SchoolID", "SCH01"))
                cmdAdd.Parameters.Add(New SqlClient.SqlParameter("@Image", PhotoManager.ResizeImageFile(BytesOriginal, 198)))
                cmdAdd.Parameters.Add(New SqlClient.SqlParameter("@ContentType", "image/jpeg"))
                cn.Open()
                cmdAdd.ExecuteNonQuery()
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Scales so the longer side equals targetSize, keeps the aspect ratio, and truncates the other
    ''' side. Example: 800x600 with 198 gives 198 by Fix(600*198/800) = Fix(148.5) = 148. A square
    ''' image takes the Else branch and becomes 198x198. Smaller images are enlarged, so 100x50
    ''' becomes 198x99.
    ''' </summary>
    Private Shared Function CalculateDimensions(ByVal oldSize As Size, ByVal targetSize As Integer) As Size

        Dim newSize As New Size
        If oldSize.Height > oldSize.Width Then
            newSize.Width = CInt(Fix(oldSize.Width * (CSng(targetSize) / oldSize.Height)))
            newSize.Height = targetSize
        Else
            newSize.Width = targetSize
            newSize.Height = CInt(Fix(oldSize.Height * (CSng(targetSize) / oldSize.Width)))
        End If
        Return newSize

    End Function
    ''' <summary>
    ''' The procedure name has no schema prefix, so SQL Server resolves it against the caller's
    ''' default schema.
    ''' </summary>
    Public Shared Sub EditPhoto(ByVal Caption As String, ByVal PhotoID As Integer)
        Using cn As New SqlClient.SqlConnection(connectionString)
            Using cmdAdd As New SqlClient.SqlCommand("EditPhoto", cn)
                cmdAdd.CommandType = CommandType.StoredProcedure
                cmdAdd.Parameters.Add(New SqlClient.SqlParameter("@Caption", Caption))
                cmdAdd.Parameters.Add(New SqlClient.SqlParameter("@PhotoID", PhotoID))
                cn.Open()
                cmdAdd.ExecuteNonQuery()
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Returns Nothing rather than throwing when the teacher has no stored photo.
    ''' </summary>
    Public Shared Function GetTeacherPhoto(ByVal lectID As String) As Stream
        Dim data As Object
        Dim str As Stream
        Using cn As New SqlClient.SqlConnection(connectionString)
            Using cmdPhoto As New SqlClient.SqlCommand("[velveria].[GetTeacherPhoto]", cn)
                cmdPhoto.CommandType = CommandType.StoredProcedure
                cmdPhoto.Parameters.Add(New SqlClient.SqlParameter("@TeacherID", lectID))
                cmdPhoto.Parameters.Add(New SqlClient.SqlParameter("@SchoolID", "SCH01"))
                cn.Open()
                data = cmdPhoto.ExecuteScalar()
                ' ExecuteScalar gives Nothing when no row is returned, and the MemoryStream
                ' constructor then throws. A DBNull value makes the cast fail instead. Both cases
                ' land in the Catch and yield Nothing.
                Try
                    str = New MemoryStream(DirectCast(data, Byte()))
                Catch
                    str = Nothing
                End Try
            End Using
        End Using
        Return str
    End Function
    ''' <summary>
    ''' The size enum is sent as its integer value.
    ''' </summary>
    Public Shared Function GetFirstPhoto(ByVal albumid As Integer, ByVal size As PhotoSize) As Stream
        Dim data As Object
        Dim str As Stream
        Using cn As New SqlClient.SqlConnection(connectionString)
            Using cmdFirst As New SqlClient.SqlCommand("GetFirstPhoto", cn)
                cmdFirst.CommandType = CommandType.StoredProcedure
                cmdFirst.Parameters.Add(New SqlClient.SqlParameter("@AlbumID", albumid))
                cmdFirst.Parameters.Add(New SqlClient.SqlParameter("@Size", CInt(size)))

                ' Needs a current HTTP request with a user. The flag is True unless the user is in
                ' the Friends or Administrators role.
                Dim IsPublic As Boolean = Not Current.User.IsInRole("Friends") AndAlso _
                    Not Current.User.IsInRole("Administrators")
                cmdFirst.Parameters.Add(New SqlClient.SqlParameter("@IsPublic", IsPublic))
                cn.Open()

                data = cmdFirst.ExecuteScalar()

                ' Same Nothing-on-failure handling as GetTeacherPhoto.
                Try
                    str = New MemoryStream(DirectCast(data, Byte()))

                Catch
                    str = Nothing
                End Try
            End Using
        End Using

        Return str
    End Function
    ''' <summary>
    ''' Every branch appends the same file name, so the size argument does not change the result.
    ''' The returned FileStream is open, and the caller must dispose it. A missing file throws.
    ''' </summary>
    Public Shared Function GetPhoto(ByVal size As PhotoSize) As Stream
        Dim file As String = Current.Server.MapPath("~/images/")
        Select Case size
            Case PhotoSize.Small
                file += "nophoto.jpg"

            Case PhotoSize.Medium
                file += "nophoto.jpg"
            Case PhotoSize.Large
                file += "nophoto.jpg"
            Case Else
                file += "nophoto.jpg"
        End Select

        Return New FileStream(file, FileMode.Open, FileAccess.Read, FileShare.Read)
    End Function
    ''' <summary>
    ''' Mirrors GetTeacherPhoto for students and returns Nothing when no usable bytes come back.
    ''' </summary>
    Public Shared Function GetStudentPhoto(ByVal studentID As String) As Stream
        Dim data As Object
        Dim str As Stream
        Using cn As New SqlClient.SqlConnection(connectionString)
            Using cmdPhoto As New SqlClient.SqlCommand("[velveRia].[GetStudentPhoto]", cn)
                cmdPhoto.CommandType = CommandType.StoredProcedure
                cmdPhoto.Parameters.Add(New SqlClient.SqlParameter("@StudentID", studentID))
                cmdPhoto.Parameters.Add(New SqlClient.SqlParameter("@SchoolID", "SCH01"))

                cn.Open()

                data = cmdPhoto.ExecuteScalar()

                Try
                    str = New MemoryStream(DirectCast(data, Byte()))

                Catch
                    str = Nothing
                End Try
            End Using
        End Using
        Return str
    End Function
    ''' <summary>
    ''' The procedure name given to the constructor is replaced below by inline SQL text. The
    ''' command therefore runs the SELECT and returns the Logo column of a single row.
    ''' </summary>
    Public Shared Function getSchoolLogo() As Stream
        Dim sqlText As String = "Select Top 1 Logo from velveRia.School"
        Dim data As Object
        Dim str As Stream
        Using cn As New SqlClient.SqlConnection(connectionString)
            Using cmdPhoto As New SqlClient.SqlCommand("[velveRia].[GetStudentPhoto]", cn)
                cmdPhoto.CommandType = CommandType.Text
                cmdPhoto.CommandText = sqlText

                cn.Open()

                data = cmdPhoto.ExecuteScalar()

                Try
                    str = New MemoryStream(DirectCast(data, Byte()))

                Catch
                    str = Nothing
                End Try
            End Using
        End Using
        Return str
    End Function
    ''' <summary>
    ''' Decodes the bytes, redraws them at the computed size into a 24-bit RGB bitmap with
    ''' high-quality smoothing, and returns the result encoded as JPEG. Undecodable input throws
    ''' from Image.FromStream.
    ''' </summary>
    Private Shared Function ResizeImageFile(ByVal imageFile As Byte(), ByVal targetSize As Integer) As Byte()

        Dim target As Byte()
        ' GDI+ needs the source stream to stay readable while the Image is in use. Passing a new
        ' MemoryStream that is never disposed keeps it available for the whole block.
        Using original As Image = Image.FromStream(New MemoryStream(imageFile))

            Dim newSize As Size = CalculateDimensions(original.Size, targetSize)
            Using resized As New Bitmap(newSize.Width, newSize.Height, PixelFormat.Format24bppRgb)

                Using g As Graphics = Graphics.FromImage(resized)
                    g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                    g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                    g.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
                    ' Drawing into a rectangle of newSize stretches the original to fill the whole
                    ' bitmap, and the ratio was already preserved by CalculateDimensions.
                    g.DrawImage(original, New Rectangle(New Point(0, 0), newSize))

                    Dim mem As New MemoryStream
                    resized.Save(mem, ImageFormat.Jpeg)
                    ' ToArray copies only the bytes written, not the stream's spare capacity.
                    target = mem.ToArray
                End Using
            End Using
        End Using
        Return target

    End Function
End Class
End Namespace
