''' <summary>
''' Manages library records on one page: a form for ID, name, location and optional parent, plus a
''' grid listing libraries with edit and delete. On first load it fills the parent combo, shows any
''' message held in session and binds the grid. Editing stores the row's key in hdnLib and copies
''' the record into the form. Saving reads the form through FetchData, tries Insert and falls back
''' to Update, then clears the form and rebinds the grid. hdnLib is the shared state that marks the
''' form as holding an existing record.
''' </summary>
Public Class myLibrary_Setups_Libraries
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            loadCombo()
            Dim cMsg As String = ""
            Try
                ' If the session entry is missing, ToString on Nothing throws and the empty Catch
                ' leaves cMsg as "", so the message label is hidden.
                cMsg = Session("LibraryMsg").ToString()
            Catch
            End Try

            If cMsg <> "" Then
                tMessage.Text = Convert.ToString(Session("LibraryMsg"))
                tMessage.Visible = True
            Else
                tMessage.Visible = False
            End If

            FillLibraries()
            txtLibraryName.Focus()
        End If
    End Sub

#Region "Form events"
    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        SaveLibrary()
    End Sub
#End Region

#Region "Form functions"

    '/// <summary>
    '/// This subroutine clears all the fields in the form
    '/// </summary>
    Private Sub ClearFields()
        hdnLib.Value = ""
        txtLibraryID.Text = ""
        txtLibraryName.Text = ""
        txtLocation.Text = ""
        cmbParent.SelectedValue = ""

        txtLibraryName.Focus()
    End Sub

    '/// <summary>
    '/// This function sets the value of the object (Obj) with
    '/// the values of the fields in a form
    '/// </summary>
    '/// <param name="obj">The object with fields to save the values from the form</param>
    Private Function FetchData(ByRef Obj As VelveRia.Classes.Data.Library.Libraries, ByVal update As Boolean) As Boolean
        Dim str As New VelveRia.Classes.Utilities.StringFunctions

        Try
            If update = False Then
                ' In insert mode an ID is generated only when both the object and txtLibraryID
                ' have none. Otherwise the typed ID is used.
                If Obj.LibraryID Is Nothing OrElse Obj.LibraryID = "" Then
                    If txtLibraryID.Text = "" Then
                        Obj.LibraryID = (New VelveRia.Classes.Utilities.GenerateID).GenID("LIB", "Libraries", "LibraryID")
                    Else
                        Obj.LibraryID = txtLibraryID.Text
                    End If
                End If
            Else
                ' In update mode the key comes only from hdnLib, which libraryEdit sets, so any
                ' change typed into txtLibraryID is not used as the key.
                Obj.LibraryID = hdnLib.Value
            End If

            Obj.Library = str.Title(txtLibraryName.Text)
            Obj.Location = str.Title(txtLocation.Text)
            ' An empty selection stores Nothing, so the library gets no parent rather than an
            ' empty-string parent.
            If cmbParent.SelectedValue = "" Then
                Obj.ParentLibrary = Nothing
            Else
                Obj.ParentLibrary = cmbParent.SelectedValue
            End If

            Return True

        Catch
            Return False
        End Try
    End Function
#End Region

#Region "Library List"

    Private Sub FillLibraries()
        Dim arr As VelveRia.Classes.Data.Library.Libraries() = VelveRia.Classes.Data.Library.Libraries.Search()

        LibrariesList.DataSource = arr
        LibrariesList.DataBind()
    End Sub
#End Region


#Region "List Gridview events"

    Protected Sub libraryDelete(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        ' Values(0) is the first DataKeyNames field of the clicked row, taken as the library ID.
        ' Delete acts on a new object carrying only that ID.
        Dim libraryid As String = LibrariesList.DataKeys(e.RowIndex).Values(0).ToString()

        Dim libObj As New VelveRia.Classes.Data.Library.Libraries()
        libObj.LibraryID = libraryid

        Try
            libObj.Delete()
            FillLibraries()
        Catch
        End Try
    End Sub

    Protected Sub libraryEdit(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewEditEventArgs)
        Dim libraryid As String = LibrariesList.DataKeys(e.NewEditIndex).Values(0).ToString()

        ' Kept in the hidden field so the next postback's SaveLibrary sees a non-empty hdnLib and
        ' treats the form as an existing record.
        hdnLib.Value = libraryid

        loadLibrary(libraryid)
    End Sub


#End Region

    Private Sub loadCombo()
        Dim sqlstr As String = "SELECT [LibraryID], [Library] FROM [iLibrary].[Libraries] ORDER BY [Library]"
        Call New VelveRia.Classes.Utilities.Utils().PopulateCombos(cmbParent, sqlstr)
    End Sub

    Private Sub loadLibrary(ByVal libraryid As String)
        Try
            Dim libObj As VelveRia.Classes.Data.Library.Libraries = VelveRia.Classes.Data.Library.Libraries.[Get](libraryid)

            txtLibraryID.Text = libObj.LibraryID
            txtLibraryName.Text = libObj.Library
            txtLocation.Text = libObj.Location
            ' ParentLibrary is copied last, so if any step throws, the empty Catch keeps the
            ' fields already filled and skips the rest.
            cmbParent.SelectedValue = libObj.ParentLibrary
        Catch
        End Try
    End Sub

    Private Sub SaveLibrary()
        Dim libObj As New VelveRia.Classes.Data.Library.Libraries()

        '--- Save ------
        If hdnLib.Value = "" Then ' new record
            FetchData(libObj, False)
        Else
            FetchData(libObj, True)
        End If

        ' Insert is tried first even in edit mode, and Update runs only if Insert throws. For
        ' example, with hdnLib = "LIB1", a throwing Insert leads to Update on LIB1. When both
        ' hdnLib and txtLibraryID are empty, the ID came from GenID, and the exception is rethrown
        ' instead.
        Try
            libObj.Insert()
            ClearFields()
        Catch
            If hdnLib.Value = "" AndAlso txtLibraryID.Text = "" Then Throw
            libObj.Update()
            ClearFields()
        End Try

        ' Runs after either path so the grid shows the saved record; a rethrow in the Catch skips
        ' it.
        FillLibraries()
    End Sub

    Public Sub New()
    End Sub

End Class
