' Handles the import setup page: a table name is checked against the database, its saved column
' list is loaded into a label, fields are appended or dropped one at a time, and the list is saved
' back. The label text carries the working list between postbacks as names each followed by ';'.
' It is trimmed before saving and re-suffixed after loading.
Imports System.Web.Configuration
Imports System.Text
Imports System.Text.RegularExpressions
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Utilities.Services
Imports VelveRia.Classes.Data.School
Imports System.Web.SessionState

Partial Class iAdmin_Data_Default
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Runs on every request, including postbacks, before the button handlers, so the grid is
        ' rebound each time; btnSave binds again after its change.
        Call fillData()
        Me.txtTable.Focus()
    End Sub
    Private Sub fillData()
        Dim list() As ImportSetup
        list = ImportSetup.Search
        Me.grd.DataSource = list
        Me.grd.DataBind()
    End Sub

    Protected Sub btnAdd_Click(ByVal sender As Object, ByVal e As EventArgs)
        If Me.txtField.Text.Length > 0 Then

            Dim fields As String = getFields(Me.txtField.Text.Trim, Me.lblFields.Text, True)

            Me.lblFields.Text = fields
            Me.txtField.Text = ""
            Me.txtField.Focus()
        End If

    End Sub

    Protected Sub btnRem_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim fields As String = getFields(Me.txtField.Text.Trim, Me.lblFields.Text, False)
        Me.lblFields.Text = fields
        Me.txtField.Focus()
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim fields As String = Me.lblFields.Text
        Dim imp As New ImportSetup
        imp.SchoolID = "SCH01"
        imp.TableName = Me.txtTable.Text.Trim
        ' Strips the final ';', so "a;b;" is stored as "a;b"; an empty label stays empty.
        imp.Columns = If(fields.Length > 0, fields.Remove(fields.Length - 1), fields)
        Try
            ' Any exception from Update, not only a missing row, falls through to Insert.
            imp.Update()
        Catch
            imp.Insert()
        End Try
        Alert.Show("Saved Successfully")
        Me.pnlDetail.Visible = False
        Me.txtTable.Text = ""
        Me.txtField.Text = ""
        Me.txtTable.Enabled = True
        Me.txtTable.Focus()

        Call fillData()
    End Sub
    ''' <summary>
    ''' Adding appends fieldName and ';', so "a;" plus "b" gives "a;b;". Removing drops the last
    ''' entry whatever fieldName holds: "a;b;" becomes "a;", and "a;" becomes "".
    ''' </summary>
    Function getFields(ByVal fieldName As String, ByVal allString As String, ByVal add As Boolean) As String

        Dim builder As StringBuilder
        If allString.Length > 0 Then
            builder = New StringBuilder(allString)
        Else
            builder = New StringBuilder()
        End If
        If add Then
            '' add
            builder.Append(fieldName & ";")
            Return builder.ToString
        Else
            '' remove
            Dim resultString, temp As String
            resultString = ""
            temp = ""
            Dim allFields As String = builder.ToString
            ' If the list lacks a trailing ';', resultString stays "" and the result is "".
            If allFields.EndsWith(";") Then
                resultString = allFields.Remove(allFields.Length - 1)
            End If
            Dim index As Integer = resultString.LastIndexOf(";")
            If index < 0 Then
                Return ""
            End If
            temp = resultString.Remove(index)
            Return temp & ";"
        End If

    End Function

    Protected Sub btnLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If tableExist(Me.txtTable.Text.Trim) Then
            If Me.txtTable.Text.Length > 0 Then
                'LOAD
                Try
                    ' Columns is stored without the trailing ';', so one is added back to match
                    ' the getFields format. Any exception from Get leaves the label empty.
                    Me.lblFields.Text = ""
                    Dim imp As ImportSetup = ImportSetup.[Get]("SCH01", Me.txtTable.Text.Trim)
                    Me.lblFields.Text = imp.Columns & ";"
                Catch

                End Try
                Me.txtField.Focus()
                Me.txtTable.Enabled = False
                Me.pnlDetail.Visible = True
            Else
                '' no table name.
                Me.txtTable.Enabled = True
                Me.txtTable.Focus()

            End If
        Else
            ''table does not exist
            Alert.Show("Table does not exist!")
        End If


    End Sub

    Private Function tableExist(ByVal tableName As String) As Boolean
        ' The whole name must be word characters, dots or square brackets, so "dbo.[Students]"
        ' passes, while an empty name or one with a space fails.
        If Not Regex.IsMatch(tableName, "^[\w\.\[\]]+$") Then
            Return False
        End If
        ' Only whether fetchData throws matters; no row is read, so an empty table still counts as
        ' existing.
        Dim query As String = "Select Top 1* from " & tableName

        Try
            Dim util As New DataUtil
            util.fetchData(query, False)
            Return True
        Catch
            Return False
        End Try
    End Function
End Class
