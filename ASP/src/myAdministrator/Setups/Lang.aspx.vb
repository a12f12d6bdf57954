' Lists all languages in a grid and lets the user add, edit and delete them. On first load, a
' LangID query value loads that language into the text box and the hidden field hdnLangID. The
' save handler uses that hidden field to decide between update and insert. Save and delete both
' rebind the grid afterwards so it shows the change.
Imports VelveRia.Classes
Imports System.Data
Imports System.Web.UI.WebControls

Partial Class myAdministrator_Setups_Lang
    Inherits Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(sender As Object, e As System.EventArgs)
        ' Only the first request fills the grid and reads the query string, so a postback keeps
        ' whatever the user has typed.
        If IsPostBack = False Then
            fillData()
            Try
                Dim langID As String = Request.QueryString("LangID")
                ' Reaches getLanguage only when LangID is present and non-empty. Exceptions from
                ' the lookup are swallowed by the empty Catch.
                If langID IsNot Nothing AndAlso langID.Length > 0 Then
                    getLanguage(langID)

                End If
            Catch

            End Try
            txtLanguage.Focus()
        End If

    End Sub
    Private Sub getLanguage(ByVal langID As String)
        ' Languages are fetched, searched and deleted by ID alone. Unlike fee items, no school is
        ' passed.
        Dim L As Data.School.Language = Data.School.Language.Get(langID)
        txtLanguage.Text = L.LanguageProperty
        ' Keeping the ID in the hidden field across postbacks is what makes btnSave_Click update
        ' this language instead of inserting a new one.
        hdnLangID.Value = L.LanguageID
    End Sub

    Protected Sub btnSave_Click(sender As Object, e As System.EventArgs)
        Dim lang As New Data.School.Language
        Dim sf As New Utilities.StringFunctions
        ' An empty hidden field means a new language, so an ID is generated here.
        If hdnLangID.Value.Length > 0 Then
            lang.LanguageID = hdnLangID.Value
        Else
            Dim ID As New Utilities.GenerateID("L", "", "Language", "LanguageID", 2, 4)
            lang.LanguageID = ID.getID(3, "velveria")

        End If
        ' The name is run through StringFunctions.Title before it is stored.
        lang.LanguageProperty = sf.Title(txtLanguage.Text)

        'save
        If hdnLangID.Value.Length <= 0 Then
            lang.Insert()
            ' Rebinding after the insert or update makes the grid show the saved name.
            fillData()
        Else
            lang.Update()
            fillData()
        End If
    End Sub
    Private Sub fillData()
        Dim arrLang() As Data.School.Language = Data.School.Language.Search()
        grdLanguages.DataSource = arrLang
        grdLanguages.DataBind()
    End Sub

    Protected Sub grdLanguages_RowDeleting(sender As Object, e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        ' The language ID is taken as the first data-key value of the row being deleted.
        Dim langID As String = grdLanguages.DataKeys(e.RowIndex).Values(0).ToString()
        Dim lang As Data.School.Language = Data.School.Language.Get(langID)
        lang.Delete()
        fillData()
    End Sub
    Protected Sub grd_OnRow(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
        If e.Row.RowType = DataControlRowType.DataRow Then
            ' The row's current background is stored on the element itself so that onmouseout can
            ' restore it.
            e.Row.Attributes.Add("onmouseover", "this.originalstyle=this.style.backgroundColor;this.style.backgroundColor='#EEFFAA'")
            e.Row.Attributes.Add("onmouseout", "this.style.backgroundColor=this.originalstyle;")
        End If
    End Sub
End Class
