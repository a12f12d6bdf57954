/*
 * Builds two session-held DataTables for a mark-entry page and writes their marks to the database.
 * InitAssessmentTable must run first. It replaces both tables and gives the mark table its
 * StudentID and StudentName columns. AddColumn and AddToList then fill in the marks, while
 * AddExColumn and AddExToList fill the exam-type table, whose column names label the mark columns.
 * SaveAssessment pairs mark column 2+j with exam column j and updates or inserts one
 * ClassAssessments record per student and column. SaveGenAssessment stores every mark column as
 * GenExamMarks under a single exam. Both save methods report failure by returning false rather
 * than throwing.
 */
using System;
using System.Data;
using System.Web;
using VelveRia.Classes.Data.School;
using System.Web.UI.WebControls;
using System.Security.Principal;
using System.Web.Security;
using VelveRia.Classes.Data;

namespace VelveRia.Classes.Utilities
{
    /// <summary>
    /// Holds the mark grid for one page between building and saving. The tables are kept in the
    /// current user's session, so each user has their own.
    /// </summary>
    public class AutoAssessment
    {
        /// <summary>
        /// Kept in session state under a fixed key, so it lasts for the user's session and every
        /// page of that session sees it. The getter yields null until InitAssessmentTable or the
        /// AssesmentTable setter has stored a table.
        /// </summary>
        private static DataTable _Assessmentlist
        {
            get { return HttpContext.Current.Session["AutoAssessment.Assessmentlist"] as DataTable; }
            set { HttpContext.Current.Session["AutoAssessment.Assessmentlist"] = value; }
        }
        /// <summary>
        /// Uses the same session storage as the mark table, under its own key. Its column names, in
        /// order, are the exam type IDs that SaveAssessment assigns to the mark columns.
        /// </summary>
        private static DataTable _AssessmentExamID
        {
            get { return HttpContext.Current.Session["AutoAssessment.AssessmentExamID"] as DataTable; }
            set { HttpContext.Current.Session["AutoAssessment.AssessmentExamID"] = value; }
        }
        private static DataGrid _grd;

        public static void InitAssessmentTable()
        {
            // Replacing both tables drops the columns and rows of any earlier build. On a fresh
            // session, calling any Add method before this one throws NullReferenceException
            // because the session holds no table yet.
            _Assessmentlist = new DataTable();
            _AssessmentExamID = new DataTable();
            // These two columns must stay first, because both save methods start reading marks at
            // index 2.
            _Assessmentlist.Columns.Add("StudentID", typeof(string));
            _Assessmentlist.Columns.Add("StudentName", typeof(string));
        }

        public static void AddExColumn(string Column)
        {
            _AssessmentExamID.Columns.Add(Column, typeof(string));
        }

        public static void AddExToList(string[] values)
        {
            // The array fills the columns in order. More values than columns makes
            // DataRowCollection.Add throw ArgumentException, and fewer values leaves the remaining
            // columns at their default.
            _AssessmentExamID.Rows.Add(values);
        }

        /// <summary>
        /// This is used to hold the Assessment columns(by ExamTpyeID). they are used when saving values
        /// </summary>
        public static DataTable AssEXTable
        {
            get { return _AssessmentExamID; }
            set { _AssessmentExamID = value; }
        }

        public static void AddColumn(string Column)
        {
            _Assessmentlist.Columns.Add(Column, typeof(string));
        }

        public static void AddToList(string[] values)
        {
            _Assessmentlist.Rows.Add(values);
        }

        public static DataTable AssesmentTable
        {
            get { return _Assessmentlist; }
            set { _Assessmentlist = value; }
        }

        public static void SyncColumnswithGrid(ref GridView grd)
        {
            DataControlField column = null;
            // Adds one BoundField per table column, StudentID and StudentName included, and sets
            // only its header text from the column name.
            for(int i=0; i<_Assessmentlist.Columns.Count; i++)
            {
                column = new BoundField();
                column.HeaderText = _Assessmentlist.Columns[i].ColumnName;
                grd.Columns.Add(column);
            }
        }

        private static string[] Explode(string str)
        {
            // Splitting on both brackets with empty entries removed turns "[a][b]" into {"a",
            // "b"}.
            string[] separator = { "[", "]" };
            return str.Split(separator, StringSplitOptions.RemoveEmptyEntries);
        }

        /// <summary>
        /// Saves the assessment for Termly exams
        /// </summary>
        /// <param name="ClassID"></param>
        /// <param name="SubjectID"></param>
        /// <param name="TermID"></param>
        /// <returns></returns>
        public static bool SaveAssessment(string ClassID, string SubjectID, string TermID)
        {
            bool flag = false;

            DataTable ASList = _Assessmentlist;
            DataTable ASExID = _AssessmentExamID;


            /*
                * The expected structure of _Assessmentlist from the JQGrid(GridViewControl)
                * 
                * 
                * StudentID | Name |  CAT1 | mid-term | EOT |   ...
                * 
                * 
                */

            string schoolID = new GetUser().SchoolID;
            ClassAssessments ca = new ClassAssessments();
            
            GenerateID genID = new GenerateID("AS", "", "ClassAssessments", "AssessmentID", 3, 8);

            try
            {
                for (int i = 0; i < ASList.Rows.Count; i++)
                {
                    int columnIndex = 2;
                    // The loop stops on columnIndex, not j, and j always equals columnIndex - 2.
                    // So mark column 2 pairs with exam column 0, column 3 with exam column 1, and
                    // so on. If the exam table has fewer columns than there are mark columns,
                    // Columns[j] throws and the save ends with false.
                    for (int j=0; columnIndex<ASList.Columns.Count; j++)
                    {
                        ca.SchoolID = schoolID;
                        ca.StudentID = ASList.Rows[i]["StudentID"].ToString();
                        ca.SubjectID = SubjectID;
                        ca.TermID = TermID;
                        ca.ClassID = ClassID;
                        ca.ExamTypeID = ASExID.Columns[j].ColumnName;

                        //look to see if it does not already exist
                        ClassAssessments[] assmts = ClassAssessments.Search(ca);

                        // A record matching school, student, subject, term, class and exam type is
                        // updated in place with the current time. Only the first match is touched.
                        if(assmts.Length>0)
                        {
                            // An empty or non-numeric cell makes double.Parse throw
                            // FormatException. Records saved before that point stay saved, since
                            // no transaction wraps the loop, and the method returns false.
                            assmts[0].Mark = double.Parse(ASList.Rows[i][columnIndex].ToString());
                            assmts[0].AssessmentDate = DateTime.Now;
                            assmts[0].Update();
                        }
                        else
                        {
                            ClassAssessments nAss = new ClassAssessments();
                            nAss.AssessmentID = genID.getID(5, "velveria");
                            nAss.SchoolID = schoolID;
                            nAss.StudentID = ASList.Rows[i]["StudentID"].ToString();
                            nAss.SubjectID = SubjectID;
                            nAss.TermID = TermID;
                            nAss.ClassID = ClassID;
                            nAss.ExamTypeID = ASExID.Columns[j].ColumnName;
                            nAss.Mark = double.Parse(ASList.Rows[i][columnIndex].ToString());
                            nAss.AssessmentDate = DateTime.Now;
                            nAss.Insert();
                        }
                        columnIndex++;
                    }
                }
                flag = true;
            }
            catch
            {
                // Every exception from parsing, lookup or the database ends here, so callers learn
                // of a failure only through the return value.
                flag = false;
            }

            return flag;
        }

        /// <summary>
        /// Saves the assessment for general exams
        /// </summary>
        /// <param name="ClassID"></param>
        /// <param name="ExamID"></param>
        /// <param name="TermID"></param>
        /// <returns></returns>
        public static bool SaveGenAssessment(string ClassID, string ExamID, string TermID)
        {
            bool flag = false;

            DataTable ASList = _Assessmentlist;
            string schoolID = new GetUser().SchoolID;
            GenExamMarks generalMarks = new GenExamMarks();

            /*
                * The expected structure of _Assessmentlist from the JQGrid(GridViewControl)
                * 
                * 
                * StudentID | Name |  CAT1 | mid-term | EOT |   ...
                * 
                * 
                */

            try
            {
                for (int i = 0; i < ASList.Rows.Count; i++)
                {
                    int columnIndex = 2;
                    // Walks the columns the same way as SaveAssessment, but reads no exam-type
                    // table: every mark column from index 2 onward is stored under the one ExamID.
                    for (int j = 0; columnIndex < ASList.Columns.Count; j++)
                    {
                        generalMarks.SchoolID = schoolID;
                        generalMarks.StudentID = ASList.Rows[i]["StudentID"].ToString();
                        generalMarks.ExamID = ExamID;
                        generalMarks.TermID = TermID;
                        generalMarks.ClassID = ClassID;

                        //look to see if it does not already exist
                        GenExamMarks[] genAss = GenExamMarks.Search(generalMarks);

                        // No field of the search key changes with the column. For a student with
                        // several mark columns, each one is matched against the same school,
                        // student, exam, term and class key.
                        if (genAss.Length > 0)
                        {
                            genAss[0].Marks = double.Parse(ASList.Rows[i][columnIndex].ToString());
                            genAss[0].Update();
                        }
                        else
                        {
                            GenExamMarks nAss = new GenExamMarks();
                            nAss.SchoolID = schoolID;
                            nAss.StudentID = ASList.Rows[i]["StudentID"].ToString();
                            nAss.ExamID = ExamID;
                            nAss.TermID = TermID;
                            nAss.ClassID = ClassID;
                            nAss.Marks = double.Parse(ASList.Rows[i][columnIndex].ToString());
                            nAss.Insert();
                        }
                        columnIndex++;
                    }
                }
                flag = true;
            }
            catch
            {
                flag = false;
            }

            return flag;
        }
    }
}
