''' <summary>The reports the report page (myReports/Default.aspx) builds from what the school has stored.</summary>
<Collection("Site")>
Public Class ReportTests
    ''' <summary>
    ''' The fixture shared by the "Site" collection, which signs in and runs the seeding SQL.
    ''' </summary>
    Private ReadOnly site As Site

    Public Sub New(ByVal site As Site)
        Me.site = site
    End Sub

    <Fact>
    Public Sub TerminalReportShowsTheStudentsMarks()
        Dim id As String = "RT" & DateTime.Now.Ticks.ToString().Substring(10)
        ' The inserts sit inside the Try, so rows from a partly failed seed are still deleted.
        Try
            ' The one generated id serves as the category, the class, the student and the subject;
            ' @p3 gives the mark of 81.5 that the report should show.
            site.Sql("INSERT INTO velveria.ClassCategory (CategoryID, SchoolID) VALUES (@p0, @p1);" &
                     "INSERT INTO velveria.Classes (ClassID, SchoolID, ClassName, CategoryID) VALUES (@p0, @p1, @p0, @p0);" &
                     "INSERT INTO pupil.Students (StudentID, SchoolID, Surname, FirstName) VALUES (@p0, @p1, @p0, @p0);" &
                     "INSERT INTO velveria.StudentClasses (StudentID, SchoolID, ClassID, TermID) VALUES (@p0, @p1, @p0, @p2);" &
                     "INSERT INTO velveria.ClassAssessmentSummary (SchoolID, StudentID, TermID, ClassID, SubjectID, TotalMarks) VALUES (@p1, @p0, @p2, @p0, @p0, @p3)",
                     id, "SCH01", "TE001", 81.5)
            ' The query string names the same term, class and student that were seeded.
            Dim report As Answer = site.SignedIn(site.AdminID, "Administrator").Get(
                "/myReports/Default.aspx?RepType=StdTerminalReport&YearID=ACY001&TermID=TE001&ClassID=" & id & "&StudentID=" & id)
            Assert.Equal(200, report.Status)
            ' The mark must appear in its own table cell, exactly as it was stored.
            Assert.Contains("<td>81.5</td>", report.Body)
        Finally
            ' The deletes run in the reverse order of the inserts.
            site.Sql("DELETE FROM velveria.ClassAssessmentSummary WHERE StudentID = @p0;" &
                     "DELETE FROM velveria.StudentClasses WHERE StudentID = @p0;" &
                     "DELETE FROM pupil.Students WHERE StudentID = @p0;" &
                     "DELETE FROM velveria.Classes WHERE ClassID = @p0;" &
                     "DELETE FROM velveria.ClassCategory WHERE CategoryID = @p0", id)
        End Try
    End Sub
End Class
