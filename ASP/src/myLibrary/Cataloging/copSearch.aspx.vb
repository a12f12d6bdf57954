' Looks up library copies by barcode and shows the result in one of two forms chosen by the format
' list: rows from the stored procedure iLibrary.rptCopies bound to the grid, or the "Copies"
' report. The submit click does all the work and the page load does nothing.
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Utilities.Services

Public Class myLibrary_Cataloging_copSearch
    Inherits BasePage

    Protected txtBarCode As System.Web.UI.WebControls.TextBox
    Protected dopFormat As System.Web.UI.WebControls.DropDownList
    Protected btnSumit As System.Web.UI.WebControls.Button
    Protected grdCopySearch As System.Web.UI.WebControls.GridView

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Protected Sub btnSumit_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Any format value other than "html" or "pdf" makes the click do nothing.
        If dopFormat.SelectedValue = "html" Then
            fillData(txtBarCode.Text)
        ElseIf dopFormat.SelectedValue = "pdf" Then
            print(txtBarCode.Text)
        End If
    End Sub

    Private Sub fillData(ByVal barcode As String)
        Dim sp As String = "iLibrary.rptCopies"
        ' Keys and values pair up by array index.
        Dim paramKeys As String() = {"@Barcode"}
        Dim paramsvalues As String() = {barcode}
        Dim du As New DataUtil()
        Dim dt As DataTable = du.fetchData(sp, paramKeys, paramsvalues)
        grdCopySearch.DataSource = dt
        grdCopySearch.DataBind()
    End Sub

    Private Sub print(ByVal barcode As String)
        ' The report parameter is built as a "name=value" string, here BCo set to the raw barcode
        ' text.
        Dim p As String() = {"BCo=" & barcode}
        Alert.ShowReport("Copies", p)
    End Sub
End Class
