/*
 * Answers class, mark, attendance and roster queries for the signed-in user's school, which most
 * methods read afresh from GetUser on each call. Most reads pass named parameters to stored
 * procedures through DataUtil. The rest build SQL text and pass their values through EscapeSql.
 * Writes go through the record classes: saveSameClassSubjects copies one class's subject list to
 * another inside a single transaction, and setClassHistory records each class's teacher for the
 * current term. Several lookups return an empty string, 0.00 or null when nothing is found rather
 * than throwing.
 */
using System;
using System.Data;
using System.Web;
using System.Security.Principal;
using System.Data.SqlClient;

using VelveRia.Classes.Data.School;
using VelveRia.Classes.Utilities.Services;
using VelveRia.Classes.Data;

namespace VelveRia.Classes.Utilities
{
    /// <summary>
    /// Holds no state of its own, so one instance can serve any number of calls. Where a method
    /// needs a school, it takes it from the current user.
    /// </summary>
    public class ClassesManager
    {

        public ClassesManager()
        {
        }

        /// <summary>
        /// Doubles each single quote so the value stays inside its quoted SQL literal; for example,
        /// it's becomes it''s. Null stays null, which concatenates as an empty string.
        /// </summary>
        private static string EscapeSql(string value)
        {
            return value == null ? null : value.Replace("'", "''");
        }

        public bool CanRegister(string StudentID)
        {
            // Registration is allowed by default. The method returns true when the procedure
            // returns no row, or when allow_reg cannot be parsed as a boolean (an empty value
            // makes bool.Parse throw).
            bool Allow = true;
            string SchoolID = new GetUser().SchoolID;
            DataUtil util = new DataUtil();
            string[] fields, values;
            fields = new string[] { "@SchoolID", "@StudentID" };
            values = new string[] { SchoolID, StudentID };

            DataTable table = util.fetchData("velveria.getStdStatus", fields, values);

            if(table.Rows.Count> 0)
            {
                try
                {
                    // Only the first returned row is checked. A false flag shows an alert naming
                    // the student and the status, and blocks registration.
                    if (!bool.Parse(table.Rows[0]["allow_reg"].ToString()))
                    {
                        Allow = false;
                        Alert.Show("This Student(" + table.Rows[0]["StudentID"].ToString() + ") is in status (" + table.Rows[0]["StatusName"].ToString() + ") which do not allow registrations");
                    }
                }
                catch
                {
                    Allow = true;
                }
            }

            return Allow;
        }

        public string[] getCurrentDormScholraship(string StudentID)
        {
            DataUtil util = new DataUtil();
            // Filters on the student alone and sorts by DateAssigned descending, so row 0 is the
            // latest assignment. ISNULL turns a missing dorm or scholarship into an empty string.
            string sqlS = "Select ISNULL(DormID, '') AS DormID, ISNULL(ScholarshipID, '') AS ScholarshipID," +
                "ClassID from velveria.StudentClasses " +
                " where StudentID='" + EscapeSql(StudentID) + "' ORDER BY DateAssigned DESC";

            DataTable table = util.fetchData(sqlS, true);

            if (table.Rows.Count > 0)
            {
                // The array holds DormID, ScholarshipID and ClassID in that order. Callers get
                // null, not an empty array, when the student has no class record.
                string[] ret = {table.Rows[0]["DormID"].ToString(), table.Rows[0]["ScholarshipID"].ToString(),
                               table.Rows[0]["ClassID"].ToString()};
                return ret;
            }
            else
            {
                return null;
            }
        }

        public DataTable getProgramClasses(string ClassID)
        {
            string schoolID = new GetUser().SchoolID;
            DataUtil db = new DataUtil();

            string[] fields, values;
            fields = new string[] { "@ClassID", "@SchoolID" };
            values = new string[] { ClassID, schoolID };

            // The program ID decides which parameter set the same procedure receives. An empty
            // result calls it with class and school only; otherwise @ProgramID is added.
            string programID = db.fetchSingleValue("[velveria].[ClassProgramID]", fields, values, true).ToString();

            if (String.IsNullOrEmpty(programID))
            {
                return db.fetchData("[velveria].[getProgramClasses]", fields, values);
            }
            else
            {
                string[] lfields, lvalues;
                lfields = new string[] { "@ClassID", "@SchoolID", "@ProgramID" };
                lvalues = new string[] { ClassID, schoolID, programID };

                return db.fetchData("[velveria].[getProgramClasses]", lfields, lvalues);
            }

        }

        public string getSchoolName()
        {
            string schoolID = new GetUser().SchoolID;
            DataUtil db = new DataUtil();

            string[] fields, values;
            fields = new string[] { "@SchoolID" };
            values = new string[] { schoolID };

            return db.fetchSingleValue("[velveRia].[rptSchoolInfo]", fields, values, true).ToString();
        }

        public DataTable getAssessment(string ClassID, string ExamTypeID, string SubjectID, string TermID)
        {
            string schoolID = new GetUser().SchoolID;
            DataUtil db = new DataUtil();

            string[] fields, values;
            fields = new string[] { "@SchoolID", "@ClassID", "@ExamTypeID", "@SubjectID", "@TermID" };
            values = new string[] { schoolID, ClassID, ExamTypeID, SubjectID, TermID };

            return db.fetchData("[velveria].[getAssessment]", fields, values);
        }

        public DataTable getExamTypes(string ClassID)
        {
            DataUtil db = new DataUtil();
            // Walks from the class through its category and class group to the group's exam types.
            // Results are ordered first by the score type's sortIndex and then by the exam type's
            // own sortIndex.
            string sqlS = "select e.ExamTypeID,e.ExamType from velveria.ExamTypes e inner join velveria.ClassGroups g on g.GroupID=e.ClassGroupID " +
                "inner join  velveria.ClassCategory t on t.GroupID=g.GroupID " +
                " inner join velveria.Classes c on c.CategoryID=t.CategoryID " +
                " inner join velveria.ScoreTypes st ON e.ScoreTypeID = st.ScoreTypeID " +
                " where c.ClassID='" + EscapeSql(ClassID) + "' and c.SchoolID = '" + EscapeSql(new GetUser().SchoolID) + "' order By st.sortIndex, e.sortIndex";

            return db.fetchData(sqlS, true);
        }

        public DataTable getGenExams(string termID, string examID)
        {
            string schoolID = new GetUser().SchoolID;
            string sqlS = "Select SchoolID, ExamID, TermID, ExamName, TotalMarks " +
                " from velveria.GenExamSetup " +
                " Where TermID = '" + EscapeSql(termID) + "' And ExamID = '" + EscapeSql(examID) + "' And SchoolID = '" + EscapeSql(schoolID) + "'";

            DataUtil db = new DataUtil();
            return db.fetchData(sqlS, true);
        }

        public DataTable getGenAssessment(string ClassID, string ExamID, string TermID)
        {
            string schoolID = new GetUser().SchoolID;
            DataUtil db = new DataUtil();

            string[] fields, values;
            fields = new string[] { "@SchoolID", "@ClassID", "@ExamID", "@TermID" };
            values = new string[] { schoolID, ClassID, ExamID, TermID };

            return db.fetchData("[velveria].[getGenAssessment]", fields, values);
        }

        public void saveSameClassSubjects(string ClassID, string onClassID)
        {
            string schoolID = new GetUser().SchoolID;
            ClassSubject classSub = new ClassSubject();
            //Get all subjects from the class ClassID
            classSub.SchoolID = schoolID;
            classSub.ClassID = ClassID;

            // The delete and the inserts share one transaction: a failure keeps the target's
            // subjects as they were and is passed to the caller.
            SqlConnection conn = new SqlConnection(new ConnString().ConnectString);
            // The connection is opened here so the transaction can be started on it. The delete,
            // the ID generation and every insert below receive this transaction.
            conn.Open();
            SqlTransaction tran = conn.BeginTransaction();
            try
            {
                // The source class's subjects are read through Search, which is not given the
                // transaction.
                ClassSubject[] subjects = ClassSubject.Search(classSub);

                // An empty source leaves the target class untouched: nothing is deleted and the
                // empty transaction is committed.
                if (subjects.Length > 0)
                {
                    // The target's existing subjects are cleared first, so the copy replaces them
                    // rather than adding to them. Running the method twice therefore gives the
                    // same list, not duplicates.
                    DeleteClassSubjects(onClassID, tran);
                    GenerateID genID = new GenerateID("CS", "", "ClassSubject", "ClassSubjID", 3, 5);
                    for (int i = 0; i < subjects.Length; i++)
                    {
                        // The search template is reused as the insert record. Its ClassID switches
                        // to the target, and each pass sets a fresh ClassSubjID and the next
                        // subject.
                        classSub.ClassSubjID = genID.getID(3, "velveria", tran);
                        classSub.SchoolID = schoolID;
                        classSub.ClassID = onClassID;
                        classSub.SubjectID = subjects[i].SubjectID;
                        classSub.Insert(tran);
                    }
                }
                tran.Commit();
            }
            catch
            {
                tran.Rollback();
                throw;
            }
            finally
            {
                // Closing in finally releases the connection whether the commit succeeded or the
                // exception was rethrown.
                conn.Close();
            }
        }

        private void DeleteClassSubjects(string ClassID, SqlTransaction transaction)
        {
            DataUtil seqUtil = new DataUtil();
            // Limited to the current user's school, so rows with the same class ID are removed
            // only for that school.
            string sqlS = "DELETE FROM velveria.ClassSubject where ClassID='" + EscapeSql(ClassID) + "' and SchoolID = '" + EscapeSql(new GetUser().SchoolID) + "'";
            seqUtil.CustomUpdate(sqlS, transaction);
        }

        public string getSubjectTeacher(string ClassID, string SubjectID)
        {
            DataUtil seqUtil = new DataUtil();
            // Reads from CurrentTeachers, whose columns are Course_ID, Class_ID and School_ID; the
            // subject is matched against Course_ID.
            string sqlS = "select TeacherName from velveria.CurrentTeachers where Course_ID='" +
                        EscapeSql(SubjectID) + "' and Class_ID='" + EscapeSql(ClassID) + "' and School_ID = '" + EscapeSql(new GetUser().SchoolID) + "'";

            return seqUtil.fetchSingleValue(sqlS).ToString();
        }

        public string getSubjectTeacherID(string ClassID, string SubjectID)
        {
            DataUtil seqUtil = new DataUtil();
            string sqlS = "select Teacher_ID from velveria.CurrentTeachers where Course_ID='" +
                        EscapeSql(SubjectID) + "' and Class_ID='" + EscapeSql(ClassID) + "' and School_ID = '" + EscapeSql(new GetUser().SchoolID) + "'";

            return seqUtil.fetchSingleValue(sqlS).ToString();
        }

        public double getStudentMark(string StudentID, string ClassID, string ExamTypeID, string TermID, string SubjectID)
        {
            string schoolID = new GetUser().SchoolID;
            DataUtil db = new DataUtil();

            string[] fields, values;
            fields = new string[] { "@SchoolID", "@ClassID", "@ExamTypeID", "@SubjectID", "@TermID", "@StudentID" };
            values = new string[] { schoolID, ClassID, ExamTypeID, SubjectID, TermID, StudentID };

            DataTable dt = db.fetchData("[velveria].[getAssessment]", fields, values);
            if (dt.Rows.Count > 0)
            {
                // The extra @StudentID narrows the procedure that getAssessment uses down to one
                // student, and row 0's Mark is parsed. A missing record returns 0.00, which
                // callers cannot tell apart from a recorded zero.
                return double.Parse(dt.Rows[0]["Mark"].ToString());
            }
            else
            {
                return 0.00;
            }
        }

        public double getStudentGenMark(string StudentID, string ClassID, string ExamID, string TermID)
        {
            string schoolID = new GetUser().SchoolID;
            DataUtil db = new DataUtil();

            string[] fields, values;
            fields = new string[] { "@SchoolID", "@ClassID", "@ExamID", "@TermID", "@StudentID" };
            values = new string[] { schoolID, ClassID, ExamID, TermID, StudentID };

            DataTable dt = db.fetchData("[velveria].[getGenAssessment]", fields, values);
            if (dt.Rows.Count > 0)
            {
                // Follows the same pattern for general exams but reads the Marks column.
                return double.Parse(dt.Rows[0]["Marks"].ToString());
            }
            else
            {
                return 0.00;
            }
        }

        /// <summary>
        /// This function is used for view for both dorm and class
        /// </summary>
        public DataTable getClassList(string StudentID, string ClassID, string Boarding)
        {
            // Null arguments are passed on as they are. The overloads below fill the filters they
            // omit with null; for example, getDormList("D1") arrives here as (null, null, "D1"),
            // and the dorm ID travels as @Boarding.
            string schoolID = new GetUser().SchoolID;
            DataUtil db = new DataUtil();
            string[] fields, values;
            fields = new string[] { "@SchoolID", "@StudentID", "@Class", "@Boarding" };
            values = new string[] { schoolID, StudentID, ClassID, Boarding };

            return db.fetchData("[velveria].[getCurrentClassList]", fields, values);
        }

        public DataTable getAnyClassListStdIDs(string ClassID, string TermID, string Boarding)
        {
            string schoolID = new GetUser().SchoolID;
            DataUtil db = new DataUtil();
            string[] fields, values;
            fields = new string[] { "@SchoolID", "@ClassID", "@TermID", "@Boarding" };
            values = new string[] { schoolID, ClassID, TermID, Boarding };

            return db.fetchData("[velveria].[StdClassList]", fields, values);
        }

        public DataTable getClassList()
        {
            return getClassList(null, null, null);
        }

        public DataTable getClassList(string StudentID)
        {
            return getClassList(StudentID, null, null);
        }

        public DataTable getClassList(string StudentID, string ClassID)
        {
            return getClassList(StudentID, ClassID, null);
        }

        public DataTable getDormList(string DormID, string ClassID)
        {
            return getClassList(null, ClassID, DormID);
        }

        public DataTable getDormList(string DormID)
        {
            return getClassList(null, null, DormID);
        }

        /// <summary>
        /// The query filters on both ClassID and the current user's SchoolID.
        /// </summary>
        public string getClassGroupID(string ClassID)
        {
            string schoolID = new GetUser().SchoolID;
            DataUtil db = new DataUtil();

            string strSQL = "select cg.GroupID from velveria.ClassCategory cg inner join velveria.Classes c " +
                " on c.CategoryID=cg.CategoryID and cg.SchoolID=c.SchoolID " +
                " where c.ClassID='" + EscapeSql(ClassID) + "' and c.SchoolID = @SchoolID";

            // ClassID is spliced in as an escaped literal, while SchoolID travels as a real
            // parameter. The join also requires the category and the class to belong to the same
            // school.
            return db.fetchSingleValue(strSQL, new string[] { "@SchoolID" }, new string[] { schoolID }, false).ToString();
        }

        public DataTable getAttendance(string ClassID, DateTime Date, string StudentID)
        {
            string schoolID = new GetUser().SchoolID;
            DataUtil db = new DataUtil();
            string[] fields, values;
            fields = new string[] { "@SchoolID", "@ClassID", "@Date", "@StudentID" };
            // The date is sent as text in the current culture's short date pattern, so the format
            // the procedure receives follows the server's culture.
            values = new string[] { schoolID, ClassID, Date.ToShortDateString(), StudentID };

            return db.fetchData("[velveria].[getAttendance]", fields, values);
        }

        public DataTable getTeacherAttendance(DateTime Date, string TeacherID)
        {
            string schoolID = new GetUser().SchoolID;
            DataUtil db = new DataUtil();
            string[] fields, values;
            fields = new string[] { "@SchoolID", "@Date", "@TeacherID" };
            values = new string[] { schoolID, Date.ToShortDateString(), TeacherID };

            return db.fetchData("[velveria].[getStaffAttendance]", fields, values);
        }

        public string getStdClassID(string StudentID, string TermID)
        {
            StudentClasses std = new StudentClasses();
            std.SchoolID = new GetUser().SchoolID;
            std.TermID = TermID;
            std.StudentID = StudentID;

            StudentClasses[] stds = StudentClasses.Search(std);

            // Only the first match for the student, school and term is used. No match gives an
            // empty string.
            if (stds.Length > 0)
            {
                return stds[0].ClassID;
            }
            else
            {
                return "";
            }
        }

        public string getStdClassName(string StudentID, string TermID)
        {
            StudentClasses std = new StudentClasses();
            std.SchoolID = new GetUser().SchoolID;
            std.TermID = TermID;
            std.StudentID = StudentID;

            StudentClasses[] stds = StudentClasses.Search(std);

            if (stds.Length > 0)
            {
                try
                {
                    // If loading the class throws, the method returns an empty string, the same
                    // value it returns when the student has no class that term.
                    Data.School.Classes cl = Data.School.Classes.Get(stds[0].ClassID, new GetUser().SchoolID);
                    return cl.ClassName;
                }
                catch
                {
                    return "";
                }
            }
            else
            {
                return "";
            }
        }

        public void setClassHistory()
        {
            ClassesTeacherHistory clHistory = new ClassesTeacherHistory();
            Data.School.Classes classes = new Data.School.Classes();
            classes.SchoolID = new GetUser().SchoolID;

            // Loads every class of the current user's school, each with its current TeacherID.
            Data.School.Classes[] ARRclasses = Data.School.Classes.Search(classes);
            // The term is looked up for the current user's school.
            string currentTerm = new school(classes.SchoolID).getCurrentTerm();

            for (int i = 0; i < ARRclasses.Length; i++)
            {
                // One history object is reused for every class, and all four of its fields are
                // reassigned before each write.
                clHistory.ClassID = ARRclasses[i].ClassID;
                clHistory.SchoolID = ARRclasses[i].SchoolID;
                clHistory.TermID = currentTerm;
                clHistory.TeacherID = ARRclasses[i].TeacherID;
                try
                {
                    // Update is tried first, and any exception from it is answered by an Insert
                    // with the same values. An exception from Insert leaves the loop and reaches
                    // the caller.
                    clHistory.Update();
                }
                catch
                {
                    clHistory.Insert();
                }
            }
        }

        /// <summary>
        /// Gets a list of students all current classes for a specific term including those who are retaking and those who have broken
        /// </summary>
        public DataTable getClassUpdateList(string ClassID, string PrevTermID, string CurrentTermID)
        {
            string schoolID = new GetUser().SchoolID;
            DataUtil db = new DataUtil();
            string[] fields, values;
            fields = new string[] { "@SchoolID", "@ClassID", "@PrevTermID", "@CurrentTermID" };
            values = new string[] { schoolID, ClassID, PrevTermID, CurrentTermID };

            // Despite sharing a name with the roster overloads above, this calls the getClassList
            // procedure, not getCurrentClassList, and passes both term IDs.
            return db.fetchData("[velveria].[getClassList]", fields, values);
        }
    }
}
