' Maintains the levels of the signed-in user's school with the same list, load and save pattern as
' the class group page. A level is loaded only when both the LevelID query value and the school ID
' are non-empty. The grid is filled from all levels, filtered here to the user's school. Saving
' does not clear the form, so hdnLevelID keeps deciding between insert and update on the next
' save.
Imports System.Web.UI.WebControls
Imports VelveRia.Classes
Imports VelveRia.Classes.Data

Public Class myAdministrator_Setups_Level
    Inherits Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected hdnLevelID As HiddenField
    Protected txtLevelID As TextBox
    Protected txtLevel As TextBox
    Protected btnSave As Button
    Protected grdLevel As GridView

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            FillData()
            ' Errors while loading the requested level are ignored and the form stays blank.
            Try
                Dim LevelID As String = Request.QueryString("LevelID")
                Dim schoolID As String = (New Utilities.GetUser).SchoolID

                If Not LevelID Is Nothing AndAlso Not schoolID Is Nothing Then
                    If LevelID.Length > 0 AndAlso schoolID.Length > 0 Then
                        Call getLevel(LevelID, schoolID)
                    End If
                End If
            Catch

            End Try


        End If
    End Sub

    Private Sub getLevel(ByVal levelID As String, ByVal schoolID As String)
        Dim level As School.Levels = School.Levels.Get(levelID, schoolID)
        txtLevel.Text = level.LevelName
        hdnLevelID.Value = level.LevelID
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim s As New School.Levels
        Dim str As New Utilities.StringFunctions
        Dim schoolID As String = (New Utilities.GetUser).SchoolID

        If hdnLevelID.Value.Length > 0 Then
            s.LevelID = hdnLevelID.Value
            s.SchoolID = schoolID
        Else
            Dim GenerateID As New Utilities.GenerateID("LE", "", "Levels", "LevelID", 3, 5)
            s.LevelID = GenerateID.getID(3, "velveria")
            s.SchoolID = schoolID
        End If


        ' The typed name goes through Title before it is stored.
        s.LevelName = str.Title(txtLevel.Text)

        If hdnLevelID.Value.Length <= 0 Then
            s.Insert()

            FillData()

        Else
            s.Update()
            FillData()

        End If

    End Sub

    Private Sub FillData()
        Dim schoolID As String = (New Utilities.GetUser).SchoolID
        Dim Level() As School.Levels = School.Levels.Search()
        If Level IsNot Nothing Then
            ' Drops null entries and levels of other schools; a Nothing result from Search is
            ' bound unchanged.
            Level = Array.FindAll(Level, Function(l) l IsNot Nothing AndAlso l.SchoolID = schoolID)
        End If
        grdLevel.DataSource = Level
        grdLevel.DataBind()
    End Sub

End Class
