' Imports guardian rows from an uploaded Excel sheet into pupil.Guardian, and serves a header-only
' Excel template of that table for download. On first load the current term ID goes into a hidden
' field, and the upload handler runs only when that field is non-empty. Upload saves the file
' under App_Data, then importDataTable reads its rows, lets prepareTable add school, date and term
' columns, bulk-inserts the result and always deletes the saved file. The template workbook is
' built on the first download and its bytes are reused afterwards.
Imports VelveRia.Classes
Imports VelveRia.Classes.Utilities
Imports OfficeOpenXml

Partial Class myAdministrator_Tools_Imports_Guard
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            ' The hidden field keeps the term ID across postbacks, because it is set only on first
            ' load and btnUpload_Click reads it later.
            hdnTermID.Value = New Utilities.Services.DataUtil().currentTermID
            If hdnTermID.Value.Length <= 0 Then
                Alert.Show("Please setup the Current Term before you Import Data")
            End If
        End If
    End Sub

    Protected Sub btnUpload_Click(ByVal sender As Object, ByVal e As System.Web.UI.ImageClickEventArgs) Handles btnUpload.Click
        ' Without a current term or a posted file, the click does nothing and shows no message.
        If hdnTermID.Value.Length > 0 Then
            If fpUpload.HasFile Then
                ' GetFileName keeps only the name from the client path, e.g. "C:\data\g.xlsx"
                ' gives "g.xlsx".
                Dim strFileName As String = IO.Path.GetFileName(fpUpload.PostedFile.FileName)
                Dim strFileSavePath As String = Server.MapPath("~/App_Data/" & strFileName)
                fpUpload.SaveAs(strFileSavePath)
                ' The extension keeps its dot, e.g. ".xlsx", and getExcelRecords receives it as
                ' is.
                Dim fileextension As String = System.IO.Path.GetExtension(fpUpload.PostedFile.FileName)
                importDataTable(strFileSavePath, fileextension)
            End If
        End If
    End Sub

    Private Sub importDataTable(ByVal fileName As String, ByVal extension As String)
        Dim [imports] As New Utilities.dataImports
        Try
            Dim dt As DataTable = [imports].getExcelRecords(fileName, extension)
            Dim dt2 As DataTable = prepareTable(dt)
            ' A False result shows a generic message, while exceptions from reading, preparing or
            ' inserting reach the Catch and show their own message.
            If [imports].bulkInsert(dt2, "pupil.Guardian") Then
                Alert.Show("Guardian Data Imported Successfully")
            Else
                Alert.Show("There was an error importing Data!")
            End If
        Catch ex As Exception
            Alert.Show(ex.Message)
        Finally
            ' Finally runs after success, a False result and an exception alike, so the saved
            ' upload never stays in App_Data.
            [imports].deleteTempFile(fileName)
        End Try
    End Sub

    ''' <summary>
    ''' dt2 is the same instance as dt, so columns are added in place. If the sheet already has one
    ''' of these columns, Add throws and the error is passed to the caller.
    ''' </summary>
    Private Function prepareTable(ByVal dt As DataTable) As DataTable
        ' The school ID is looked up once and written to every row.
        Dim SchoolID As String = New Utilities.GetUser().SchoolID
        Dim dt2 As DataTable = dt
        Try
            dt2.Columns.Add("SchoolID", GetType(String))
            dt2.Columns.Add("DateAssigned", GetType(DateTime))
            dt2.Columns.Add("TermID", GetType(String))
            ' An empty sheet skips the loop but still gets the three added columns.
            For I As Integer = 0 To dt2.Rows.Count - 1
                dt2.Rows(I)("SchoolID") = SchoolID
                dt2.Rows(I)("DateAssigned") = Date.Today
                dt2.Rows(I)("TermID") = hdnTermID.Value
            Next
            Return dt2
        Catch
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Headers come from the ";"-separated column list of pupil.Guardian. The built
    ''' workbook is cached in Application state under "Guardian" and shared by every user until the
    ''' application restarts.
    ''' </summary>
    Protected Sub ltbnDownload_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ltbnDownload.Click
        Dim cols As String = New Utilities.dataImports().getColumns("pupil.Guardian")
        ' getColumns gives Nothing when no column list is set up for pupil.Guardian.
        If cols Is Nothing Then
            Alert.Show("Template not loaded!")
            Return
        End If
        ' A list such as "Name;Phone" gives two headers, "Name" in A1 and "Phone" in B1.
        Dim ar() As String = cols.Split(";"c)
        Dim fileDescription As String = "Guardian"
        If Application(fileDescription) Is Nothing Then
            Dim pkg As ExcelPackage = New ExcelPackage
            pkg.Workbook.Properties.Author = "velveRia"
            pkg.Workbook.Properties.Title = "velveRia " & fileDescription & " Data Imports"
            pkg.Workbook.Properties.Company = "Valbeto (GH) Systems Ltd."
            pkg.Workbook.Properties.Subject = "velveRia Imports"
            pkg.Workbook.Worksheets.Add(fileDescription)
            ' The package is new, so this is the sheet just added.
            Dim ws As ExcelWorksheet = pkg.Workbook.Worksheets(1)
            ws.Name = fileDescription
            For I As Integer = 0 To ar.Length - 1
                ' Cells and Column are 1-based, hence I + 1 for the 0-based array index.
                ws.Cells(1, I + 1).Value = ar(I)
                ws.Cells(1, I + 1).Style.Font.Bold = True
                ws.Column(I + 1).BestFit = True
            Next
            pkg.Save()
            ' After Save the package stream holds the whole workbook, and ToArray copies those
            ' bytes into Application state.
            Application(fileDescription) = DirectCast(pkg.Stream, IO.MemoryStream).ToArray()
        End If
        Dim strm As IO.MemoryStream = New System.IO.MemoryStream()
        ' Each download builds a new package from the cached workbook bytes used as a template.
        Dim pkg1 As ExcelPackage = New ExcelPackage(strm, New IO.MemoryStream(DirectCast(Application(fileDescription), Byte())))
        Response.Clear()
        Response.ContentType = "application/vnd.openxmlformats-officedocument.spreadsheetml.sheet"
        Response.AddHeader("content-disposition", String.Format(System.Globalization.CultureInfo.InvariantCulture, "attachment; filename={0}", fileDescription & ".xlsx"))
        ' GetAsByteArray serialises the copied workbook, and Response.End stops any further page
        ' output after the file.
        Response.BinaryWrite(pkg1.GetAsByteArray())
        Response.End()
    End Sub

End Class
