' Lists the cities in a grid and lets an administrator add, edit or delete one. On first load the
' grid is filled and, if the query string carries a CityID, that city is loaded into the form. The
' hidden field hdnCityID carries the loaded city's ID across postbacks, and btnSave_Click uses it
' to choose between Update and Insert. Every saved city takes its country from the current user's
' school.
Imports VelveRia.Classes
Imports System.Web.SessionState

Partial Class myAdministrator_Setups_Cities
    Inherits Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            FillData()
            Try
                ' Any error in reading or loading the city is swallowed, so the page still shows
                ' the grid with an empty form.
                Dim cityID As String = Request.QueryString("CityID")
                If cityID IsNot Nothing AndAlso cityID.Length > 0 Then
                    getCity(cityID)
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub getCity(ByVal cityID As String)
        Dim city As Data.School.City = Data.School.City.Get(cityID)
        txtCity.Text = city.CityProperty
        ' An empty hdnCityID means a new city, so this value is what turns the next save into an
        ' Update.
        hdnCityID.Value = city.CityID
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim city As New Data.School.City
        Dim sf As New Utilities.StringFunctions
        Dim schoolID As String = (New Utilities.GetUser).SchoolID
        Dim school As Data.School.School = Data.School.School.Get(schoolID)
        If hdnCityID.Value.Length > 0 Then
            city.CityID = hdnCityID.Value
            city.CountryID = school.CountryID
        Else
            ' A new ID is generated only when no city was loaded into the form.
            Dim genID As New Utilities.GenerateID("CT", "", "City", "CityID", 3, 5)
            city.CityID = genID.getID(3, "velveria")
            city.CountryID = school.CountryID
        End If
        city.CityProperty = sf.Title(txtCity.Text)
        Dim countryID As String = school.CountryID
        ' This replaces the CountryID set in either branch above with the school's country passed
        ' through sf.Title.
        city.CountryID = sf.Title(countryID)

        ' Neither branch clears the form, so only the grid shows the result of the save.
        If hdnCityID.Value.Length <= 0 Then
            city.Insert()
            FillData()
        Else
            city.Update()
            FillData()
        End If

    End Sub

    Private Sub FillData()
        Dim results() As Data.School.City = Data.School.City.Search()
        grdCities.DataSource = results
        grdCities.DataBind()
    End Sub

    Protected Sub grd_OnRow(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs)
        If e.Row.RowType = DataControlRowType.DataRow Then
            e.Row.Attributes.Add("onmouseover", "this.originalstyle=this.style.backgroundColor;this.style.backgroundColor='#EEFFAA'")
            e.Row.Attributes.Add("onmouseout", "this.style.backgroundColor=this.originalstyle;")
        End If
    End Sub

    Protected Sub grd_RowDeleting(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        ' If Get or Delete fails, the user is told and the grid is refreshed.
        Dim clsID As String = grdCities.DataKeys(e.RowIndex).Values(0).ToString
        Try
            Dim cls As Data.School.City = Data.School.City.Get(clsID)
            cls.Delete()
            FillData()
        Catch ex As Exception
            FillData()
            Utilities.Alert.Show("The city could not be deleted.")
        End Try
    End Sub

End Class
