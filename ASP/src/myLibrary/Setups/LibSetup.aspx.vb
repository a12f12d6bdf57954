' Loads and saves one library's setup. Page_Load fills the form from the Libraries and
' LibrarySetup records named by LibraryID. btnUpdate_Click writes the form back by trying an
' insert and falling back to an update, then returns to Libraries.aspx.
Imports System

Partial Class myLibrary_Setups_LibSetup
    Inherits VelveRia.Classes.Utilities.BasePage


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not Page.IsPostBack Then
            Dim libraryid As String = Request.QueryString("LibraryID")

            ' A missing LibraryID gives Nothing, which VB compares as equal to an empty string, so
            ' both cases skip loading and leave the markup defaults.
            If libraryid <> "" Then
                hdnLibrary.Value = libraryid

                'pupulate setup fields
                getLibrarySettings(hdnLibrary.Value)
            End If

        End If
    End Sub

    Protected Sub btnUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim libsetup As New VelveRia.Classes.Data.Library.LibrarySetup
        libsetup.LibraryID = hdnLibrary.Value
        libsetup.LibraryHours = txtLibHours.Text
        libsetup.Phone = txtLibPhone.Text
        libsetup.HoldMaxDays = Convert.ToInt32(txtMaxHold.Text)
        libsetup.PurgeHistory = Convert.ToInt32(txtPurge.Text)
        libsetup.BlockWhenDue = chkBlock.Checked

        Try
            libsetup.Insert()
            ' False stops Redirect from aborting the thread here; otherwise the abort would land
            ' in the Catch and run an update as well.
            Response.Redirect("Libraries.aspx", False)
        Catch
            libsetup.Update()
            Response.Redirect("Libraries.aspx")
        End Try

    End Sub

    Private Sub getLibrarySettings(ByVal libraryid As String)
        'populate form using default settings
        Dim [lib] As VelveRia.Classes.Data.Library.Libraries
        [lib] = VelveRia.Classes.Data.Library.Libraries.Get(libraryid)
        txtLibName.Text = [lib].Library


        ' A failed setup lookup is swallowed and the default field values stay; the Libraries
        ' lookup above sits outside this Try.
        Try
            Dim libsetup As VelveRia.Classes.Data.Library.LibrarySetup
            libsetup = VelveRia.Classes.Data.Library.LibrarySetup.Get(libraryid)

            txtLibHours.Text = libsetup.LibraryHours
            txtLibPhone.Text = libsetup.Phone
            txtPurge.Text = libsetup.PurgeHistory.ToString
            txtMaxHold.Text = libsetup.HoldMaxDays.ToString
            chkBlock.Checked = Convert.ToBoolean(libsetup.BlockWhenDue)
        Catch
            'cannot determine libraryid.. show nothing?
        End Try

    End Sub
End Class
