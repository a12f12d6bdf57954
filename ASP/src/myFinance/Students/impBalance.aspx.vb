' Imports students' brought-forward balances from an uploaded spreadsheet into
' myfinance.BalanceForward for the current term, and offers a blank template that lists that
' table's columns. Page_Load stores the current term ID in hdnTermID, and btnUpload_Click requires
' it before saving the upload under App_Data and calling importDataTable. importDataTable reads
' the sheet, uses prepareTable to add SchoolID, TermID and a Credit flag to each row, bulk-inserts
' the rows and then deletes the saved file. ltbnDownload_Click builds the template workbook once,
' caches its bytes in application state under "Balances" and streams it as an .xlsx download.
Imports System.IO
Imports OfficeOpenXml
Imports System.Data.OleDb
Imports System.Globalization
Imports VelveRia.Classes

Partial Public Class myFinance_Students_impBalance
    Inherits Utilities.BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not Page.IsPostBack Then
            ' The hidden field carries the term ID across postbacks; an empty value means no
            ' current term, and the upload handler then does nothing.
            hdnTermID.Value = (New Utilities.Services.DataUtil).currentTermID
            If hdnTermID.Value.Length <= 0 Then
                Utilities.Alert.Show("Please setup the Current Term before you Import Data")
            End If
        End If
    End Sub

    Protected Sub btnUpload_Click(ByVal sender As Object, ByVal e As System.Web.UI.ImageClickEventArgs)
        If hdnTermID.Value.Length > 0 Then
            If fpUpload.HasFile Then
                ' Path.GetFileName drops any client directory part, so uploads with the same name
                ' are saved to the same App_Data path.
                Dim fileName As String = Path.GetFileName(fpUpload.PostedFile.FileName)
                Dim pathToCheck As String = Server.MapPath("~/App_Data/" & fileName)
                fpUpload.SaveAs(pathToCheck)
                Dim extension As String = Path.GetExtension(fpUpload.PostedFile.FileName)
                importDataTable(pathToCheck, extension)
            End If
        End If
    End Sub
    Private Sub importDataTable(ByVal fileName As String, ByVal extension As String)
        Dim data As New Utilities.dataImports
        ' This call sits outside the Try, so if it throws, the Finally does not run and the saved
        ' file stays.
        Dim dt As DataTable = data.getExcelRecords(fileName, extension)
        Try
            Dim newDt As DataTable = prepareTable(dt)
            If data.bulkInsert(newDt, "myfinance.BalanceForward") Then
                Utilities.Alert.Show("Student Balances Imported Successfully")
            Else
                Utilities.Alert.Show("There was an error importing Data!")
            End If
        Catch ex As Exception
            Utilities.Alert.Show(ex.Message)
        Finally
            ' Runs whether the insert succeeded, failed or threw.
            data.deleteTempFile(fileName)
        End Try
    End Sub
    Private Function prepareTable(ByVal dt As DataTable) As DataTable
        Dim schoolID As String = (New Utilities.GetUser).SchoolID

        Dim newDt As New DataTable
        ' The New DataTable is replaced at once; newDt now refers to the caller's table, so the
        ' columns added below change dt too.
        newDt = dt
        Try
            Dim amount As Double = 0
            ' DataTable.Columns.Add throws if the sheet already has a column with one of these
            ' names; that error reaches importDataTable's Catch as an alert.
            newDt.Columns.Add("SchoolID", GetType(String))
            newDt.Columns.Add("Credit", GetType(Boolean))
            newDt.Columns.Add("TermID", GetType(String))
            For i As Integer = 0 To newDt.Rows.Count - 1
                newDt.Rows(i)("SchoolID") = schoolID
                newDt.Rows(i)("TermID") = hdnTermID.Value
                ' Amount must parse as a number: -150 sets Credit True, while 0 or 150 sets False;
                ' an empty cell throws.
                amount = Double.Parse(newDt.Rows(i)("Amount").ToString)
                If amount < 0 Then
                    newDt.Rows(i)("Credit") = True
                Else
                    newDt.Rows(i)("Credit") = False
                End If
            Next
            Return newDt
        Catch
            ' Rethrows unchanged, leaving importDataTable to show the message.
            Throw
        End Try
    End Function
    Protected Sub ltbnDownload_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim dta As New Utilities.dataImports
            Dim strColumns As String = dta.getColumns("myfinance.BalanceForward")
            ' getColumns returns the column names joined by semicolons; each becomes one header
            ' cell.
            Dim Columns() As String = strColumns.Split(";")

            Dim cacheKey As String = ""
            cacheKey = "Balances"

            ' Check for our cached package in the application cache
            If Application(cacheKey) Is Nothing Then
                ' Create a new package
                Dim package As New ExcelPackage

                ' Set up the properties for the excel spreadsheet
                package.Workbook.Properties.Author = "velveRia"
                package.Workbook.Properties.Title = "velveRia " & cacheKey & " Data Imports"
                package.Workbook.Properties.Company = "Example Software Co."
                package.Workbook.Properties.Subject = "velveRia Imports"

                ' Note: You want to add each worksheet that you plan to fill before adding data to any worksheet this ensures
                ' you will always get the worksheet you think you are getting when calling package.Workbook.Worksheets[value]
                package.Workbook.Worksheets.Add(cacheKey)
                Dim worksheet As ExcelWorksheet = package.Workbook.Worksheets(1)
                worksheet.Name = cacheKey

                For i As Integer = 0 To Columns.Length - 1
                    ' Spreadsheet cells are addressed from 1, so array entry i goes to column i +
                    ' 1 of row 1.
                    worksheet.Cells(1, i + 1).Value = Columns(i)
                    worksheet.Cells(1, i + 1).Style.Font.Bold = True
                    worksheet.Column(i + 1).BestFit = True
                Next
                ' Save our new package in the cache
                package.Save()
                ' The bytes are kept for the whole application, so every later download reuses the
                ' headers from the first build.
                Application(cacheKey) = DirectCast(package.Stream, System.IO.MemoryStream).ToArray()
            End If

            ' Create the package from our cache
            Dim pkg As New ExcelPackage(New System.IO.MemoryStream, New System.IO.MemoryStream(DirectCast(Application(cacheKey), Byte())))


            ' Write to the output stream
            Response.Clear()
            Response.ContentType = "application/vnd.openxmlformats-officedocument.spreadsheetml.sheet"
            Response.AddHeader("content-disposition", String.Format(CultureInfo.InvariantCulture, "attachment; filename={0}", cacheKey & ".xlsx"))
            ' The cached bytes are written out directly, with no data rows.
            Response.BinaryWrite(pkg.GetAsByteArray())

            ' Ends the response so that no page markup is added after the file bytes.
            Response.[End]()
        Catch
            ' Any failure in building or sending the template shows this alert.
            Utilities.Alert.Show("Template not loaded!")
        End Try
    End Sub
End Class
