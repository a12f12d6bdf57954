Imports System.Data.SqlClient

Partial Class myLibrary_Setups_BLen
    Inherits VelveRia.Classes.Utilities.BasePage


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            loadLength()
        End If
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        'Save length to configuration table
        Dim conf As New VelveRia.Classes.Data.Library.BarcodeLen
        ' There is a single configuration row. Id 1 is always used, both when loading and when
        ' saving.
        conf.Id = 1
        conf.Length = getLength(txtLength.Text)
        ' Insert runs only if Update throws.
        Try
            'Update
            conf.Update()
        Catch
            'Insert
            conf.Insert()
        End Try

        VelveRia.Classes.Utilities.Alert.Show("Generation Length Saved!")

    End Sub

    Private Sub loadLength()
        ' Any failure reading row 1 shows the default of 5.
        Try
            Dim length As VelveRia.Classes.Data.Library.BarcodeLen
            length = VelveRia.Classes.Data.Library.BarcodeLen.Get(1)
            txtLength.Text = length.Length.ToString

        Catch
            'there is no length, use default
            txtLength.Text = "5"

        End Try
    End Sub

    ''' <summary>
    ''' Text longer than 50 characters returns 5 without parsing. Unparsable text also returns 5.
    ''' Example: "12" gives 12, "abc" gives 5. There is no range check, so "0" or "-3" pass through.
    ''' </summary>
    Private Function getLength(ByVal length As String) As Integer
        'this ensures that the number "entered" is not over 50
        'this was done to mimic the current version
        If length.Length > 50 Then
            'use default
            Return 5
        Else
            'variable to hold working length field
            Dim blen As Integer = 5
            Try
                'attempt to parse the length parameter
                blen = Convert.ToInt32(length)
            Catch
                'do nothing, default will be used
            End Try
            Return blen
        End If

    End Function


End Class
