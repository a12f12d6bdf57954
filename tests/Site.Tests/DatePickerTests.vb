''' <summary>The date pickers of the pages: the date a page is given is the date it stores.</summary>
<Collection("Site")>
Public Class DatePickerTests
    Private ReadOnly site As Site

    Public Sub New(ByVal site As Site)
        Me.site = site
    End Sub

    ''' <summary>A student of the school with no class, found by the pages' Find; answers the student's ID.</summary>
    Private Function NewStudent() As String
        Dim id As String = "DP" & DateTime.Now.Ticks.ToString().Substring(10)
        site.Sql("insert into pupil.students (studentid, schoolid, surname, firstname) values (@p0, 'SCH01', 'Mensah', 'Ama')", id)
        Return id
    End Function

    <Fact>
    Public Sub StatusChangeIsSavedWithItsDate()
        Dim id As String = NewStudent()
        site.Sql("insert into velveria.studentstatussetup (statusid, schoolid, statusname) values (@p0, 'SCH01', 'Suspended')", id)
        Try
            Dim b As Browser = site.SignedIn(site.AdminID, "Administrator")
            Dim found As Answer = b.Post(b.Get("/myRecords/Students/ChangeStatus.aspx"), New Dictionary(Of String, String) From {{"txtStudentID", id}, {"btnFind", "Find"}})
            b.Post(found, New Dictionary(Of String, String) From {
                {"txtStudentID", id}, {"dopStatus", id}, {"bdpEffectiveDate", "2026-11-02"}, {"btnSubmit", "Submit"}})
            Assert.Equal(New DateTime(2026, 11, 2), CDate(site.Sql("select effectivefrom from velveria.studentstatuses where studentid = @p0", id).Rows(0)(0)).Date)
        Finally
            site.Sql("delete from velveria.studentstatuses where studentid = @p0", id)
            site.Sql("delete from velveria.studentstatussetup where statusid = @p0", id)
            site.Sql("delete from pupil.students where studentid = @p0", id)
        End Try
    End Sub
End Class
