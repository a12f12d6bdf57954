' Imports student class assignments for the current term from an uploaded spreadsheet into
' velveria.StudentClasses, and serves a blank template for that table. On first load it stores the
' current term in a hidden field and, if there is one, fills reference grids with the user's
' school's classes and dormitories. An upload saves the file under App_Data and reads it into a
' DataTable through dataImports. It then stamps SchoolID, DateAssigned and TermID on every row,
' bulk-inserts the table and deletes the saved file. The download link builds an .xlsx header row
' from the table's columns and caches it in application state under a shared lock.
Imports VelveRia.Classes
Imports VelveRia.Classes.Data.School
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Utilities.Services
Imports System.IO
Imports System.Data.SqlClient
Imports OfficeOpenXml
Imports System.Security.Permissions
Imports System.Web.SessionState
Imports System.Web.UI.WebControls
Imports System.Web.UI

Public Class myAdministrator_Tools_Imports_Class
    Inherits BasePage
    Implements IRequiresSessionState

    Protected hdnTermID As HiddenField
    Protected lblError As Label
    Protected pnlError As Panel
    Protected ltbnDownload As LinkButton
    Protected fpUpload As FileUpload
    Protected reqFile As RequiredFieldValidator
    Protected reFileType As RegularExpressionValidator
    Protected btnUpload As ImageButton
    Protected grdClasses As GridView
    Protected grdDorm As GridView
    ''' <summary>
    ''' Shared by all requests, so the template in Application("Classes") is built by only one of
    ''' them and its stream is never read by two at once.
    ''' </summary>
    Private Shared ReadOnly templateLock As New Object()


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs)
        If Not IsPostBack Then
            ' prepareTable copies this term ID into every imported row.
            hdnTermID.Value = New DataUtil().currentTermID()

            ' An empty term ID means no current term, so the grids stay unbound.
            If (hdnTermID.Value.Length <= 0) Then
                Alert.Show("Please setup the Current Term before you Import Data")
                Return
            End If

            fillClasses()
            fillDorm()
        End If
    End Sub

    Protected Sub btnUpload_Click(sender As Object, e As System.Web.UI.ImageClickEventArgs)

        ' The term is read again on each upload, so rows get the term current at upload time; with
        ' no term the click does nothing.
        hdnTermID.Value = New DataUtil().currentTermID()

        If (hdnTermID.Value.Length <= 0) Then
            Return
        End If

        If fpUpload.HasFile Then
            Dim s As String
            Dim savePath As String
            s = Path.GetFileName(fpUpload.PostedFile.FileName)
            ' The file is stored under its client name, so a later upload with the same name
            ' overwrites it.
            savePath = Server.MapPath("~/App_Data/" + s)
            fpUpload.SaveAs(savePath)

            Dim extension As String = Path.GetExtension(fpUpload.PostedFile.FileName)
            importDataTable(savePath, extension)

        End If
    End Sub


    Private Sub importDataTable(fileName As String, extension As String)
        Dim ixls As New dataImports

        Try
            Dim dtInit As DataTable = ixls.getExcelRecords(fileName, extension)
            Dim dt As DataTable = prepareTable(dtInit)

            If (ixls.bulkInsert(dt, "velveria.StudentClasses")) Then
                Alert.Show("StudentClass Data Imported Successfully")
            Else
                Alert.Show("There was an error importing Data!")
            End If


        Catch ex As Exception
            Alert.Show(ex.Message)
        Finally
            ' Runs after success, a false result or an exception, so the saved upload is removed
            ' in every case.
            ixls.deleteTempFile(fileName)
        End Try

    End Sub

    Private Function prepareTable(dt As DataTable) As DataTable
        Dim schoolID As String = New GetUser().SchoolID

        ' dtNew is the same table as dt. If the sheet already has a SchoolID, DateAssigned or
        ' TermID column, Add throws and the error is passed up so the table is not imported.
        Dim dtNew As DataTable = dt
        Try
            'Add SchoolID, DateAssigned, TermID to the Table being Imported
            dtNew.Columns.Add("SchoolID", GetType(String))
            dtNew.Columns.Add("DateAssigned", GetType(DateTime))
            dtNew.Columns.Add("TermID", GetType(String))
            ' For example, a sheet with three rows gets the same SchoolID, today's date and term
            ' ID on all three.
            For i As Integer = 0 To dtNew.Rows.Count - 1
                dtNew.Rows(i)("SchoolID") = schoolID
                dtNew.Rows(i)("DateAssigned") = DateTime.Today
                dtNew.Rows(i)("TermID") = hdnTermID.Value
            Next
            Return dtNew
        Catch
            Throw
        End Try
    End Function

    Protected Sub ltbnDownload_Click(sender As Object, e As EventArgs)

        Try
            Dim ixls As New dataImports
            Dim columns As String = ixls.getColumns("velveria.StudentClasses")

            ' The columns arrive as one semicolon-separated string, so "A;B;C" becomes header
            ' cells A1, B1 and C1.
            Dim columnList As String() = columns.Split(";"c)
            'This is the Excel Part
            Dim fileDescription As String = "Classes"

            Dim ep As ExcelPackage
            Dim ws As ExcelWorksheet
            Dim fileBytes As Byte()
            SyncLock templateLock
            ' The template is built only on the first request; later requests reuse the cached
            ' stream until application state is reset.
            If (Application(fileDescription) Is Nothing) Then
                ep = New ExcelPackage()
                ep.Workbook.Properties.Author = "velveRia"
                ep.Workbook.Properties.Title = "velveRia " & fileDescription & " Data Imports"
                ep.Workbook.Properties.Company = "Valbeto (GH) Systems Ltd."
                ep.Workbook.Properties.Subject = "velveRia Imports"

                'Create the WorkSheets
                ep.Workbook.Worksheets.Add(fileDescription)

                ' Set Sheet 1 properties
                ws = ep.Workbook.Worksheets(1)
                ws.Name = fileDescription

                ' Fill Column Headers
                For i As Integer = 0 To columnList.Length - 1
                    ws.Cells(1, i + 1).Value = columnList(i)
                    ws.Cells(1, i + 1).Style.Font.Bold = True
                    ws.Column(i + 1).BestFit = True
                Next
                ep.Save()
                ' ep.Save has just written the package into ep.Stream, which becomes the cached
                ' copy.
                Application(fileDescription) = ep.Stream
            End If
            ' A new package opened on the cached stream produces the bytes, and this stays inside
            ' the lock because the shared stream is read.
            ep = New ExcelPackage(New MemoryStream(), TryCast(Application(fileDescription), Stream))
            fileBytes = ep.GetAsByteArray()
            End SyncLock
            Response.Clear()
            Response.ContentType = "application/vnd.openxmlformats-officedocument.spreadsheetml.sheet"
            Response.AddHeader("content-disposition", String.Format(System.Globalization.CultureInfo.InvariantCulture, "attachment; filename={0}", fileDescription & ".xlsx"))
            Response.BinaryWrite(fileBytes)
            Response.[End]()
        Catch
            Alert.Show("Template not loaded!")
        End Try
    End Sub

    Private Sub fillClasses()
        Dim UserObj As New GetUser
        Dim schoolID As String = UserObj.SchoolID

        Dim objClass As New Classes
        objClass.SchoolID = schoolID

        Dim dt As Classes() = Classes.Search(objClass)

        ' Shown when the school has no classes.
        grdClasses.EmptyDataText = "Classes Info not found, Import CANNOT Be done!"
        grdClasses.DataSource = dt
        grdClasses.DataBind()
    End Sub

    Private Sub fillDorm()
        Dim UserObj As New GetUser
        Dim schoolID As String = UserObj.SchoolID

        Dim objDorm As New Dormitory
        objDorm.SchoolID = schoolID

        Dim dt As Dormitory() = Dormitory.Search(objDorm)

        ' Shown when the school has no dormitories.
        grdDorm.EmptyDataText = "Dormitory data not found, Delete DormID field before Import"
        grdDorm.DataSource = dt
        grdDorm.DataBind()
    End Sub


End Class
