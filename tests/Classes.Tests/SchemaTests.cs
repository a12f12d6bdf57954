using System;
using System.Configuration;
using System.Data;
using System.Data.SqlClient;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Security.Principal;
using System.Web;
using System.Web.SessionState;
using Microsoft.Practices.EnterpriseLibrary.Data;
using VelveRia.Classes.Data.Library;
using VelveRia.Classes.Data.Logic.iLibrary;
using VelveRia.Classes.Logic.Fund;
using VelveRia.Classes.Reports;
using VelveRia.Classes.Utilities;
using Fees = VelveRia.Classes.Utilities.FeesSetupManager.FeesSetupManager;
using Xunit;
using School = VelveRia.Classes.Data.School;

namespace Classes.Tests
{
    /// <summary>
    /// The school database (VelveRia.Classes/Database) behind the SQL Server stand-in, as build.sh test starts
    /// them (port SQLSERVER_PORT, 1433), reached through the 004 data classes. The rows the tests write have IDs
    /// starting with ZT and are removed before and after.
    /// </summary>
    public sealed class SchoolDatabase : IDisposable
    {
        const string Cleanup = @"
delete from myfinance.feespayment where paymentid like 'ZT%';
delete from velveria.studentclasses where studentid like 'ZT%';
delete from velveria.assessment where assessment_id like 'ZT%';
delete from velveria.feessetup where feesid like 'ZT%' or classid like 'ZT%';
delete from velveria.feesitems where feesitemid like 'ZT%';
delete from myfinance.additionalstudentfees where studentid like 'ZT%';
delete from velveria.classsubject where classid like 'ZT%';
delete from velveria.subjects where subjectid like 'ZT%';
delete from velveria.classes where classid like 'ZT%';
delete from pupil.students where studentid like 'ZT%';
delete from myfinance.banks where bankid like 'ZT%';
delete from ilibrary.members where memberid like 'ZT%';
delete from ilibrary.bibliocopy where barcodenm like 'ZT%';
delete from ilibrary.biblio where bibid like 'ZT%';
delete from ilibrary.checkoutpriv where checkid like 'ZT%';
delete from myaccount.academichistory where personid like 'ZT%';
delete from velveria.religion where religion like 'ZT%';
delete from velveria.fundsetup where termid like 'ZT%';
delete from velveria.term where termid like 'ZT%';
delete from velveria.permitsetup where schoolid like 'ZT%';
delete from velveria.users where userid like 'ZT%'";

        public SchoolDatabase()
        {
            string port = Environment.GetEnvironmentVariable("SQLSERVER_PORT") ?? "1433";
            // Pooled: under Mono each new connection leaves a timer behind, and many live timers can hang the runner
            // when it unloads the test domain.
            ConfigurationManager.ConnectionStrings["VelveRiaConn"].ConnectionString =
                "Data Source=127.0.0.1," + port + ";Initial Catalog=velveria;User ID=sa;Password=sa";
            Execute(Cleanup);
        }

        public void Execute(string sql)
        {
            using (var connection = new SqlConnection(ConfigurationManager.ConnectionStrings["VelveRiaConn"].ConnectionString))
            {
                connection.Open();
                new SqlCommand(sql, connection).ExecuteNonQuery();
            }
        }

        /// <summary>
        /// A request, with its session, signed in as a user of the school, for the classes that take the school from
        /// the signed-in user (GetUser). The first request installs ASP.NET's configuration, which finds no web.config
        /// here, so the test's own configuration is put back.
        /// </summary>
        public void SignIn(string userID, string schoolID)
        {
            new School.Users { UserID = userID, SchoolID = schoolID }.Insert();
            FieldInfo configSystem = typeof(ConfigurationManager).GetField("configSystem", BindingFlags.NonPublic | BindingFlags.Static);
            object config = configSystem.GetValue(null);
            HttpContext.Current = new HttpContext(new HttpRequest("", "http://localhost/", ""), new HttpResponse(TextWriter.Null));
            configSystem.SetValue(null, config);
            HttpContext.Current.User = new GenericPrincipal(new GenericIdentity(userID), new string[0]);
            SessionStateUtility.AddHttpSessionStateToContext(HttpContext.Current, new HttpSessionStateContainer("", new SessionStateItemCollection(), null, 20, true, HttpCookieMode.UseCookies, SessionStateMode.InProc, false));
        }

        public void Dispose()
        {
            Execute(Cleanup);
            SqlConnection.ClearAllPools();
        }
    }

    public class SchemaTests : IClassFixture<SchoolDatabase>, IDisposable
    {
        private readonly SchoolDatabase db;

        public SchemaTests(SchoolDatabase db)
        {
            this.db = db;
        }

        public void Dispose()
        {
            HttpContext.Current = null;
        }

        [Fact]
        public void InsertOfAnIdentityTableGivesTheNewID()
        {
            var first = new School.Religion { ReligionProperty = "ZT one", SortOrder = 8 };
            first.Insert();
            var second = new School.Religion { ReligionProperty = "ZT two", SortOrder = 9 };
            second.Insert();

            Assert.Equal(first.Id + 1, second.Id);
            Assert.Equal("ZT two", School.Religion.Get(second.Id.Value).ReligionProperty);
        }

        [Fact]
        public void RowsOfEachSchemaAreWrittenReadUpdatedAndDeleted()
        {
            // pupil
            new School.Students { StudentID = "ZT100", SchoolID = "SCH01", Surname = "Mensah", FirstName = "Ama",
                Gender = "Female", Dob = new DateTime(2010, 3, 4), Graduated = false }.Insert();
            var student = School.Students.Get("zt100", "sch01");
            Assert.Equal(new DateTime(2010, 3, 4), student.Dob);
            student.OtherName = "Adjoa";
            student.Update();
            Assert.Equal("Adjoa", School.Students.Get("ZT100", "SCH01").OtherName);

            // myfinance
            new School.Banks { BankID = "ZTB1", SchoolID = "SCH01", BankName = "First Bank", Tel = "0302" }.Insert();
            var bank = School.Banks.Get("ZTB1", "SCH01");
            bank.BankName = "Second Bank";
            bank.Update();
            Assert.Equal("Second Bank", School.Banks.Get("ZTB1", "SCH01").BankName);

            // ilibrary
            new Members { MemberID = "ZTM1", MemberType = "Students", FirstName = "Kofi", LastName = "Owusu", IsApproved = true }.Insert();
            var member = Members.Get("ZTM1");
            member.IsApproved = false;
            member.Update();
            Assert.False(Members.Get("ZTM1").IsApproved);

            // myaccount
            new School.AcademicHistory { SchoolID = "SCH01", PersonID = "ZTP1", GPA = 3.5, Timestamp = new DateTime(2024, 5, 6) }.Insert();
            Assert.Equal(3.5, School.AcademicHistory.Get("SCH01", "ZTP1").GPA);

            School.Banks.Delete("ZTB1", "SCH01");
            Assert.Throws<ApplicationException>(() => School.Banks.Get("ZTB1", "SCH01"));
        }

        /// <summary>The pages update first and insert when the update throws: an update must count its rows.</summary>
        [Fact]
        public void UpdateOfAMissingRowThrows()
        {
            var bank = new School.Banks { BankID = "ZTB9", SchoolID = "SCH01", BankName = "Nowhere" };
            Assert.Throws<DBConcurrencyException>(() => bank.Update());
            bank.Insert();
            bank.Update();
        }

        [Fact]
        public void SearchIgnoresNullCriteriaAndMatchesTextWithoutCase()
        {
            new School.Students { StudentID = "ZT201", SchoolID = "SCH01", Surname = "Boateng", FirstName = "Esi", Gender = "Female" }.Insert();
            new School.Students { StudentID = "ZT202", SchoolID = "SCH01", Surname = "Boateng", FirstName = "Yaw", Gender = "Male" }.Insert();

            var both = School.Students.Search(new School.Students { SchoolID = "SCH01", Surname = "boateng" });
            var male = School.Students.Search(new School.Students { SchoolID = "SCH01", Surname = "BOATENG", Gender = "Male" });

            Assert.Equal(new[] { "ZT201", "ZT202" }, both.Select(s => s.StudentID).OrderBy(s => s));
            Assert.Equal("ZT202", Assert.Single(male).StudentID);
            Assert.Contains(School.Students.Search(), s => s.StudentID == "ZT201");
        }

        /// <summary>
        /// A current balance: the class's day fees for the current term less what the student paid, in the
        /// columns of the Reports DataSet's rptCurrentBalance table, with the school's header. The reports are
        /// called as eReports calls them (named parameters; eReports itself needs a signed-in request).
        /// </summary>
        [Fact]
        public void CurrentBalanceReportComputesWhatTheStudentOwes()
        {
            var term = School.Term.Search(new School.Term { SchoolID = "SCH01", IsCurrent = true }).Single();
            new School.Classes { ClassID = "ZTC1", SchoolID = "SCH01", ClassName = "Form ZT" }.Insert();
            new School.FeesSetup { FeesID = "ZTF1", SchoolID = "SCH01", FeesItemID = "FI1", TermID = term.TermID, ClassID = "ZTC1",
                Boarding = false, Amount = 400 }.Insert();
            new School.FeesSetup { FeesID = "ZTF2", SchoolID = "SCH01", FeesItemID = "FI2", TermID = term.TermID, ClassID = "ZTC1",
                Boarding = true, Amount = 900 }.Insert();
            new School.Students { StudentID = "ZT300", SchoolID = "SCH01", Surname = "Asante", FirstName = "Kwame", Gender = "Male" }.Insert();
            new School.StudentClasses { StudentID = "ZT300", SchoolID = "SCH01", ClassID = "ZTC1", TermID = term.TermID,
                DateAssigned = DateTime.Today }.Insert();
            new School.FeesPayment { PaymentID = "ZTP1", StudentID = "ZT300", SchoolID = "SCH01", TermID = term.TermID, Amount = 150,
                PaymentDate = DateTime.Now, ReceiptNo = "ZTR1", Credit = true }.Insert();

            var data = DatabaseFactory.CreateDatabase();
            var report = new DataSet();
            var schoolInfo = data.GetStoredProcCommand("[velveRia].[rptSchoolInfo]");
            data.AddInParameter(schoolInfo, "SchoolID", DbType.String, "SCH01");
            data.LoadDataSet(schoolInfo, report, "rptSchoolInfo");
            var balance = data.GetStoredProcCommand("[velveRia].[rptCurrentBalance]");
            data.AddInParameter(balance, "SchoolID", DbType.String, "SCH01");
            data.AddInParameter(balance, "ClassID", DbType.String, null);
            data.AddInParameter(balance, "StudentID", DbType.String, "ZT300");
            data.AddInParameter(balance, "Boarding", DbType.String, null);
            data.LoadDataSet(balance, report, "rptCurrentBalance");

            Assert.Equal("Sample Secondary School", report.Tables["rptSchoolInfo"].Rows[0]["Name"]);
            DataRow row = Assert.Single(report.Tables["rptCurrentBalance"].Rows.Cast<DataRow>());
            foreach (string column in new[] { "StudentID", "SchoolID", "StudentName", "ClassID", "ClassName", "TermName", "BalBF",
                "ADDFees", "TermFees", "ScholarshipAmount", "TotalPmmts", "TermFeesLessSch", "TotalTermFees", "CurrentBalance",
                "DayBoarding", "AcademicYear" })
                Assert.True(report.Tables["rptCurrentBalance"].Columns.Contains(column), column);
            Assert.Equal("Asante, Kwame", row["StudentName"]);
            Assert.Equal("Day", row["DayBoarding"]);
            Assert.Equal(400.0, Convert.ToDouble(row["TermFees"]));
            Assert.Equal(150.0, Convert.ToDouble(row["TotalPmmts"]));
            Assert.Equal(250.0, Convert.ToDouble(row["CurrentBalance"]));
        }

        /// <summary>
        /// The library's checkout rule, as the member page asks it before a checkout. The limit is per member type
        /// and material while the count takes every copy the member has out, so the count can pass the limit.
        /// </summary>
        [Fact]
        public void CheckoutLimitIsReachedAtOrAboveTheMembersCheckouts()
        {
            new Members { MemberID = "ZTM5", MemberType = "ZTT", FirstName = "Abena", LastName = "Ofori", IsApproved = true }.Insert();
            new Biblio { BibID = "ZTBIB5", MediaID = "ZTMD", Title = "Things Fall Apart" }.Insert();
            new CheckoutPriv { CheckID = "ZTT", TypeID = "ZTMD", ChkLimit = 2, RenLimit = 1 }.Insert();
            var shelving = new Shelving();

            Assert.False(shelving.maxCheckoutReached("ZTM5", "ZTBIB5"));
            for (int copy = 1; copy <= 3; copy++)
            {
                new BiblioCopy { BarcodeNm = "ZTC5" + copy, BibID = "ZTBIB5", CopyID = copy, StatusCode = "out", MemberID = "ZTM5" }.Insert();
                Assert.Equal(copy >= 2, shelving.maxCheckoutReached("ZTM5", "ZTBIB5"));
            }
        }

        /// <summary>
        /// The fund setup page saves the term's fund items in place of those stored. A save that fails on an item
        /// (here an amount that does not parse) leaves the stored items as they were.
        /// </summary>
        [Fact]
        public void FundSaveThatFailsKeepsTheTermsStoredItems()
        {
            db.SignIn("ZTU1", "SCH01");
            Func<string[]> stored = () => School.FundSetup.Search(new School.FundSetup { SchoolID = "SCH01", TermID = "ZTT1" })
                .Select(f => f.FeesItemID).OrderBy(f => f).ToArray();
            FundManager.setFeesItemColumns();
            FundManager.addToFeeslist("ZTF1", "Sports", "5");
            Assert.True(FundManager.save("ZTT1"));

            FundManager.setFeesItemColumns();
            FundManager.addToFeeslist("ZTF2", "Library", "7");
            FundManager.feesItemsList.Rows.Add("ZTF3", "Clinic", "seven");
            Assert.False(FundManager.save("ZTT1"));
            Assert.Equal(new[] { "ZTF1" }, stored());

            FundManager.feesItemsList.Rows.RemoveAt(1);
            Assert.True(FundManager.save("ZTT1"));
            Assert.Equal(new[] { "ZTF2" }, stored());
        }

        /// <summary>The marks helper's update saves the new marks of the student's assessment.</summary>
        [Fact]
        public void MarksUpdateSavesTheNewMarks()
        {
            db.Execute("insert into velveria.assessment (assessment_id, student_id, school_id, courseid, termid, marks) values ('ZTA1', 'ZT801', 'SCH01', 'ZTM1', 'TE001', 40)");
            Type helper = typeof(VelveRia.Classes.Utilities.Services.DataUtil).Assembly.GetType("VelveRia.Classes.Utilities.Services.clsHelper");
            helper.GetMethod("PerformUpdate").Invoke(Activator.CreateInstance(helper), new object[] { 75m, "ZT801", "TE001", "SCH01", "ZTM1", "ZTA1" });
            Assert.Equal(75m, School.Assessment.Get("ZTA1", "ZT801", "SCH01", "ZTM1", "TE001").Marks);
        }

        /// <summary>The report page's permitted-students report for one class lists that class's students only.</summary>
        [Fact]
        public void PermitReportListsTheGivenClassOnly()
        {
            db.SignIn("ZTU2", "ZTS1");
            db.Execute("insert into velveria.term (termid, schoolid, yearid, iscurrent) values ('ZTT2', 'ZTS1', 'ZTY2', true);" +
                "insert into velveria.permitsetup (schoolid, percentage) values ('ZTS1', 50)");
            foreach (string id in new[] { "ZT701", "ZT702" })
            {
                new School.Students { StudentID = id, SchoolID = "ZTS1", Surname = "Darko", FirstName = "Efua", Gender = "Female" }.Insert();
                new School.StudentClasses { StudentID = id, SchoolID = "ZTS1", ClassID = "ZTC" + id, TermID = "ZTT2",
                    DateAssigned = DateTime.Today }.Insert();
            }

            DataTable permitted = new eReports().rptPermitStudents("ZTCZT701", null, true).Tables["rptPermitStudents"];

            Assert.Equal("ZT701", Assert.Single(permitted.Rows.Cast<DataRow>())["StudentID"]);
        }

        /// <summary>
        /// The fees setup page's save in edit mode replaces the stored fees of the listed class. A save whose insert
        /// is refused (a fee item no longer in the school's fee items, under a foreign key the test adds) keeps the
        /// stored fees; a save of two fee items stores both.
        /// </summary>
        [Fact]
        public void FeesSetupEditThatFailsKeepsTheClassesStoredFees()
        {
            db.SignIn("ZTU3", "SCH01");
            db.Execute("insert into velveria.feesitems (feesitemid, schoolid, itemname) values ('ZTI1', 'SCH01', 'Tuition'), ('ZTI2', 'SCH01', 'Books');" +
                "alter table velveria.feessetup add constraint zt_feesitem foreign key (feesitemid, schoolid) references velveria.feesitems (feesitemid, schoolid) not valid");
            try
            {
                Func<string[]> stored = () => School.FeesSetup.Search(new School.FeesSetup { SchoolID = "SCH01", TermID = "ZTT3", ClassID = "ZTC3" })
                    .Select(f => f.FeesItemID).OrderBy(f => f).ToArray();
                Fees.setFeesItemColumns();
                Fees.setclassItemColumns();
                Fees.addToClasslist("ZTY3", "Term ZT", "Form ZT", false, "ZTT3", "ZTC3");
                Fees.addToFeeslist("ZTI1", "Tuition", "100");
                Fees.Mode = Fees.SaveMode.Add;
                Assert.True(Fees.save());

                Fees.setFeesItemColumns();
                Fees.addToFeeslist("ZTI2", "Books", "20");
                Fees.addToFeeslist("ZTI9", "Gone", "5");
                Fees.Mode = Fees.SaveMode.Edit;
                Assert.False(Fees.save());
                Assert.Equal(new[] { "ZTI1" }, stored());

                Fees.RemoveFeesItem(1);
                Fees.addToFeeslist("ZTI1", "Tuition", "90");
                Assert.True(Fees.save());
                Assert.Equal(new[] { "ZTI1", "ZTI2" }, stored());
            }
            finally
            {
                db.Execute("alter table velveria.feessetup drop constraint zt_feesitem");
            }
        }

        /// <summary>
        /// The student bill's additional fees in edit mode replace the student's stored ones for the term. A save
        /// whose inserts are refused (a student not in the students table, under a foreign key the test adds) keeps
        /// them; once the student is there, a save of two items stores both.
        /// </summary>
        [Fact]
        public void AdditionalFeesEditThatFailsKeepsTheStudentsStoredFees()
        {
            db.SignIn("ZTU4", "SCH01");
            db.Execute("insert into myfinance.additionalstudentfees (addfeesid, studentid, schoolid, termid, amount, itemname, credit) values ('ZTA1', 'ZT401', 'SCH01', 'ZTT4', 30, 'Bus', false);" +
                "alter table myfinance.additionalstudentfees add constraint zt_student foreign key (studentid, schoolid) references pupil.students (studentid, schoolid) not valid");
            try
            {
                Func<string[]> stored = () => School.AdditionalStudentFees.Search(new School.AdditionalStudentFees { SchoolID = "SCH01", TermID = "ZTT4", StudentID = "ZT401" })
                    .Select(f => f.ItemName).OrderBy(f => f).ToArray();
                Fees.TermID = "ZTT4";
                Fees.StudentID = "ZT401";
                Fees.setFeesItemColumns();
                Fees.addToFeeslist("Lunch", "40");
                Fees.addToFeeslist("Trip", "15");
                Fees.Mode = Fees.SaveMode.Edit;
                Assert.False(Fees.saveAdditionalFees());
                Assert.Equal(new[] { "Bus" }, stored());

                db.Execute("insert into pupil.students (studentid, schoolid, surname, firstname) values ('ZT401', 'SCH01', 'Ofori', 'Yaa')");
                Assert.True(Fees.saveAdditionalFees());
                Assert.Equal(new[] { "Lunch", "Trip" }, stored());
            }
            finally
            {
                db.Execute("alter table myfinance.additionalstudentfees drop constraint zt_student");
            }
        }

        /// <summary>
        /// The class subjects page copies one class's subjects onto another in place of its own. A copy whose insert
        /// is refused (a subject no longer in the school's subjects, under a foreign key the test adds) throws and
        /// keeps the target's subjects; a copy of two subjects stores both.
        /// </summary>
        [Fact]
        public void ClassSubjectsCopyThatFailsThrowsAndKeepsTheTargetsSubjects()
        {
            db.SignIn("ZTU5", "SCH01");
            db.Execute("insert into velveria.subjects (subjectid, schoolid, subjectname) values ('ZTS1', 'SCH01', 'Maths'), ('ZTS3', 'SCH01', 'Music');" +
                "insert into velveria.classsubject (classsubjid, schoolid, classid, subjectid) values ('ZTCS1', 'SCH01', 'ZTC5', 'ZTS1'), ('ZTCS2', 'SCH01', 'ZTC5', 'ZTS2'), ('ZTCS3', 'SCH01', 'ZTC6', 'ZTS3');" +
                "alter table velveria.classsubject add constraint zt_subject foreign key (subjectid, schoolid) references velveria.subjects (subjectid, schoolid) not valid");
            try
            {
                Func<string[]> target = () => School.ClassSubject.Search(new School.ClassSubject { SchoolID = "SCH01", ClassID = "ZTC6" })
                    .Select(c => c.SubjectID).OrderBy(c => c).ToArray();
                Assert.ThrowsAny<Exception>(() => new ClassesManager().saveSameClassSubjects("ZTC5", "ZTC6"));
                Assert.Equal(new[] { "ZTS3" }, target());

                db.Execute("insert into velveria.subjects (subjectid, schoolid, subjectname) values ('ZTS2', 'SCH01', 'English')");
                new ClassesManager().saveSameClassSubjects("ZTC5", "ZTC6");
                Assert.Equal(new[] { "ZTS1", "ZTS2" }, target());
            }
            finally
            {
                db.Execute("alter table velveria.classsubject drop constraint zt_subject");
            }
        }
    }
}
