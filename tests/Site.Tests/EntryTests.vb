''' <summary>Entry pages of the setups, the cashier and the student records: what they store, and what they refuse.</summary>
<Collection("Site")>
Public Class EntryTests
    ''' <summary>
    ''' Supplied by xUnit through the constructor as the fixture of the "Site" collection; the tests
    ''' use it for direct SQL and for signed-in browsers.
    ''' </summary>
    Private ReadOnly site As Site

    Public Sub New(ByVal site As Site)
        Me.site = site
    End Sub

    <Fact>
    Public Sub ComponentSetupSavedWithNoEnabledChoiceAsksForIt()
        ' Dropping the first ten digits of the tick count keeps its fast-changing tail, so each
        ' run gets a fresh key. An 18-digit count gives the prefix plus eight digits, and the
        ' prefix keeps one test's rows apart from another's.
        Dim id As String = "CP" & DateTime.Now.Ticks.ToString().Substring(10)
        ' The component row is added with no setup row beside it, so the setup page opens with no
        ' enabled choice stored for it.
        site.Sql("insert into velveria.optcomponents (compid, component) values (@p0, @p0)", id)
        Try
            ' The vendor area takes the vendor's sign-in, through the start page and the password page.
            Dim b As New Browser(site.Url)
            Dim start As Answer = b.Get("/Default.aspx")
            ' The user-name post answers with a redirect, and its LocationPath is fetched to get
            ' the password form.
            Dim passwordPage As Answer = b.Get(b.Post(start, New Dictionary(Of String, String) From {{"UserName", "velveRia"}, {"btnNext", "Next"}}).LocationPath)
            ' The answer to the password post is not checked; the requests after it rely on the
            ' sign-in it leaves in b.
            b.Post(passwordPage, New Dictionary(Of String, String) From {{"Password", "velveRia@company.example"}, {"LoginButton", "Log In"}})
            ' Only the Save button is posted, so the form carries no enabled choice. Status 200
            ' means the page shows its message instead of failing or redirecting.
            Dim page As Answer = b.Post(b.Get("/iAdmin/Comp/Default.aspx?ID=" & id & "&Pe=1"), New Dictionary(Of String, String) From {{"btnSaveSetup", "Save"}})
            Assert.Equal(200, page.Status)
            Assert.Contains("Please choose whether the component is enabled.", page.Body)
        Finally
            ' Any setup row the page may have written is deleted before the component itself.
            site.Sql("delete from velveria.optcompsetup where compid = @p0; delete from velveria.optcomponents where compid = @p0", id)
        End Try
    End Sub

    <Fact>
    Public Sub ExpenseAndOtherPaymentAreRefusedWithNoCurrentTerm()
        Dim id As String = "NT" & DateTime.Now.Ticks.ToString().Substring(10)
        ' This snapshot of the current terms lets the Finally block make the same terms current
        ' again after the test clears the flag.
        Dim current As Data.DataTable = site.Sql("select termid from velveria.term where schoolid = 'SCH01' and iscurrent")
        ' After this batch, SCH01 has no current term, but a matching expense type and payment
        ' type both exist, so only the missing term can stop the save.
        site.Sql("update velveria.term set iscurrent = false where schoolid = 'SCH01';" &
                 "insert into myfinance.expensetypes (expensetypeid, schoolid, expensetype) values (@p0, 'SCH01', @p0);" &
                 "insert into velveria.paymenttypes (typeid, schoolid, type) values (@p0, 'SCH01', @p0)", id)
        Try
            ' Both cashier pages are run through the same steps. Each entry gives the page, the
            ' name of its type drop-down and the table that must stay empty.
            For Each entry In {New With {.Url = "/myCashier/Expenses/Default.aspx", .Type = "dopExpenseType", .Stored = "myfinance.expenses"},
                               New With {.Url = "/myCashier/Payments/OthPayment.aspx", .Type = "dopPaymentType", .Stored = "myfinance.otherpayment"}}
                ' Each page gets a fresh signed-in browser, so no session state carries over from
                ' the page before.
                Dim b As Browser = site.SignedIn(site.AdminID, "Administrator")
                ' The id is posted both as the type and as the payment-as text; the count that
                ' follows looks for it in the descr column.
                Dim page As Answer = b.Post(b.Get(entry.Url), New Dictionary(Of String, String) From {
                    {"txtPmtAmount", "100"}, {entry.Type, id}, {"txtPaymentAs", id}, {"dbpPaymentDate", Date.Today.ToString("yyyy-MM-dd")}, {"btnSave", "Save"}})
                ' The text is matched exactly as the page writes it.
                Assert.Contains("No Current Term is settup", page.Body)
                Assert.Equal(0, site.Sql("select * from " & entry.Stored & " where descr = @p0", id).Rows.Count)
            Next
        Finally
            ' These deletes run even if a page saved despite the missing term, so no row is left
            ' behind.
            site.Sql("delete from myfinance.expenses where descr = @p0; delete from myfinance.otherpayment where descr = @p0;" &
                     "delete from myfinance.expensetypes where expensetypeid = @p0; delete from velveria.paymenttypes where typeid = @p0", id)
            ' Every term that was current is flagged again. If none was current at the start, none
            ' is restored.
            For Each row As Data.DataRow In current.Rows
                site.Sql("update velveria.term set iscurrent = true where schoolid = 'SCH01' and termid = @p0", row(0))
            Next
        End Try
    End Sub

    <Fact>
    Public Sub NewExamAfterAnEditedOneTakesTheSelectedTerm()
        Dim id As String = "GE" & DateTime.Now.Ticks.ToString().Substring(10)
        ' The exam is stored under term 'OLD', so a new exam that copied the edited one's term
        ' would differ from the selected term.
        site.Sql("insert into velveria.genexamsetup (schoolid, examid, termid, examname, totalmarks, ontermreport) values ('SCH01', @p0, 'OLD', @p0, 50, true)", id)
        Try
            Dim b As Browser = site.SignedIn(site.AdminID, "Administrator")
            ' The page opens in edit mode for the seeded exam, and the first Save posts the edited
            ' values.
            Dim page As Answer = b.Post(b.Get("/myRecords/Setups/GenExam.aspx?ID=" & id), New Dictionary(Of String, String) From {
                {"txtExamName", id}, {"txtTotalMark", "60"}, {"radonRep", "true"}, {"btnSave", "Save"}})
            ' The second post starts from the answer to the first, so it tests what the page does
            ' after an edit. The new name tells this row apart from the edited one.
            b.Post(page, New Dictionary(Of String, String) From {{"txtExamName", id & "N"}, {"txtTotalMark", "40"}, {"radonRep", "true"}, {"btnSave", "Save"}})
            ' The new exam must carry TE001, the term the test expects as selected, and not the
            ' 'OLD' term of the exam edited before it.
            Assert.Equal("TE001", site.Sql("select termid from velveria.genexamsetup where examname = @p0", id & "N").Rows(0)(0).ToString())
        Finally
            site.Sql("delete from velveria.genexamsetup where examname in (@p0, @p1)", id, id & "N")
        End Try
    End Sub

    <Fact>
    Public Sub TermMarkedCurrentWithAWrongSortIndexKeepsTheCurrentTerm()
        Dim id As String = "TM" & DateTime.Now.Ticks.ToString().Substring(10)
        ' The current term and its year are kept. The year is posted with the new term, and the
        ' term id is compared after the refused save.
        Dim current As Data.DataTable = site.Sql("select termid, yearid from velveria.term where schoolid = 'SCH01' and iscurrent")
        ' The prevterm rows are kept so the Finally block can restore them exactly, whatever the
        ' page wrote there.
        Dim previous As Data.DataTable = site.Sql("select termid from velveria.prevterm where schoolid = 'SCH01'")
        Try
            Dim b As Browser = site.SignedIn(site.AdminID, "Administrator")
            ' "first" is not a whole number. The term is also asked to become current, so a page
            ' that applied the current flag before it checked the index would move it.
            Dim page As Answer = b.Post(b.Get("/myAdministrator/Setups/Terms.aspx"), New Dictionary(Of String, String) From {
                {"dopSchYear", current.Rows(0)(1).ToString()}, {"txtTerm", id}, {"bdpBeginningDate", "2026-01-05"}, {"bdpEndingDate", "2026-04-03"},
                {"txtSIndex", "first"}, {"radCurrent", "true"}, {"btnSave", "Save"}})
            Assert.Contains("Sort Index Should be a whole number", page.Body)
            ' This check needs at least one current term for SCH01, because it reads the first row
            ' of both tables.
            Assert.Equal(current.Rows(0)(0), site.Sql("select termid from velveria.term where schoolid = 'SCH01' and iscurrent").Rows(0)(0))
        Finally
            ' All SCH01 prevterm rows are cleared and then rebuilt from the snapshot, which undoes
            ' any change the page made.
            site.Sql("delete from velveria.term where termname = @p0; delete from velveria.prevterm where schoolid = 'SCH01'", id)
            For Each row As Data.DataRow In previous.Rows
                site.Sql("insert into velveria.prevterm (schoolid, termid) values ('SCH01', @p0)", row(0))
            Next
            For Each row As Data.DataRow In current.Rows
                site.Sql("update velveria.term set iscurrent = true where schoolid = 'SCH01' and termid = @p0", row(0))
            Next
        End Try
    End Sub

    <Fact>
    Public Sub EditedTermWithNoStoredDatesIsUpdatedNotAddedAgain()
        Dim id As String = "TD" & DateTime.Now.Ticks.ToString().Substring(10)
        ' The term is stored with no beginning or ending date, which is the case the edit must
        ' still treat as an existing row.
        site.Sql("insert into velveria.term (termid, schoolid, yearid, termname, iscurrent, sortindex) values (@p0, 'SCH01', 'ACY001', @p0, false, 9)", id)
        Try
            Dim b As Browser = site.SignedIn(site.AdminID, "Administrator")
            ' ID and yID in the query open the stored term for editing. The form posts the same
            ' name and sort index with new dates.
            b.Post(b.Get("/myAdministrator/Setups/Terms.aspx?ID=" & id & "&yID=ACY001"), New Dictionary(Of String, String) From {
                {"dopSchYear", "ACY001"}, {"txtTerm", id}, {"bdpBeginningDate", "2027-01-04"}, {"bdpEndingDate", "2027-04-02"},
                {"txtSIndex", "9"}, {"radCurrent", "false"}, {"btnSave", "Save"}})
            ' A single row under the name shows the save updated the term. An insert would leave
            ' two.
            Assert.Equal(1, site.Sql("select * from velveria.term where termname = @p0", id).Rows.Count)
            ' The posted beginning date is now stored on the same term id.
            Assert.Equal(New DateTime(2027, 1, 4), CDate(site.Sql("select beginningdate from velveria.term where termid = @p0", id).Rows(0)(0)))
        Finally
            site.Sql("delete from velveria.term where termname = @p0", id)
        End Try
    End Sub

    <Fact>
    Public Sub NewSchoolYearIsSavedWhenAnotherSchoolHasTheSameYear()
        Dim id As String = "SY" & DateTime.Now.Ticks.ToString().Substring(10)
        ' Another school, of ID id, already has a year of that text.
        site.Sql("insert into velveria.schoolyear (schoolid, yearid, academicyear, abbrev, iscurrent) values (@p0, @p0, @p0, @p0, true)", id)
        Try
            Dim b As Browser = site.SignedIn(site.AdminID, "Administrator")
            ' The year text matches the other school's year but is new for SCH01. It is not marked
            ' current, so only the duplicate check across schools is tested.
            Dim page As Answer = b.Post(b.Get("/myAdministrator/Setups/schPeriods.aspx"), New Dictionary(Of String, String) From {
                {"txtYear", id}, {"txtAbbr", id}, {"radisCurrent", "false"}, {"btnSave", "Save"}})
            Assert.Contains("Saved Successfully", page.Body)
            ' Exactly one SCH01 row with that text must now exist.
            Assert.Equal(1, site.Sql("select * from velveria.schoolyear where schoolid = 'SCH01' and academicyear = @p0", id).Rows.Count)
        Finally
            ' The delete matches on the year text alone, so it removes both the seeded row of the
            ' other school and the row the page added.
            site.Sql("delete from velveria.schoolyear where academicyear = @p0", id)
        End Try
    End Sub

    <Fact>
    Public Sub SchoolYearMarkedCurrentThatExistsAlreadyKeepsTheCurrentYear()
        Dim id As String = "SY" & DateTime.Now.Ticks.ToString().Substring(10)
        ' The current year is kept so the test can compare it after the save and restore it in the
        ' Finally block.
        Dim current As Data.DataTable = site.Sql("select yearid from velveria.schoolyear where schoolid = 'SCH01' and iscurrent")
        ' SCH01 already holds this year text, not current, so the posted year is a duplicate.
        site.Sql("insert into velveria.schoolyear (schoolid, yearid, academicyear, abbrev, iscurrent) values ('SCH01', @p0, @p0, @p0, false)", id)
        Try
            Dim b As Browser = site.SignedIn(site.AdminID, "Administrator")
            Dim page As Answer = b.Post(b.Get("/myAdministrator/Setups/schPeriods.aspx"), New Dictionary(Of String, String) From {
                {"txtYear", id}, {"txtAbbr", id}, {"radisCurrent", "true"}, {"btnSave", "Save"}})
            Assert.Contains("School Year already exists", page.Body)
            ' The refused duplicate must not have changed which SCH01 year is current.
            Assert.Equal(current.Rows(0)(0), site.Sql("select yearid from velveria.schoolyear where schoolid = 'SCH01' and iscurrent").Rows(0)(0))
        Finally
            site.Sql("delete from velveria.schoolyear where academicyear = @p0", id)
            For Each row As Data.DataRow In current.Rows
                site.Sql("update velveria.schoolyear set iscurrent = true where schoolid = 'SCH01' and yearid = @p0", row(0))
            Next
        End Try
    End Sub

    <Fact>
    Public Sub EditingAStudentOfAnotherReligionShowsItsDenomination()
        Dim id As String = "RS" & DateTime.Now.Ticks.ToString().Substring(10)
        ' The denomination is added only if a religion named 'Muslim' exists, because it is copied
        ' from that row's id. The student stores the denomination's name, not its id.
        site.Sql("insert into velveria.denomination (relid, denomination, sortorder) select id, @p0, 1 from velveria.religion where religion = 'Muslim';" &
                 "insert into pupil.students (studentid, schoolid, surname, firstname, gender, religion, denomination, dob, doa) " &
                 "values (@p0, 'SCH01', 'Bello', 'Ade', 'Male', 'Muslim', @p0, '2010-01-01', '2020-01-01')", id)
        Try
            Dim page As Answer = site.SignedIn(site.AdminID, "Administrator").Get("/myRecords/Students/Add.aspx?StudentID=" & id)
            ' The pattern needs a selected option with a numeric value and the seeded name as its
            ' text. The list must therefore be filled for the student's religion, with the stored
            ' denomination selected.
            Assert.Matches("<option selected=""selected"" value=""\d+"">" & id & "<", page.Body)
        Finally
            site.Sql("delete from pupil.students where studentid = @p0; delete from velveria.denomination where denomination = @p0", id)
        End Try
    End Sub

    <Fact>
    Public Sub StudentThatCannotBeDeletedKeepsGuardianAndEmergencyContact()
        Dim id As String = "DS" & DateTime.Now.Ticks.ToString().Substring(10)
        ' Another record still refers to the student, so the student's own delete is refused.
        site.Sql("insert into pupil.students (studentid, schoolid, surname, firstname) values (@p0, 'SCH01', 'Kept', 'Ama');" &
                 "insert into pupil.guardian (studentid, schoolid, guardname) values (@p0, 'SCH01', 'Kofi');" &
                 "insert into velveria.emergencycontact (studentid, schoolid, contactname) values (@p0, 'SCH01', 'Esi');" &
                 "insert into velveria.studentclasses (studentid, schoolid, termid) values (@p0, 'SCH01', 'TE001');" &
                 "alter table velveria.studentclasses add constraint del_" & id.ToLower() & " foreign key (studentid, schoolid) references pupil.students (studentid, schoolid) not valid", id)
        Try
            Dim b As Browser = site.SignedIn(site.AdminID, "Administrator")
            Dim page As Answer = b.Post(b.Get("/myRecords/Students/Del.aspx"), New Dictionary(Of String, String) From {{"txtStudentID", id}, {"btnDel", "Delete"}})
            Assert.Contains("Record cannot be Deleted!", page.Body)
            ' The guardian and emergency-contact rows must still be there while the student row
            ' stays.
            Assert.Equal(1, site.Sql("select * from pupil.guardian where studentid = @p0", id).Rows.Count)
            Assert.Equal(1, site.Sql("select * from velveria.emergencycontact where studentid = @p0", id).Rows.Count)
        Finally
            ' The constraint is dropped first, then the rows that refer to the student are deleted
            ' before the student itself.
            site.Sql("alter table velveria.studentclasses drop constraint del_" & id.ToLower() & ";" &
                     "delete from velveria.studentclasses where studentid = @p0; delete from velveria.emergencycontact where studentid = @p0;" &
                     "delete from pupil.guardian where studentid = @p0; delete from pupil.students where studentid = @p0", id)
        End Try
    End Sub

    <Fact>
    Public Sub StudentWithNoBirthOrAdmissionDateIsUpdatedInPlace()
        Dim id As String = "ND" & DateTime.Now.Ticks.ToString().Substring(10)
        ' The student is stored without a birth or admission date.
        site.Sql("insert into pupil.students (studentid, schoolid, surname, firstname, gender) values (@p0, 'SCH01', 'Owusu', 'Yaw', 'Male')", id)
        Try
            Dim b As Browser = site.SignedIn(site.AdminID, "Administrator")
            ' Next posts the form of the opened student with both dates filled in.
            b.Post(b.Get("/myRecords/Students/Add.aspx?StudentID=" & id), New Dictionary(Of String, String) From {
                {"txtSurname", "Owusu"}, {"txtFirstName", "Yaw"}, {"radGender", "Male"}, {"dbDOB", "2011-03-04"}, {"dbDOA", "2021-09-06"}, {"btnContinue", "Next"}})
            ' Both dates must be found on the seeded id, which shows the existing row was updated.
            Dim saved As Data.DataTable = site.Sql("select dob, doa from pupil.students where studentid = @p0", id)
            Assert.Equal(New DateTime(2011, 3, 4), CDate(saved.Rows(0)(0)))
            Assert.Equal(New DateTime(2021, 9, 6), CDate(saved.Rows(0)(1)))
        Finally
            site.Sql("delete from pupil.students where studentid = @p0", id)
        End Try
    End Sub

    <Fact>
    Public Sub TeacherEmergencyContactThatCannotBeSavedIsReported()
        Dim id As String = "TE" & DateTime.Now.Ticks.ToString().Substring(10)
        Try
            Dim b As Browser = site.SignedIn(site.AdminID, "Administrator")
            ' The page is loaded before the conflicting contact exists, so it still offers to add
            ' one.
            Dim page As Answer = b.Get("/myRecords/Teacher/Emergency.aspx?TeacherID=" & id)
            ' A contact saved for the teacher meanwhile, from another page, makes this page's insert fail.
            site.Sql("insert into velveria.staffemergency (staffid, schoolid, contactname) values (@p0, 'SCH01', 'Esi')", id)
            Dim saved As Answer = b.Post(page, New Dictionary(Of String, String) From {{"txtContactName", "Kofi"}, {"txtPhone", "0244000000"}, {"btnSubmit", "Next"}})
            ' A 200 with the message shows the failed insert is reported on the page instead of
            ' ending in an error page.
            Assert.Equal(200, saved.Status)
            Assert.Contains("The emergency contact could not be saved.", saved.Body)
        Finally
            site.Sql("delete from velveria.staffemergency where staffid = @p0", id)
        End Try
    End Sub
End Class
