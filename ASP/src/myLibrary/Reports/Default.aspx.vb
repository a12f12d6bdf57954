' Offers a set of library reports, each started from a link button with parameters taken from
' dropdowns. The collection, media type and status dropdowns are filled from library lookup tables
' on the first request only. Each click handler builds an array of "name=value" strings and passes
' it with a report name to Utilities.Alert.ShowReport.
Imports VelveRia.Classes

Public Class myLibrary_Reports_Default
    Inherits Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected WithEvents hdnSemCode As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents drpCollection As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents reqCou As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected WithEvents drpMedia As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents drpStatus As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents reqStatus As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected WithEvents lbtnBibs As Global.System.Web.UI.WebControls.LinkButton
    Protected WithEvents lbtnBibsByStatus As Global.System.Web.UI.WebControls.LinkButton
    Protected WithEvents lbtnOverdueBibs As Global.System.Web.UI.WebControls.LinkButton

    Protected Shadows ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected Shadows ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Filling only on the first request keeps the user's selections, since the dropdowns
        ' retain their items across postbacks.
        If Not Page.IsPostBack Then
            Call loadCombo()
        End If
    End Sub

    Protected Sub lbtnBibs_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Col As String = drpCollection.SelectedValue
        ' Stays Nothing when no media type is chosen; concatenated below, it then yields just
        ' "MediaID=".
        Dim Med As String = Nothing
        If drpMedia.SelectedValue <> "" Then
            Med = drpMedia.SelectedValue
        End If
        ' For example, collection "C2" and media "M1" give {"CollectID=C2", "MediaID=M1"}.
        Dim p() As String = {"CollectID=" & Col, "MediaID=" & Med}
        Utilities.Alert.ShowReport("BibsByCollection", p)
    End Sub

    Protected Sub lbtnBibsByStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim st As String = drpStatus.SelectedValue
        ' Sends a single parameter: the selected status code.
        Dim p() As String = {"StatusID=" & st}
        Utilities.Alert.ShowReport("BibsByStatus", p)
    End Sub

    Private Sub loadCombo()
        Dim u As New Utilities.Utils()
        Dim sql, sqlMed, sqlStatus As String
        sql = "Select CollectID, Description from iLibrary.Collections"
        sqlMed = "Select MediaID, Description from iLibrary.MediaTypes"
        sqlStatus = "Select Code, Description from iLibrary.BiblioStatus"
        ' Each query's first column is the code and its second the description text for the items
        ' of that dropdown.
        u.PopulateCombos(drpCollection, sql)
        u.PopulateCombos(drpMedia, sqlMed)
        u.PopulateCombos(drpStatus, sqlStatus)
    End Sub

    Protected Sub lbtnOverdueBibs_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The overdue report takes no parameters, so an empty array is passed.
        Dim p() As String = {}
        Utilities.Alert.ShowReport("OverdueBibs", p)
    End Sub

End Class
