' Checks the site as a whole and a set of single-page behaviours through a signed-in administrator
' browser. EveryPageAnswersFromItsOwnCode requests each path listed in Pages.txt and collects
' every failure into one assertion message. It uses ServingFaults and OwnCodeRan to tell a page
' the framework could not serve from one whose own code threw. The other tests seed rows by direct
' SQL under a fresh time-based key. Each drives one page's posts or postbacks, checks the answer
' or the database, and removes or restores what it touched in a Finally block.
Imports System.Data
Imports System.Net
Imports System.Text.RegularExpressions

''' <summary>Behind the licence check, with the ticket the password page issues: every page of the site answers.</summary>
<Collection("Site")>
Public Class PageTests
    ' What ASP.NET shows when it cannot serve a page at all: its markup, code, master, control, theme or resource is
    ' missing or broken. A page whose own code fails on its data has served, and is left to that page.
    Private Shared ReadOnly ServingFaults As String() = {
        "Parser Error", "Compilation Error", "does not exist", "Could not load type", "Could not load file or assembly",
        "Unable to load the string resources", "Session state can only be used", "The resource cannot be found",
        "A resource object was not found"}

    Private ReadOnly site As Site

    Public Sub New(ByVal site As Site)
        Me.site = site
    End Sub

    <Fact>
    Public Sub EveryPageAnswersFromItsOwnCode()
        ' Pages.txt is read from the directory of the file that Site.Here names.
        Dim pages As String() = File.ReadAllLines(Path.Combine(Path.GetDirectoryName(Site.Here), "Pages.txt"))
        Dim faults As New List(Of String)
        ' Only lines that start with "/" are treated as paths, so blank lines and notes in the
        ' file are skipped.
        For Each url In pages.Where(Function(line) line.StartsWith("/"))
            Dim answer As Answer
            Try
                ' Each page gets a fresh signed-in browser, so no page's session affects the next
                ' one.
                answer = site.SignedIn(site.AdminID, "Administrator").Get(url)
            Catch ex As WebException
                faults.Add(url & ": no answer: " & ex.Message)
                Continue For
            End Try
            Dim fault As String = Nothing
            ' Only these outcomes are faults: 404, a 302 to the sign-in page, or a 5xx the
            ' framework could not serve. Any other status passes, including other redirects.
            If answer.Status = 404 Then
                fault = "not found"
            ElseIf answer.Status = 302 AndAlso answer.LocationPath.StartsWith("/Default.aspx?ReturnUrl=") Then
                fault = "sent to sign in"
            ElseIf answer.Status >= 500 Then
                ' The first known serving-fault text found in the body names the fault.
                fault = ServingFaults.FirstOrDefault(Function(f) answer.Body.Contains(f))
                ' With no such text, a 500 whose stack frames all belong to the framework still
                ' counts as a fault. An example is a trace of System.Web frames only.
                If fault Is Nothing AndAlso Not OwnCodeRan(answer.Body) Then fault = "failed before its code ran"
            End If
            If fault IsNot Nothing Then
                ' The exception message from the error page is added, decoded from HTML. It is
                ' empty when the body has no exceptionMessage element.
                faults.Add(url & ": " & answer.Status & " " & fault & ": " & WebUtility.HtmlDecode(Regex.Match(answer.Body, "exceptionMessage"">([^<]*)<").Groups(1).Value))
            End If
        Next
        ' Collecting every fault before asserting lists all failing pages in one message, not just
        ' the first.
        Assert.True(faults.Count = 0, faults.Count & " pages did not answer:" & vbLf & String.Join(vbLf, faults))
    End Sub

    ''' <summary>Whether the error page's stack trace passes through the site's own code (its classes, or its markup's code blocks), not only the framework's.</summary>
    Private Shared Function OwnCodeRan(ByVal body As String) As Boolean
        ' The body is HTML-decoded before matching, because the error page encodes its trace. Each
        ' line that starts with "at" gives one frame, captured up to the first whitespace.
        For Each frame As Match In Regex.Matches(WebUtility.HtmlDecode(body), "^\s*at ([^\s(]\S*)", RegexOptions.Multiline)
            ' The markup's own code blocks and binding expressions run inside the class compiled from it.
            If Not Regex.IsMatch(frame.Groups(1).Value, "^(System|Mono|Microsoft)\.|^ASP\.\w+\.(?!__Render|__DataBind)") Then Return True
        Next
        ' A body with no frame of the site's own code, including one with no trace at all, gives
        ' False.
        Return False
    End Function

    <Fact>
    Public Sub ModuleMenuLeadsToTheModulesPagesAndOut()
        Dim home As Answer = site.SignedIn(site.AdminID, "Administrator").Get("/myAdministrator/Default.aspx")
        Assert.Equal(200, home.Status)
        ' The menu links carry the application path, because the test expects absolute hrefs to
        ' the user-add page and the log-out page.
        Assert.Contains("<a href=""/velveRia/myAdministrator/Users/Add.aspx"">", home.Body)
        Assert.Contains("<a href=""/velveRia/iUserLog/iUsers/logOut.aspx"">", home.Body)
    End Sub

    <Fact>
    Public Sub StudentLookupLinkOpensTheSearchPageWithTheScriptThatOpensIt()
        Dim b As Browser = site.SignedIn(site.AdminID, "Administrator")
        Dim page As Answer = b.Get("/myFinance/Students/BalanceDetails.aspx")
        ' The group captures the URL passed to popSecondaryLarge in the page's link.
        Dim lookup As String = Regex.Match(page.Body, "popSecondaryLarge\('([^']*)'\)").Groups(1).Value
        Assert.StartsWith(Site.AppPath & "/", lookup)
        ' Browser paths are given without the application path, so that prefix is cut off before
        ' the search page is fetched.
        Assert.Equal(200, b.Get(lookup.Substring(Site.AppPath.Length)).Status)
        ' The script's src is resolved against the page URL to an absolute path. The application
        ' path is then cut off the same way before the script is fetched.
        Dim script As String = New Uri(page.Url, Regex.Match(page.Body, "<script src=""([^""]*Scripts\.js)""").Groups(1).Value).AbsolutePath
        Assert.Contains("function popSecondaryLarge(url)", b.Get(script.Substring(Site.AppPath.Length)).Body)
    End Sub

    <Fact>
    Public Sub FinanceHomeWelcomesWithTheProfilesSessionAndTerm()
        Dim home As Answer = site.SignedIn(site.AdminID, "Administrator").Get("/myFinance/Default.aspx")
        Assert.Equal(200, home.Status)
        Assert.Contains("ACADEMIC SESSION==>Term:", home.Body)
    End Sub

    <Fact>
    Public Sub PhotoHandlerSendsTheBlankPictureWhereNoPhotoIsStored()
        Dim answer As Answer = site.SignedIn(site.AdminID, "Administrator").Get("/PhotoHandler.ashx?StudentID=NOBODY&Size=M")
        Assert.Equal(200, answer.Status)
        Assert.Equal("image/jpeg", answer.ContentType)
        ' The bytes must equal the blank picture in the repository, because no photo is stored for
        ' the student.
        Assert.Equal(File.ReadAllBytes(Path.Combine(site.Repo, "ASP", "src", "images", "nophoto.jpg")), answer.Bytes)
    End Sub

    <Fact>
    Public Sub ClassDetailsShowsOnlyTheLastFoundStudent()
        Dim id As String = "CD" & DateTime.Now.Ticks.ToString().Substring(10)
        ' Only the first student is enrolled in the new class for TE001. The second student exists
        ' but is not registered for the term.
        site.Sql("INSERT INTO velveria.ClassCategory (CategoryID, SchoolID) VALUES (@p0, 'SCH01');" &
                 "INSERT INTO velveria.Classes (ClassID, SchoolID, ClassName, CategoryID) VALUES (@p0, 'SCH01', @p1, @p0);" &
                 "INSERT INTO pupil.Students (StudentID, SchoolID, Surname, FirstName) VALUES (@p0, 'SCH01', 'Owusu', 'Kofi'), (@p2, 'SCH01', 'Asante', 'Efua');" &
                 "INSERT INTO velveria.StudentClasses (StudentID, SchoolID, ClassID, TermID) VALUES (@p0, 'SCH01', @p0, 'TE001')", id, "Form " & id, id & "N")
        Try
            For Each url In {"/myRecords/Classes/ClassDetails.aspx", "/myTeacher/Classes/ClassDetails.aspx"}
                Dim b As Browser = site.SignedIn(site.AdminID, "Administrator")
                ' Looking up an unknown id first checks the not-found message.
                Dim page As Answer = b.Post(b.Get(url), New Dictionary(Of String, String) From {{"txtStudentID", "NO" & id}, {"btnFind", "Find"}})
                Assert.Contains("StudentID could Not be found", page.Body)
                page = b.Post(page, New Dictionary(Of String, String) From {{"txtStudentID", id}, {"btnFind", "Find"}})
                Assert.Contains("Form " & id, page.Body)
                ' A found student must show the class without the page's system-message block.
                Assert.DoesNotContain("<dl id=""system-message"">", page.Body)
                page = b.Post(page, New Dictionary(Of String, String) From {{"txtStudentID", id & "N"}, {"btnFind", "Find"}})
                Assert.Contains("This Student has not registered for current term", page.Body)
                ' The class of the earlier search must be gone once a student without a class is
                ' found.
                Assert.DoesNotContain("Form " & id, page.Body)
            Next
        Finally
            site.Sql("DELETE FROM velveria.StudentClasses WHERE StudentID = @p0; DELETE FROM pupil.Students WHERE StudentID IN (@p0, @p1);" &
                     "DELETE FROM velveria.Classes WHERE ClassID = @p0; DELETE FROM velveria.ClassCategory WHERE CategoryID = @p0", id, id & "N")
        End Try
    End Sub

    <Fact>
    Public Sub AssessmentHistoryDeletesTheTickedStudentsMarksOfTheSelectedClassOnly()
        Dim id As String = "AH" & DateTime.Now.Ticks.ToString().Substring(10)
        Dim classA As String = id & "A", classB As String = id & "B"
        ' The student has a mark in both classes, but the subject is linked to class A only.
        site.Sql("insert into velveria.classes (classid, schoolid, classname) values (@p1, 'SCH01', @p1), (@p2, 'SCH01', @p2);" &
                 "insert into velveria.subjects (subjectid, schoolid, subjectname) values (@p0, 'SCH01', 'History');" &
                 "insert into velveria.classsubject (classsubjid, schoolid, classid, subjectid) values (@p0, 'SCH01', @p1, @p0);" &
                 "insert into velveria.classassessmentsummary (schoolid, studentid, termid, classid, subjectid, totalmarks) values ('SCH01', @p0, 'TE001', @p1, @p0, 60);" &
                 "insert into velveria.classassessments (assessmentid, schoolid, studentid, examtypeid, classid, subjectid, termid, mark) values " &
                 "(@p1, 'SCH01', @p0, 'EX', @p1, @p0, 'TE001', 60), (@p2, 'SCH01', @p0, 'EX', @p2, @p0, 'TE001', 70)", id, classA, classB)
        Try
            Dim b As Browser = site.SignedIn(site.AdminID, "Administrator")
            Dim page As Answer = b.Get("/myRecords/Classes/AssesHist.aspx")
            ' The class is posted on its own first, so the page can fill the subject list for it
            ' before the subject is chosen.
            page = b.Post(page, New Dictionary(Of String, String) From {{"dopClass", classA}})
            page = b.Post(page, New Dictionary(Of String, String) From {{"dopClass", classA}, {"dopSubject", id}, {"btnSubmit", "Submit"}})
            ' Ticking the student and saving deletes that student's marks for the selected class
            ' and subject.
            b.Post(page, New Dictionary(Of String, String) From {{"dopClass", classA}, {"dopSubject", id}, {"chkSelect", "on"}, {"btnSave", "Save All"}})
            Dim left As DataTable = site.Sql("select classid from velveria.classassessments where studentid = @p0", id)
            ' Only the class B mark may remain.
            Assert.Equal({classB}, left.Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString()))
        Finally
            site.Sql("delete from velveria.classassessments where studentid = @p0; delete from velveria.classassessmentsummary where studentid = @p0;" &
                     "delete from velveria.classsubject where classsubjid = @p0; delete from velveria.subjects where subjectid = @p0;" &
                     "delete from velveria.classes where classid in (@p1, @p2)", id, classA, classB)
        End Try
    End Sub

    <Fact>
    Public Sub TeachersRemarkLinksKeepThePostedTermInsideTheLink()
        Dim id As String = "TR" & DateTime.Now.Ticks.ToString().Substring(10)
        ' The administrator is made the class teacher for TE001, so the remarks page offers the
        ' class.
        site.Sql("INSERT INTO velveria.Classes (ClassID, SchoolID, ClassName) VALUES (@p0, 'SCH01', @p0);" &
                 "INSERT INTO velveria.ClassesTeacherHistory (ClassID, SchoolID, TermID, TeacherID) VALUES (@p0, 'SCH01', 'TE001', @p1);" &
                 "INSERT INTO pupil.Students (StudentID, SchoolID, Surname, FirstName) VALUES (@p0, 'SCH01', 'Adjei', 'Kwame');" &
                 "INSERT INTO velveria.StudentClasses (StudentID, SchoolID, ClassID, TermID) VALUES (@p0, 'SCH01', @p0, 'TE001')", id, site.AdminID)
        Try
            Dim b As Browser = site.SignedIn(site.AdminID, "Administrator")
            Dim page As Answer = b.Get("/myTeacher/Remarks/Default.aspx")
            ' The posted term id contains a double quote.
            page = b.Post(page, New Dictionary(Of String, String) From {{"dopClass", id}, {"hdnTermID", "TE""1"}, {"btnSubmit", "Submit"}})
            ' The quote appears as &quot; inside the href, so it stays part of the TeID value and
            ' does not end the attribute.
            Assert.Contains("&TeID=TE&quot;1&Cl=" & id & """>Change</a>", page.Body)
        Finally
            site.Sql("DELETE FROM velveria.StudentClasses WHERE StudentID = @p0; DELETE FROM pupil.Students WHERE StudentID = @p0;" &
                     "DELETE FROM velveria.ClassesTeacherHistory WHERE ClassID = @p0; DELETE FROM velveria.Classes WHERE ClassID = @p0", id)
        End Try
    End Sub

    <Fact>
    Public Sub SavingAfterDeletingTheIncomeTypeBeingEditedAddsItAnew()
        Dim id As String = "XT" & DateTime.Now.Ticks.ToString().Substring(10)
        site.Sql("insert into velveria.fundincometypes (typeid, schoolid, type) values (@p0, 'SCH01', 'Donations')", id)
        Try
            Dim b As Browser = site.SignedIn(site.AdminID, "Administrator")
            Dim page As Answer = b.Get("/myFund/Setups/IncomeTypes.aspx?ID=" & id)
            ' The row's Delete link posts back through __doPostBack, which names it in the form's __EVENTTARGET.
            Dim delete As String = Regex.Match(page.Body, id & "</td>.*?__doPostBack\((?:'|&#39;)([^'&]*)", RegexOptions.Singleline).Groups(1).Value
            page = b.PostBack(page, delete, New Dictionary(Of String, String))
            ' The save is posted on the page whose edited type has just been deleted.
            Dim saved As Answer = b.Post(page, New Dictionary(Of String, String) From {{"txtType", "Donations " & id}, {"btnSave", "Save"}})
            Assert.Equal(200, saved.Status)
            ' Exactly one row with the new type text must exist afterwards.
            Assert.Equal(1, site.Sql("select typeid from velveria.fundincometypes where schoolid = 'SCH01' and type = @p0", "Donations " & id).Rows.Count)
        Finally
            ' The cleanup matches by id or by new text, so it removes the seeded row as well as
            ' any row the save added.
            site.Sql("delete from velveria.fundincometypes where schoolid = 'SCH01' and (typeid = @p0 or type = @p1)", id, "Donations " & id)
        End Try
    End Sub

    <Fact>
    Public Sub StudentSearchWithNoMatchLeavesNoEarlierRows()
        Dim id As String = "SS" & DateTime.Now.Ticks.ToString().Substring(10)
        site.Sql("INSERT INTO pupil.Students (StudentID, SchoolID, Surname, FirstName) VALUES (@p0, 'SCH01', 'Mensah', 'Ama')", id)
        Try
            For Each url In {"/myAdministrator/Users/Search.aspx", "/myTeacher/Classes/Search.aspx", "/myHead/Search.aspx",
                             "/myCashier/Search.aspx", "/myFinance/Students/Search.aspx", "/myRecords/Students/Search.aspx"}
                ' Each search page gets a fresh signed-in browser, so a grid left from another
                ' page cannot show up.
                Dim b As Browser = site.SignedIn(site.AdminID, "Administrator")
                Dim page As Answer = b.Post(b.Get(url), New Dictionary(Of String, String) From {{"txtStudentID", id}, {"btnFind", "Find"}})
                Assert.Contains(id, page.Body)
                page = b.Post(page, New Dictionary(Of String, String) From {{"txtStudentID", "NOSUCHSTUDENT"}, {"btnFind", "Find"}})
                ' A search with no match must clear the rows of the earlier search. The message
                ' names the page that still shows them.
                Assert.True(Not page.Body.Contains(id), url & " still lists the earlier search's student")
            Next
        Finally
            site.Sql("DELETE FROM pupil.Students WHERE StudentID = @p0", id)
        End Try
    End Sub

    <Fact>
    Public Sub IDFormatWithAWordForItsLengthIsNotSaved()
        Dim id As String = "IF" & DateTime.Now.Ticks.ToString().Substring(10)
        Try
            Dim b As Browser = site.SignedIn(site.AdminID, "Administrator")
            b.Post(b.Get("/myAdministrator/Setups/IDForm.aspx"), New Dictionary(Of String, String) From {
                {"dopIDType", "staff"}, {"txtIDForm", id}, {"txtIDLength", "six"}, {"btnSave", "Save"}})
            Assert.Equal(0, site.Sql("select idlength from velveria.idformat where idformat = @p0", id).Rows.Count)
        Finally
            site.Sql("delete from velveria.idformat where idformat = @p0", id)
        End Try
    End Sub

    <Fact>
    Public Sub ReversingAReceiptAuditsEachOfItsPayments()
        Dim id As String = "RV" & DateTime.Now.Ticks.ToString().Substring(10)
        ' Both payments share one receipt number, so reversing the receipt has to cover both.
        site.Sql("INSERT INTO pupil.Students (StudentID, SchoolID, Surname, FirstName) VALUES (@p0, 'SCH01', 'Boateng', 'Yaw');" &
                 "INSERT INTO myfinance.fundpayment (paymentid, studentid, schoolid, termid, amount, payee, paymentas, paymenttype, paymentdate, receiptno, cashierid, balance) VALUES " &
                 "(@p1, @p0, 'SCH01', 'TE001', 20, 'Yaw', 'Sports', 'Cash', '2026-09-10', @p0, 'C1', 0), (@p2, @p0, 'SCH01', 'TE001', 30, 'Yaw', 'Library', 'Cash', '2026-09-10', @p0, 'C1', 0)",
                 id, id & "A", id & "B")
        Try
            Dim b As Browser = site.SignedIn(site.AdminID, "Administrator")
            Dim page As Answer = b.Post(b.Get("/myFund/Students/Reverse.aspx"), New Dictionary(Of String, String) From {{"txtReceiptNo", id}, {"btnFindReceipt", "Find"}})
            ' The row's reverse link posts back through __doPostBack, which names it in the form's __EVENTTARGET.
            Dim reverse As String = Regex.Match(page.Body, "__doPostBack\((?:'|&#39;)([^'&]*lbtnDelete)").Groups(1).Value
            ' An empty name means the receipt's row was not listed with a reverse link.
            Assert.NotEqual("", reverse)
            ' The postback also sends the student and receipt fields the page reads when it
            ' reverses.
            b.PostBack(page, reverse, New Dictionary(Of String, String) From {{"txtStudentID", id}, {"txtReceiptNo", id}})
            Assert.Equal(0, site.Sql("select paymentid from myfinance.fundpayment where receiptno = @p0", id).Rows.Count)
            ' Both payments must be in the audit table, ordered by id so the A payment comes
            ' before the B payment.
            Assert.Equal({id & "A", id & "B"}, site.Sql("select paymentid from myfinance.fundaudit where receiptno = @p0 order by paymentid", id).Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString()))
        Finally
            site.Sql("delete from myfinance.fundaudit where receiptno = @p0; delete from myfinance.fundpayment where receiptno = @p0; delete from pupil.Students where StudentID = @p0", id)
        End Try
    End Sub

    <Fact>
    Public Sub GradeAndScoreTypeFormsSaveNothingWhereAMarkOrPercentageIsNoNumber()
        Dim id As String = "GS" & DateTime.Now.Ticks.ToString().Substring(10)
        site.Sql("insert into velveria.classgroups (groupid, schoolid, description) values (@p0, 'SCH01', @p0)", id)
        Try
            Dim b As Browser = site.SignedIn(site.AdminID, "Administrator")
            Dim page As Answer = b.Post(b.Get("/myAdministrator/Setups/GradingSys.aspx"), New Dictionary(Of String, String) From {
                {"dopClassGroup", id}, {"txtMarksFrom", ""}, {"txtMarksTo", "49"}, {"txtGrade", "F"}, {"txtPoints", "9"}, {"txtRemark", "Fail"}, {"btnSave", "Save"}})
            Assert.Equal(200, page.Status)
            page = b.Post(b.Get("/myAdministrator/Setups/ScoreType.aspx"), New Dictionary(Of String, String) From {
                {"dopClassGroup", id}, {"txtScoreType", "Class Test"}, {"txtPercentage", "ten"}, {"txtSIndex", "1"}, {"btnSave", "Save"}})
            Assert.Equal(200, page.Status)
            ' UNION ALL counts rows from both tables in one query, so one zero covers both forms.
            Assert.Equal(0, site.Sql("select gradeid from velveria.gradingsystem where classgroupid = @p0 union all select scoretypeid from velveria.scoretypes where classgroupid = @p0", id).Rows.Count)
        Finally
            site.Sql("delete from velveria.gradingsystem where classgroupid = @p0; delete from velveria.scoretypes where classgroupid = @p0;" &
                     "delete from velveria.classgroups where groupid = @p0", id)
        End Try
    End Sub

    <Fact>
    Public Sub GuardianTemplateWithNoColumnsSetUpSaysItWasNotLoaded()
        ' The guardian import setup is kept and then deleted, so the template has no columns to
        ' load.
        Dim setup As DataTable = site.Sql("select columns from velveria.importsetup where schoolid = 'SCH01' and tablename = 'pupil.Guardian'")
        site.Sql("delete from velveria.importsetup where schoolid = 'SCH01' and tablename = 'pupil.Guardian'")
        Try
            Dim b As Browser = site.SignedIn(site.AdminID, "Administrator")
            ' The download link is posted back by its full generated name.
            Dim page As Answer = b.PostBack(b.Get("/myAdministrator/Tools/Imports/Guard.aspx"), "ctl00$mainContent$ltbnDownload", New Dictionary(Of String, String))
            Assert.Equal(200, page.Status)
            Assert.Contains("Template not loaded!", page.Body)
        Finally
            ' Each saved setup row is inserted again. If there was none at the start, none is
            ' restored.
            For Each row As DataRow In setup.Rows
                site.Sql("insert into velveria.importsetup (schoolid, tablename, columns) values ('SCH01', 'pupil.Guardian', @p0)", row(0))
            Next
        End Try
    End Sub
End Class
