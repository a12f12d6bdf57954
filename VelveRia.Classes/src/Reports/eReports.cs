/*
 * Builds the DataSets behind the school's printed reports and reads a few of the user's report
 * preferences. Each report method runs one or more stored procedures and loads each result into a
 * table, usually named after its procedure. Most methods also load a school-header table from
 * rptSchoolInfo, and most procedures are passed the current user's school ID. Two access paths are
 * mixed: SqlConnection and SqlDataAdapter code that uses the connection string read in the
 * constructor, and Enterprise Library Database objects taken from the configured default. The
 * terminal-report methods also regroup signature rows into threes and log failures instead of
 * throwing.
 */
using System;
using System.Data;
using System.Data.Common;
using System.Data.SqlClient;
using System.Web;

using VelveRia.Classes;
using VelveRia.Classes.Utilities;
using VelveRia.Classes.Data.School;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Reports
{
    /// <summary>
    /// This is the engine room for reports
    /// </summary>
    public class eReports
    {
        /// <summary>
        /// Connection string used only by the SqlClient methods. It is copied once in the
        /// constructor, so each instance keeps the value ConnectString gave when the instance was
        /// created.
        /// </summary>
        private string connString;
        /// <summary>
        /// Field initializers run before the constructor body, so objCon already exists when the
        /// constructor reads ConnectString from it.
        /// </summary>
        Classes.Utilities.ConnString objCon = new VelveRia.Classes.Utilities.ConnString();
        

        /// <summary>
        /// Only the SqlConnection-based methods rely on the value stored here. The Enterprise
        /// Library methods call DatabaseFactory.CreateDatabase() and take their connection from the
        /// application's data configuration instead.
        /// </summary>
        public eReports()
        {
            connString = objCon.ConnectString;
            
        }

        /// <summary>
        /// This method returns the type of report format the user wants
        /// eg; pdf, word, excel ...etc.
        /// </summary>
        public string userReport(string user)
        {
            // Any exception from the lookup or from reading ReportIn lands in the catch and yields
            // "pdf". That includes the NullReferenceException raised when Get returns null. A
            // found record whose ReportIn is null comes back as null, because nothing throws in
            // that case.
            try
            {
                UserPrefer upref = VelveRia.Classes.Data.School.UserPrefer.Get(user);

                return upref.ReportIn;
            }
            catch
            {
                // Default format text used whenever the preference cannot be read.
                return "pdf";
            }
        }
        
        /// <summary>
        /// Returns when report names should be ordered by
        /// </summary>
        public string orderNames(string user)
        {
            // Uses the same lookup-and-fallback pattern as userReport. The name-ordering setting
            // is returned as a string, and "0" takes its place whenever the lookup or the property
            // read throws.
            try
            {
                UserPrefer upref = VelveRia.Classes.Data.School.UserPrefer.Get(user);

                return upref.OrderNames;
            }
            catch
            {
                return "0";
            }
        }

        /// <summary>
        /// Returns when report subjects should be ordered by
        /// </summary>
        public string orderSubjects(string user)
        {
            // The subject setting is read from OrderCourses. The fallback "0" is the same one used
            // by orderNames and orderTeachers.
            try
            {
                UserPrefer upref = VelveRia.Classes.Data.School.UserPrefer.Get(user);

                return upref.OrderCourses;
            }
            catch
            {
                return "0";
            }
        }

        /// <summary>
        /// Returns when report teachers should be ordered by
        /// </summary>
        public string orderTeachers(string user)
        {
            // The teacher setting is read from OrderLecturers. Any exception, including a null
            // preference object, yields "0".
            try
            {
                UserPrefer upref = VelveRia.Classes.Data.School.UserPrefer.Get(user);

                return upref.OrderLecturers;
            }
            catch
            {
                return "0";
            }
        }

        /// <summary>
        /// Builds a new GetUser on every call and returns its SchoolID. Most report methods call
        /// this once for each parameter, so a single report can build several GetUser objects.
        /// rptStatistics and the fund methods store the result in a local variable and build one.
        /// </summary>
        public string schoolID()
        {
            return new GetUser().SchoolID;
        }

        /// <summary>
        /// Returns a dataset with a table containing demographics of a student
        /// </summary>
        public DataSet rptStudentDemo(string studentid)
        {
            // Both commands share one SqlConnection that is never opened here. SqlDataAdapter.Fill
            // opens a closed connection itself and closes it again when it finishes, so the two
            // Fill calls below each run on it in turn.
            SqlConnection Con = new SqlConnection(connString);
            SqlCommand CmdDemo = new SqlCommand("[velveRia].[rptStudentDemo]", Con);
            SqlCommand CmdSchdInfo = new SqlCommand("[velveRia].[rptSchoolInfo]", Con);


            //Get all the data based on the who passes the value to the getInfo
            CmdDemo.Parameters.AddWithValue("@StudentID", studentid);

            // AddWithValue with a string sends the value as nvarchar. A null argument leaves the
            // parameter's Value null, and SqlClient then sends nothing for it. In that case the
            // procedure's own default applies; if the procedure has none, the SqlException reaches
            // the caller, because this method does not catch it.
            CmdDemo.Parameters.AddWithValue("@SchoolID", schoolID());
            // The school-header procedure takes only the school ID.
            CmdSchdInfo.Parameters.AddWithValue("@SchoolID", schoolID());
            // Without StoredProcedure, the text would run as a batch that holds only the procedure
            // name. The parameters would be declared but never passed to the procedure.
            CmdDemo.CommandType = CommandType.StoredProcedure;
            CmdSchdInfo.CommandType = CommandType.StoredProcedure;

            SqlDataAdapter demoAdptr = new SqlDataAdapter(CmdDemo);
            SqlDataAdapter schoolAdptr = new SqlDataAdapter(CmdSchdInfo);

            // Tables are added to the DataSet in Fill order, so rptSchoolInfo becomes Tables[0]
            // and rptStudentDemo becomes Tables[1]. Code that looks up tables by name does not
            // depend on this order.
            DataSet myData = new DataSet();
            myData.Clear();
            // Fill with a table name creates that table on first use and takes its columns from
            // the result set. If the procedure returns more than one result set, the extra tables
            // get numbered names after the given one, such as rptSchoolInfo1.
            schoolAdptr.Fill(myData,"rptSchoolInfo");
            demoAdptr.Fill(myData,"rptStudentDemo");
            return myData;
        }

        /// <summary>
        /// Returns a dataset for guardian address
        /// </summary>
        public DataSet rptGuardAddress(string studentID, string termID)
        {
            // Unlike most methods here, this one loads no school-header table. The returned
            // DataSet holds only rptGuardAddress.
            DataSet myData = new DataSet();

            // CreateDatabase with no name returns the default database from the data
            // configuration. That setting is separate from the connString field used by the
            // SqlClient methods.
            Database db = DatabaseFactory.CreateDatabase();
            // GetStoredProcCommand already marks the command as a stored-procedure call, so no
            // CommandType assignment is needed on this path.
            DbCommand cmdGuardAddr = db.GetStoredProcCommand("[velveRia].[rptGuardAddress]");

            // DbType.String sends the value as nvarchar, the same type that AddWithValue infers
            // for strings on the SqlClient path.
            db.AddInParameter(cmdGuardAddr, "SchoolID", DbType.String, schoolID());
            db.AddInParameter(cmdGuardAddr, "StudentID", DbType.String, studentID);
            db.AddInParameter(cmdGuardAddr, "TermID", DbType.String, termID);


            // LoadDataSet runs the command and loads its rows into a table with the given name.
            // The Database object manages the connection for the call.
            db.LoadDataSet(cmdGuardAddr, myData, "rptGuardAddress");

            return myData;
        }

        /// <summary>
        /// Loads three tables in order: school header, student details and transcript. The student
        /// table comes from rptStudentInfo, not from rptStudentDemo as in rptStudentDemo and
        /// rptStdBill, so layouts that bind to it must use the name rptStudentInfo.
        /// </summary>
        public DataSet rptStdTranscript(string studentID)
        {
            DataSet myData = new DataSet();

            Database db = DatabaseFactory.CreateDatabase();
            DbCommand cmdSchoolInfo = db.GetStoredProcCommand("[velveRia].[rptSchoolInfo]");
            DbCommand cmdStudentDemo = db.GetStoredProcCommand("[velveRia].[rptStudentInfo]");
            DbCommand cmdTranscript = db.GetStoredProcCommand("[velveRia].[rptStdTranscript]");

            // The school ID is fetched separately for each of the three commands that need it, and
            // each call builds its own GetUser.
            db.AddInParameter(cmdSchoolInfo, "SchoolID", DbType.String, schoolID());
            db.AddInParameter(cmdTranscript, "SchoolID", DbType.String, schoolID());
            db.AddInParameter(cmdTranscript, "StudentID", DbType.String, studentID);
            db.AddInParameter(cmdStudentDemo, "SchoolID", DbType.String, schoolID());
            db.AddInParameter(cmdStudentDemo, "StudentID", DbType.String, studentID);

            db.LoadDataSet(cmdSchoolInfo, myData, "rptSchoolInfo");
            db.LoadDataSet(cmdStudentDemo, myData, "rptStudentInfo");
            db.LoadDataSet(cmdTranscript, myData, "rptStdTranscript");

            return myData;

        }


        
        /// <summary>
        /// Returns a demographics of all students
        /// </summary>
        public DataSet rptAdmissionList(string YearID, string TermID, string ClassID, string StudentID, string Boarding, string Gender)
        {
            // The six filters go to rptAdmissionList exactly as given. This method passes every
            // string through unchanged, so the procedure decides how an empty or wildcard value is
            // treated.
            SqlConnection Con = new SqlConnection(connString);
            SqlCommand CmdDemo = new SqlCommand("[velveRia].[rptAdmissionList]", Con);
            SqlCommand CmdSchdInfo = new SqlCommand("[velveRia].[rptSchoolInfo]", Con);

            //Get all the data based on the who passes the value to the getInfo
            CmdDemo.Parameters.AddWithValue("@SchoolID", schoolID());
            CmdDemo.Parameters.AddWithValue("@YearID", YearID);
            CmdDemo.Parameters.AddWithValue("@TermID", TermID);
            CmdDemo.Parameters.AddWithValue("@ClassID", ClassID);
            CmdDemo.Parameters.AddWithValue("@StudentID", StudentID);
            CmdDemo.Parameters.AddWithValue("@Boarding", Boarding);
            CmdDemo.Parameters.AddWithValue("@Gender", Gender);


            // Only SchoolID goes to the header procedure. All the filters apply to the admission
            // list alone.
            CmdSchdInfo.Parameters.AddWithValue("@SchoolID", schoolID());
            CmdDemo.CommandType = CommandType.StoredProcedure; 
            CmdSchdInfo.CommandType = CommandType.StoredProcedure;
            SqlDataAdapter demoAdptr = new SqlDataAdapter(CmdDemo);
            SqlDataAdapter schoolAdptr = new SqlDataAdapter(CmdSchdInfo);

            DataSet myData = new DataSet();
            myData.Clear();
            // The header is filled first here and in each list report that follows, so
            // rptSchoolInfo is Tables[0] and the report table is Tables[1].
            schoolAdptr.Fill(myData,"rptSchoolInfo");
            demoAdptr.Fill(myData,"rptAdmissionList");
            return myData;
        }

        /// <summary>
        /// Same shape as rptAdmissionList with one more filter, TeacherID, passed to rptClassList.
        /// </summary>
        public DataSet rptClassList(string YearID, string TermID, string ClassID, string StudentID, string Boarding, string Gender, string TeacherID)
        {
            SqlConnection Con = new SqlConnection(connString);
            SqlCommand CmdDemo = new SqlCommand("[velveRia].[rptClassList]", Con);
            SqlCommand CmdSchdInfo = new SqlCommand("[velveRia].[rptSchoolInfo]", Con);

            //Get all the data based on the who passes the value to the getInfo
            CmdDemo.Parameters.AddWithValue("@SchoolID", schoolID());
            CmdDemo.Parameters.AddWithValue("@YearID", YearID);
            CmdDemo.Parameters.AddWithValue("@TermID", TermID);
            CmdDemo.Parameters.AddWithValue("@ClassID", ClassID);
            CmdDemo.Parameters.AddWithValue("@StudentID", StudentID);
            CmdDemo.Parameters.AddWithValue("@Boarding", Boarding);
            CmdDemo.Parameters.AddWithValue("@Gender", Gender);
            CmdDemo.Parameters.AddWithValue("@TeacherID", TeacherID);

            // As in the other list reports, the header command is told only which school to
            // describe.
            CmdSchdInfo.Parameters.AddWithValue("@SchoolID", schoolID());
            CmdDemo.CommandType = CommandType.StoredProcedure; 
            CmdSchdInfo.CommandType = CommandType.StoredProcedure;
            SqlDataAdapter demoAdptr = new SqlDataAdapter(CmdDemo);
            SqlDataAdapter schoolAdptr = new SqlDataAdapter(CmdSchdInfo);

            DataSet myData = new DataSet();
            myData.Clear();
            schoolAdptr.Fill(myData,"rptSchoolInfo");
            demoAdptr.Fill(myData,"rptClassList");
            return myData;
        }

        /// <summary>
        /// Only the school, teacher and year go to rptClassTeacher. There is no term, class or
        /// gender filter.
        /// </summary>
        public DataSet rptClassTeacher(string TeacherID, string YearID)
        {
            SqlConnection Con = new SqlConnection(connString);
            SqlCommand CmdDemo = new SqlCommand("[velveRia].[rptClassTeacher]", Con);
            SqlCommand CmdSchdInfo = new SqlCommand("[velveRia].[rptSchoolInfo]", Con);

            //Get all the data based on the who passes the value to the getInfo
            CmdDemo.Parameters.AddWithValue("@SchoolID", schoolID());
            CmdDemo.Parameters.AddWithValue("@TeacherID", TeacherID);
            CmdDemo.Parameters.AddWithValue("@YearID", YearID);

            CmdSchdInfo.Parameters.AddWithValue("@SchoolID", schoolID());
            CmdDemo.CommandType = CommandType.StoredProcedure; 
            CmdSchdInfo.CommandType = CommandType.StoredProcedure;
            SqlDataAdapter demoAdptr = new SqlDataAdapter(CmdDemo);
            SqlDataAdapter schoolAdptr = new SqlDataAdapter(CmdSchdInfo);

            DataSet myData = new DataSet();
            myData.Clear();
            schoolAdptr.Fill(myData,"rptSchoolInfo");
            demoAdptr.Fill(myData,"rptClassTeacher");
            return myData;
        }

        /// <summary>
        /// Filters by teacher, year and gender. Like rptClassTeacher, it takes no term.
        /// </summary>
        public DataSet rptTeacherSubjects(string TeacherID, string YearID, string Gender)
        {
            SqlConnection Con = new SqlConnection(connString);
            SqlCommand CmdDemo = new SqlCommand("[velveRia].[rptTeacherSubjects]", Con);
            SqlCommand CmdSchdInfo = new SqlCommand("[velveRia].[rptSchoolInfo]", Con);

            //Get all the data based on the who passes the value to the getInfo
            CmdDemo.Parameters.AddWithValue("@SchoolID", schoolID());
            CmdDemo.Parameters.AddWithValue("@TeacherID", TeacherID);
            CmdDemo.Parameters.AddWithValue("@YearID", YearID);
            CmdDemo.Parameters.AddWithValue("@Gender", Gender);

            CmdSchdInfo.Parameters.AddWithValue("@SchoolID", schoolID());
            CmdDemo.CommandType = CommandType.StoredProcedure; 
            CmdSchdInfo.CommandType = CommandType.StoredProcedure;
            SqlDataAdapter demoAdptr = new SqlDataAdapter(CmdDemo);
            SqlDataAdapter schoolAdptr = new SqlDataAdapter(CmdSchdInfo);

            DataSet myData = new DataSet();
            myData.Clear();
            schoolAdptr.Fill(myData, "rptSchoolInfo");
            demoAdptr.Fill(myData, "rptTeacherSubjects");
            return myData;
        }

        /// <summary>
        /// Runs one teacher's details query with the school header. Only the school and teacher IDs
        /// are passed.
        /// </summary>
        public DataSet rptTeacherDemo(string TeacherID)
        {
            SqlConnection Con = new SqlConnection(connString);
            SqlCommand CmdDemo = new SqlCommand("[velveRia].[rptTeacherDemo]", Con);
            SqlCommand CmdSchdInfo = new SqlCommand("[velveRia].[rptSchoolInfo]", Con);

            //Get all the data based on the who passes the value to the getInfo
            CmdDemo.Parameters.AddWithValue("@SchoolID", schoolID());
            CmdDemo.Parameters.AddWithValue("@TeacherID", TeacherID);

            CmdSchdInfo.Parameters.AddWithValue("@SchoolID", schoolID());
            CmdDemo.CommandType = CommandType.StoredProcedure; 
            CmdSchdInfo.CommandType = CommandType.StoredProcedure;
            SqlDataAdapter demoAdptr = new SqlDataAdapter(CmdDemo);
            SqlDataAdapter schoolAdptr = new SqlDataAdapter(CmdSchdInfo);

            DataSet myData = new DataSet();
            myData.Clear();
            schoolAdptr.Fill(myData, "rptSchoolInfo");
            demoAdptr.Fill(myData, "rptTeacherDemo");

            return myData;
        }

        /// <summary>
        /// Passes the common student filter set (year, term, class, student, boarding, gender) plus
        /// StatusID. Boarding goes through as the caller's text, unlike rptStdBill, which turns it
        /// into a flag first.
        /// </summary>
        public DataSet rptStdStatus(string YearID, string TermID, string ClassID, string StudentID, string Boarding, string Gender, string StatusID)
        {
            SqlConnection Con = new SqlConnection(connString);
            SqlCommand CmdDemo = new SqlCommand("[velveRia].[rptStdStatus]", Con);
            SqlCommand CmdSchdInfo = new SqlCommand("[velveRia].[rptSchoolInfo]", Con);

            //Get all the data based on the who passes the value to the getInfo
            CmdDemo.Parameters.AddWithValue("@SchoolID", schoolID());
            CmdDemo.Parameters.AddWithValue("@YearID", YearID);
            CmdDemo.Parameters.AddWithValue("@TermID", TermID);
            CmdDemo.Parameters.AddWithValue("@ClassID", ClassID);
            CmdDemo.Parameters.AddWithValue("@StudentID", StudentID);
            CmdDemo.Parameters.AddWithValue("@Boarding", Boarding);
            CmdDemo.Parameters.AddWithValue("@Gender", Gender);
            CmdDemo.Parameters.AddWithValue("@StatusID", StatusID);

            CmdSchdInfo.Parameters.AddWithValue("@SchoolID", schoolID());
            CmdDemo.CommandType = CommandType.StoredProcedure; 
            CmdSchdInfo.CommandType = CommandType.StoredProcedure;
            SqlDataAdapter demoAdptr = new SqlDataAdapter(CmdDemo);
            SqlDataAdapter schoolAdptr = new SqlDataAdapter(CmdSchdInfo);

            DataSet myData = new DataSet();
            myData.Clear();
            schoolAdptr.Fill(myData, "rptSchoolInfo");
            demoAdptr.Fill(myData, "rptStdStatus");
            return myData;
        }

        /// <summary>
        /// Passes the common student filter set plus ScholarshipID to rptStdScholarship.
        /// </summary>
        public DataSet rptStdScholarship(string YearID, string TermID, string ClassID, string StudentID, string Boarding, string Gender, string ScholarshipID)
        {
            SqlConnection Con = new SqlConnection(connString);
            SqlCommand CmdDemo = new SqlCommand("[velveRia].[rptStdScholarship]", Con);
            SqlCommand CmdSchdInfo = new SqlCommand("[velveRia].[rptSchoolInfo]", Con);

            //Get all the data based on the who passes the value to the getInfo
            CmdDemo.Parameters.AddWithValue("@SchoolID", schoolID());
            CmdDemo.Parameters.AddWithValue("@YearID", YearID);
            CmdDemo.Parameters.AddWithValue("@TermID", TermID);
            CmdDemo.Parameters.AddWithValue("@ClassID", ClassID);
            CmdDemo.Parameters.AddWithValue("@StudentID", StudentID);
            CmdDemo.Parameters.AddWithValue("@Boarding", Boarding);
            CmdDemo.Parameters.AddWithValue("@Gender", Gender);
            CmdDemo.Parameters.AddWithValue("@ScholarshipID", ScholarshipID);

            CmdSchdInfo.Parameters.AddWithValue("@SchoolID", schoolID());
            CmdDemo.CommandType = CommandType.StoredProcedure; 
            CmdSchdInfo.CommandType = CommandType.StoredProcedure;
            SqlDataAdapter demoAdptr = new SqlDataAdapter(CmdDemo);
            SqlDataAdapter schoolAdptr = new SqlDataAdapter(CmdSchdInfo);

            DataSet myData = new DataSet();
            myData.Clear();
            schoolAdptr.Fill(myData, "rptSchoolInfo");
            demoAdptr.Fill(myData, "rptStdScholarship");
            return myData;
        }

        /// <summary>
        /// Passes the common student filter set plus the denomination value. The value is a plain
        /// string named Denomination, not an ID parameter as in the neighbouring methods.
        /// </summary>
        public DataSet rptStdDenomination(string YearID, string TermID, string ClassID, string StudentID, string Boarding, string Gender, string Denomination)
        {
            SqlConnection Con = new SqlConnection(connString);
            SqlCommand CmdDemo = new SqlCommand("[velveRia].[rptStdDenomination]", Con);
            SqlCommand CmdSchdInfo = new SqlCommand("[velveRia].[rptSchoolInfo]", Con);

            //Get all the data based on the who passes the value to the getInfo
            CmdDemo.Parameters.AddWithValue("@SchoolID", schoolID());
            CmdDemo.Parameters.AddWithValue("@YearID", YearID);
            CmdDemo.Parameters.AddWithValue("@TermID", TermID);
            CmdDemo.Parameters.AddWithValue("@ClassID", ClassID);
            CmdDemo.Parameters.AddWithValue("@StudentID", StudentID);
            CmdDemo.Parameters.AddWithValue("@Boarding", Boarding);
            CmdDemo.Parameters.AddWithValue("@Gender", Gender);
            CmdDemo.Parameters.AddWithValue("@Denomination", Denomination);

            CmdSchdInfo.Parameters.AddWithValue("@SchoolID", schoolID());
            CmdDemo.CommandType = CommandType.StoredProcedure; 
            CmdSchdInfo.CommandType = CommandType.StoredProcedure;
            SqlDataAdapter demoAdptr = new SqlDataAdapter(CmdDemo);
            SqlDataAdapter schoolAdptr = new SqlDataAdapter(CmdSchdInfo);

            DataSet myData = new DataSet();
            myData.Clear();
            schoolAdptr.Fill(myData, "rptSchoolInfo");
            demoAdptr.Fill(myData, "rptStdDenomination");
            return myData;
        }

        /// <summary>
        /// Passes the common student filter set plus ProgramID to rptStdPrograms.
        /// </summary>
        public DataSet rptStdPrograms(string YearID, string TermID, string ClassID, string StudentID, string Boarding, string Gender, string ProgramID)
        {
            SqlConnection Con = new SqlConnection(connString);
            SqlCommand CmdDemo = new SqlCommand("[velveRia].[rptStdPrograms]", Con);
            SqlCommand CmdSchdInfo = new SqlCommand("[velveRia].[rptSchoolInfo]", Con);

            //Get all the data based on the who passes the value to the getInfo
            CmdDemo.Parameters.AddWithValue("@SchoolID", schoolID());
            CmdDemo.Parameters.AddWithValue("@YearID", YearID);
            CmdDemo.Parameters.AddWithValue("@TermID", TermID);
            CmdDemo.Parameters.AddWithValue("@ClassID", ClassID);
            CmdDemo.Parameters.AddWithValue("@StudentID", StudentID);
            CmdDemo.Parameters.AddWithValue("@Boarding", Boarding);
            CmdDemo.Parameters.AddWithValue("@Gender", Gender);
            CmdDemo.Parameters.AddWithValue("@ProgramID", ProgramID);

            CmdSchdInfo.Parameters.AddWithValue("@SchoolID", schoolID());
            CmdDemo.CommandType = CommandType.StoredProcedure; 
            CmdSchdInfo.CommandType = CommandType.StoredProcedure;
            SqlDataAdapter demoAdptr = new SqlDataAdapter(CmdDemo);
            SqlDataAdapter schoolAdptr = new SqlDataAdapter(CmdSchdInfo);

            DataSet myData = new DataSet();
            myData.Clear();
            schoolAdptr.Fill(myData, "rptSchoolInfo");
            demoAdptr.Fill(myData, "rptStdPrograms");
            return myData;
        }

        /// <summary>
        /// Passes the common student filter set plus LevelID to rptStdLevel.
        /// </summary>
        public DataSet rptStdLevel(string YearID, string TermID, string ClassID, string StudentID, string Boarding, string Gender, string LevelID)
        {
            SqlConnection Con = new SqlConnection(connString);
            SqlCommand CmdDemo = new SqlCommand("[velveRia].[rptStdLevel]", Con);
            SqlCommand CmdSchdInfo = new SqlCommand("[velveRia].[rptSchoolInfo]", Con);

            //Get all the data based on the who passes the value to the getInfo
            CmdDemo.Parameters.AddWithValue("@SchoolID", schoolID());
            CmdDemo.Parameters.AddWithValue("@YearID", YearID);
            CmdDemo.Parameters.AddWithValue("@TermID", TermID);
            CmdDemo.Parameters.AddWithValue("@ClassID", ClassID);
            CmdDemo.Parameters.AddWithValue("@StudentID", StudentID);
            CmdDemo.Parameters.AddWithValue("@Boarding", Boarding);
            CmdDemo.Parameters.AddWithValue("@Gender", Gender);
            CmdDemo.Parameters.AddWithValue("@LevelID", LevelID);

            CmdSchdInfo.Parameters.AddWithValue("@SchoolID", schoolID());
            CmdDemo.CommandType = CommandType.StoredProcedure; 
            CmdSchdInfo.CommandType = CommandType.StoredProcedure;
            SqlDataAdapter demoAdptr = new SqlDataAdapter(CmdDemo);
            SqlDataAdapter schoolAdptr = new SqlDataAdapter(CmdSchdInfo);

            DataSet myData = new DataSet();
            myData.Clear();
            schoolAdptr.Fill(myData, "rptSchoolInfo");
            demoAdptr.Fill(myData, "rptStdLevel");
            return myData;
        }

        /// <summary>
        /// Passes the common student filter set plus HouseID to rptStdHouse.
        /// </summary>
        public DataSet rptStdHouse(string YearID, string TermID, string ClassID, string StudentID, string Boarding, string Gender, string HouseID)
        {
            SqlConnection Con = new SqlConnection(connString);
            SqlCommand CmdDemo = new SqlCommand("[velveRia].[rptStdHouse]", Con);
            SqlCommand CmdSchdInfo = new SqlCommand("[velveRia].[rptSchoolInfo]", Con);

            //Get all the data based on the who passes the value to the getInfo
            CmdDemo.Parameters.AddWithValue("@SchoolID", schoolID());
            CmdDemo.Parameters.AddWithValue("@YearID", YearID);
            CmdDemo.Parameters.AddWithValue("@TermID", TermID);
            CmdDemo.Parameters.AddWithValue("@ClassID", ClassID);
            CmdDemo.Parameters.AddWithValue("@StudentID", StudentID);
            CmdDemo.Parameters.AddWithValue("@Boarding", Boarding);
            CmdDemo.Parameters.AddWithValue("@Gender", Gender);
            CmdDemo.Parameters.AddWithValue("@HouseID", HouseID);

            CmdSchdInfo.Parameters.AddWithValue("@SchoolID", schoolID());
            CmdDemo.CommandType = CommandType.StoredProcedure;
            CmdSchdInfo.CommandType = CommandType.StoredProcedure;
            SqlDataAdapter demoAdptr = new SqlDataAdapter(CmdDemo);
            SqlDataAdapter schoolAdptr = new SqlDataAdapter(CmdSchdInfo);

            DataSet myData = new DataSet();
            myData.Clear();
            schoolAdptr.Fill(myData, "rptSchoolInfo");
            demoAdptr.Fill(myData, "rptStdHouse");
            return myData;
        }

        public DataSet rptStdDorm(string YearID, string TermID, string ClassID, string StudentID, string Boarding, string Gender, string HouseID)
        {
            SqlConnection Con = new SqlConnection(connString);
            SqlCommand CmdDemo = new SqlCommand("[velveRia].[rptStdDorm]", Con);
            SqlCommand CmdSchdInfo = new SqlCommand("[velveRia].[rptSchoolInfo]", Con);

            //Get all the data based on the who passes the value to the getInfo
            CmdDemo.Parameters.AddWithValue("@SchoolID", schoolID());
            CmdDemo.Parameters.AddWithValue("@YearID", YearID);
            CmdDemo.Parameters.AddWithValue("@TermID", TermID);
            CmdDemo.Parameters.AddWithValue("@ClassID", ClassID);
            CmdDemo.Parameters.AddWithValue("@StudentID", StudentID);
            CmdDemo.Parameters.AddWithValue("@Boarding", Boarding);
            CmdDemo.Parameters.AddWithValue("@Gender", Gender);
            // The parameter name must match the one rptStdDorm declares, because SqlClient binds
            // stored-procedure parameters by name.
            CmdDemo.Parameters.AddWithValue("@HouseID", HouseID);

            CmdSchdInfo.Parameters.AddWithValue("@SchoolID", schoolID());
            CmdDemo.CommandType = CommandType.StoredProcedure;
            CmdSchdInfo.CommandType = CommandType.StoredProcedure;
            SqlDataAdapter demoAdptr = new SqlDataAdapter(CmdDemo);
            SqlDataAdapter schoolAdptr = new SqlDataAdapter(CmdSchdInfo);

            DataSet myData = new DataSet();
            myData.Clear();
            schoolAdptr.Fill(myData, "rptSchoolInfo");
            demoAdptr.Fill(myData, "rptStdDorm");
            return myData;
        }

        /// <summary>
        /// Passes the common student filter set plus both TeacherID and SubjectID, all to
        /// rptStdAssessment.
        /// </summary>
        public DataSet rptStdAssessment(string YearID, string TermID, string ClassID, string StudentID, string Boarding, string Gender, string TeacherID, string SubjectID)
        {
            SqlConnection Con = new SqlConnection(connString);
            SqlCommand CmdDemo = new SqlCommand("[velveRia].[rptStdAssessment]", Con);
            SqlCommand CmdSchdInfo = new SqlCommand("[velveRia].[rptSchoolInfo]", Con);

            //Get all the data based on the who passes the value to the getInfo
            CmdDemo.Parameters.AddWithValue("@SchoolID", schoolID());
            CmdDemo.Parameters.AddWithValue("@YearID", YearID);
            CmdDemo.Parameters.AddWithValue("@TermID", TermID);
            CmdDemo.Parameters.AddWithValue("@ClassID", ClassID);
            CmdDemo.Parameters.AddWithValue("@StudentID", StudentID);
            CmdDemo.Parameters.AddWithValue("@Boarding", Boarding);
            CmdDemo.Parameters.AddWithValue("@Gender", Gender);
            CmdDemo.Parameters.AddWithValue("@TeacherID", TeacherID);
            CmdDemo.Parameters.AddWithValue("@SubjectID", SubjectID);

            CmdSchdInfo.Parameters.AddWithValue("@SchoolID", schoolID());
            CmdDemo.CommandType = CommandType.StoredProcedure;
            CmdSchdInfo.CommandType = CommandType.StoredProcedure;
            SqlDataAdapter demoAdptr = new SqlDataAdapter(CmdDemo);
            SqlDataAdapter schoolAdptr = new SqlDataAdapter(CmdSchdInfo);

            DataSet myData = new DataSet();
            myData.Clear();
            schoolAdptr.Fill(myData, "rptSchoolInfo");
            demoAdptr.Fill(myData, "rptStdAssessment");
            return myData;
        }


        /// <summary>
        /// Builds one student's terminal report from seven procedures. Six load straight into named
        /// tables, and TerminalrptSign is read into a scratch table and regrouped. NoSign holds the
        /// image bytes placed in every signature slot that has no image. All steps sit in one try,
        /// so on failure the error is logged and the caller still gets a DataSet, holding whatever
        /// tables were filled before the failure.
        /// </summary>
        public DataSet rptStdTerminalReport(string YearID, string TermID, string ClassID, string StudentID, string Boarding, string Gender, string TeacherID, string SubjectID, byte[] NoSign)
        {
            DataSet myData = new DataSet();
            myData.Clear();

            try
            {
                // All seven commands share this connection. Each Fill opens and closes it in turn.
                SqlConnection Con = new SqlConnection(connString);            
                SqlCommand CmdRpt = new SqlCommand("[velveRia].[rptStdTerminalRpt]", Con);
                SqlCommand CmdDetails = new SqlCommand("[velveRia].[rptStdTerminalRptDetails]", Con);
                SqlCommand CmdRemarks = new SqlCommand("[velveRia].[rptStudentRemarks]", Con);
                SqlCommand CmdSign = new SqlCommand("[velveRia].[TerminalrptSign]", Con);
                SqlCommand cmdGradeRef = new SqlCommand("[velveRia].[rptGradeRef]", Con);
                SqlCommand cmdSchoolInfo = new SqlCommand("[velveRia].[rptSchoolInfo]", Con);
                SqlCommand cmdGenExam = new SqlCommand("[velveria].[rptIndGenExam]", Con);

                // The main report query takes the full filter set except SubjectID. SubjectID goes
                // only to the details procedure, which in turn receives no YearID.
                CmdRpt.Parameters.AddWithValue("@SchoolID", schoolID());
                CmdRpt.Parameters.AddWithValue("@YearID", YearID);
                CmdRpt.Parameters.AddWithValue("@TermID", TermID);
                CmdRpt.Parameters.AddWithValue("@ClassID", ClassID);
                CmdRpt.Parameters.AddWithValue("@StudentID", StudentID);
                CmdRpt.Parameters.AddWithValue("@Boarding", Boarding);
                CmdRpt.Parameters.AddWithValue("@Gender", Gender);
                CmdRpt.Parameters.AddWithValue("@TeacherID", TeacherID);



                CmdDetails.Parameters.AddWithValue("@SchoolID", schoolID());
                CmdDetails.Parameters.AddWithValue("@TermID", TermID);
                CmdDetails.Parameters.AddWithValue("@ClassID", ClassID);
                CmdDetails.Parameters.AddWithValue("@StudentID", StudentID);
                CmdDetails.Parameters.AddWithValue("@SubjectID", SubjectID);

                // The remarks and general-exam queries receive no SchoolID. They are keyed by term
                // and student, and the remarks query also by class.
                CmdRemarks.Parameters.AddWithValue("@TermID", TermID);
                CmdRemarks.Parameters.AddWithValue("@StudentID", StudentID);
                CmdRemarks.Parameters.AddWithValue("@ClassID", ClassID);

                CmdSign.Parameters.AddWithValue("@SchoolID", schoolID());

                cmdGenExam.Parameters.AddWithValue("@TermID", TermID);
                cmdGenExam.Parameters.AddWithValue("@StudentID", StudentID);

                cmdGradeRef.Parameters.AddWithValue("@SchoolID", schoolID());
                // The grade reference is keyed by class group rather than class, so
                // getClassGroupID runs before any Fill. If it throws, nothing has been filled yet,
                // and the logged failure leaves the returned DataSet empty.
                cmdGradeRef.Parameters.AddWithValue("@ClassGroupID", new ClassesManager().getClassGroupID(ClassID));

                cmdSchoolInfo.Parameters.AddWithValue("@SchoolID", schoolID());

                CmdRpt.CommandType = CommandType.StoredProcedure;
                CmdDetails.CommandType = CommandType.StoredProcedure;
                CmdRemarks.CommandType = CommandType.StoredProcedure;
                CmdSign.CommandType = CommandType.StoredProcedure;
                cmdGradeRef.CommandType = CommandType.StoredProcedure;
                cmdGenExam.CommandType = CommandType.StoredProcedure;
                cmdSchoolInfo.CommandType = CommandType.StoredProcedure;

                SqlDataAdapter RptAdptr = new SqlDataAdapter(CmdRpt);
                SqlDataAdapter DetAdptr = new SqlDataAdapter(CmdDetails);
                SqlDataAdapter RmkAdptr = new SqlDataAdapter(CmdRemarks);
                SqlDataAdapter signAdptr = new SqlDataAdapter(CmdSign);
                SqlDataAdapter refAdptr = new SqlDataAdapter(cmdGradeRef);
                SqlDataAdapter schoolAdptr = new SqlDataAdapter(cmdSchoolInfo);
                SqlDataAdapter genAdptr = new SqlDataAdapter(cmdGenExam);

                // Fill order sets the table positions: rptSchoolInfo, rptStdTerminalRpt,
                // rptStdTerminalRptDetails, rptStudentRemarks, rptGradeRef and rptIndGenExam.
                // TerminalrptSign comes last, and only once the regrouping succeeds.
                schoolAdptr.Fill(myData, "rptSchoolInfo");
                RptAdptr.Fill(myData, "rptStdTerminalRpt");
                DetAdptr.Fill(myData, "rptStdTerminalRptDetails");
                RmkAdptr.Fill(myData, "rptStudentRemarks");
                refAdptr.Fill(myData, "rptGradeRef");
                genAdptr.Fill(myData, "rptIndGenExam");


                // The signature rows go into a standalone table because only the regrouped copy is
                // added to the DataSet. The raw rows need Title and Signature columns; without
                // them the loop below throws and the report is logged as failed.
                DataTable myTable = new DataTable();
                signAdptr.Fill(myTable);

                // Each output row holds up to three title and signature pairs, one per slot. The
                // signature columns are typed as byte arrays so image fields can bind to them.
                DataTable dtSign = new DataTable("TerminalrptSign");
                dtSign.Columns.Add("Title", typeof(string));
                dtSign.Columns.Add("Signature", typeof(Byte[]));
                dtSign.Columns.Add("Title2", typeof(string));
                dtSign.Columns.Add("Signature2", typeof(Byte[]));
                dtSign.Columns.Add("Title3", typeof(string));
                dtSign.Columns.Add("Signature3", typeof(Byte[]));

                //// Take three signature records at a time
                for (int i = 0; i < myTable.Rows.Count; )
                {
                    // Each pass takes three source rows and writes one output row. With five
                    // source rows: i=0 fills all three slots from rows 0 to 2; i=3 fills slots one
                    // and two from rows 3 and 4 and leaves slot three DBNull; then i becomes 6 and
                    // the loop ends with two output rows. An empty source table gives no output
                    // rows, but the empty TerminalrptSign table is still added.
                    DataRow dr = dtSign.NewRow();

                    dr["Title"] = myTable.Rows[i]["Title"];
                    dr["Signature"] = myTable.Rows[i]["Signature"];

                    // Slot two is filled only when row i+1 exists. Otherwise Title2 and Signature2
                    // stay DBNull in the new row.
                    if (!(i + 1 >= myTable.Rows.Count))
                    {
                        dr["Title2"] = myTable.Rows[i + 1]["Title"];
                        dr["Signature2"] = myTable.Rows[i + 1]["Signature"];
                    }

 
                    // Slot three uses the same guard with row i+2. With four source rows, the
                    // second output row has only slot one filled.
                    if (!(i + 2 >= myTable.Rows.Count))
                    {
                        dr["Title3"] = myTable.Rows[i + 2]["Title"];
                        dr["Signature3"] = myTable.Rows[i + 2]["Signature"];
                    }

                    dtSign.Rows.Add(dr);

                    // The step of three lives in the body rather than in the for header. A
                    // different step would pair signatures differently or repeat rows.
                    i = i + 3;
                }

                // This second pass puts NoSign into every empty signature slot, so each slot
                // carries some image bytes.
                for (int i = 0; i < dtSign.Rows.Count; i++)
                {
                    // A DBNull cell converts to "", so IsNullOrEmpty catches slots left unfilled
                    // and signatures the database returned as null. A byte array converts to its
                    // type name, so any stored image is kept, even a zero-length one.
                    if (string.IsNullOrEmpty(dtSign.Rows[i]["Signature"].ToString()))
                    {
                        dtSign.Rows[i]["Signature"] = NoSign;
                    }

                    // The same check for the second slot; it catches rows where fewer than two
                    // signatures remained.
                    if (string.IsNullOrEmpty(dtSign.Rows[i]["Signature2"].ToString()))
                    {
                        dtSign.Rows[i]["Signature2"] = NoSign;
                    }

                   // The same check for the third slot; it catches rows where fewer than three
                   // signatures remained.
                   if (string.IsNullOrEmpty(dtSign.Rows[i]["Signature3"].ToString()))
                    {
                        dtSign.Rows[i]["Signature3"] = NoSign;
                    }
                }

                // The regrouped table is added after every Fill and both loops have run, so it
                // appears only when the whole try block gets this far.
                myData.Tables.Add(dtSign);
                
            }
            catch (Exception ex)
            {
                // The logging has its own try, so a failure while writing the log is dropped as
                // well. Neither the original exception nor a logging exception reaches the caller.
                try
                {
                    LogItems logItem = new LogItems();
                    logItem.LogDateTime = DateTime.Now;
                    logItem.Source = ex.Source;
                    // The student ID is appended so the entry shows whose report failed. A null
                    // StudentID adds nothing to the concatenated text.
                    logItem.Message = ex.Message + "; StudentID=" + StudentID;
                    logItem.QueryString = "Terminal Report";
                    // If TargetSite is null, ToString throws here and the inner catch drops the
                    // whole log entry.
                    logItem.TargetSite = ex.TargetSite.ToString();
                    logItem.Insert();
                }
                catch { }
            }


            return myData;
        }
        
        /// <summary>
        /// Loads the same six tables as rptStdTerminalReport, in the same order, through the
        /// Enterprise Library path, and returns no TerminalrptSign table. Failures are logged and
        /// swallowed in the same way.
        /// </summary>
        public DataSet rptStdTerminalReportOld(string YearID, string TermID, string ClassID, string StudentID, string Boarding, string Gender, string TeacherID, string SubjectID, byte[] NoSign)
        {
            DataSet myData = new DataSet();
            myData.Clear();

            try
            {
                Database db = DatabaseFactory.CreateDatabase();
                DbCommand CmdRpt = db.GetStoredProcCommand("[velveRia].[rptStdTerminalRpt]");
                DbCommand CmdDetails = db.GetStoredProcCommand("[velveRia].[rptStdTerminalRptDetails]");
                DbCommand CmdRemarks = db.GetStoredProcCommand("[velveRia].[rptStudentRemarks]");
                DbCommand CmdSign = db.GetStoredProcCommand("[velveRia].[TerminalrptSign]");
                DbCommand cmdGradeRef = db.GetStoredProcCommand("[velveRia].[rptGradeRef]");
                DbCommand cmdSchoolInfo = db.GetStoredProcCommand("[velveRia].[rptSchoolInfo]");
                DbCommand cmdGenExam = db.GetStoredProcCommand("[velveRia].[rptIndGenExam]");

                // Parameter sets match those of the SqlClient version: the full filter set for the
                // report, SubjectID only for the details, and no SchoolID for remarks or general
                // exam.
                db.AddInParameter(CmdRpt, "SchoolID", DbType.String, schoolID());
                db.AddInParameter(CmdRpt, "YearID", DbType.String, YearID);
                db.AddInParameter(CmdRpt, "TermID", DbType.String, TermID);
                db.AddInParameter(CmdRpt, "ClassID", DbType.String, ClassID);
                db.AddInParameter(CmdRpt, "StudentID", DbType.String, StudentID);
                db.AddInParameter(CmdRpt, "Boarding", DbType.String, Boarding);
                db.AddInParameter(CmdRpt, "Gender", DbType.String, Gender);
                db.AddInParameter(CmdRpt, "TeacherID", DbType.String, TeacherID);



                db.AddInParameter(CmdDetails, "SchoolID", DbType.String, schoolID());
                db.AddInParameter(CmdDetails, "TermID", DbType.String, TermID);
                db.AddInParameter(CmdDetails, "ClassID", DbType.String, ClassID);
                db.AddInParameter(CmdDetails, "StudentID", DbType.String, StudentID);
                db.AddInParameter(CmdDetails, "SubjectID", DbType.String, SubjectID);

                db.AddInParameter(CmdRemarks, "TermID", DbType.String, TermID);
                db.AddInParameter(CmdRemarks, "StudentID", DbType.String, StudentID);
                db.AddInParameter(CmdRemarks, "ClassID", DbType.String, ClassID);

                db.AddInParameter(CmdSign, "SchoolID", DbType.String, schoolID());

                db.AddInParameter(cmdGenExam, "TermID", DbType.String, TermID);
                db.AddInParameter(cmdGenExam, "StudentID", DbType.String, StudentID);

                db.AddInParameter(cmdGradeRef, "SchoolID", DbType.String, schoolID());
                db.AddInParameter(cmdGradeRef, "ClassGroupID", DbType.String, new ClassesManager().getClassGroupID(ClassID));

                db.AddInParameter(cmdSchoolInfo, "SchoolID", DbType.String, schoolID());

                // The school header again comes first. Each LoadDataSet adds its table in call
                // order.
                db.LoadDataSet(cmdSchoolInfo, myData, "rptSchoolInfo");
                db.LoadDataSet(CmdRpt, myData, "rptStdTerminalRpt");
                db.LoadDataSet(CmdDetails, myData, "rptStdTerminalRptDetails");
                db.LoadDataSet(CmdRemarks, myData, "rptStudentRemarks");
                db.LoadDataSet(cmdGradeRef, myData, "rptGradeRef");
                db.LoadDataSet(cmdGenExam, myData, "rptIndGenExam");
             }
            catch (Exception ex)
            {
                try
                {
                    LogItems logItem = new LogItems();
                    logItem.LogDateTime = DateTime.Now;
                    logItem.Source = ex.Source;
                    logItem.Message = ex.Message + "; StudentID=" + StudentID;
                    logItem.QueryString = "Terminal Report";
                    logItem.TargetSite = ex.TargetSite.ToString();
                    logItem.Insert();
                }
                catch { }
            }

            return myData;
        }

        /// <summary>
        /// Whole-class variant: no StudentID is passed anywhere, so the report, details and remarks
        /// procedures return rows for the class and term as a whole. It uses different main and
        /// details procedures (rptStdTerminalRpts and rptStdTerminalRptDetailAll) and loads no
        /// general-exam table.
        /// </summary>
        public DataSet rptStdTerminalReports(string YearID, string TermID, string ClassID, string Gender, byte[] NoSign)
        {
            DataSet myData = new DataSet();
            myData.Clear();

            try
            {
                SqlConnection Con = new SqlConnection(connString);
                SqlCommand CmdRpt = new SqlCommand("[velveRia].[rptStdTerminalRpts]", Con);
                SqlCommand CmdDetails = new SqlCommand("[velveRia].[rptStdTerminalRptDetailAll]", Con);
                SqlCommand CmdRemarks = new SqlCommand("[velveRia].[rptStudentRemarks]", Con);
                SqlCommand CmdSign = new SqlCommand("[velveRia].[TerminalrptSign]", Con);
                SqlCommand cmdGradeRef = new SqlCommand("[velveRia].[rptGradeRef]", Con);
                SqlCommand cmdSchoolInfo = new SqlCommand("[velveRia].[rptSchoolInfo]", Con);

                CmdRpt.Parameters.AddWithValue("@SchoolID", schoolID());
                CmdRpt.Parameters.AddWithValue("@YearID", YearID);
                CmdRpt.Parameters.AddWithValue("@TermID", TermID);
                CmdRpt.Parameters.AddWithValue("@ClassID", ClassID);
                // The main query is filtered by year, term, class and gender only. No boarding or
                // teacher filter is passed.
                CmdRpt.Parameters.AddWithValue("@Gender", Gender);

                CmdDetails.Parameters.AddWithValue("@SchoolID", schoolID());
                CmdDetails.Parameters.AddWithValue("@TermID", TermID);
                CmdDetails.Parameters.AddWithValue("@ClassID", ClassID);

                // The remarks query gets term and class but no student. The remarks procedure is
                // the same one the single-student version calls with a StudentID.
                CmdRemarks.Parameters.AddWithValue("@TermID", TermID);
                CmdRemarks.Parameters.AddWithValue("@ClassID", ClassID);

                CmdSign.Parameters.AddWithValue("@SchoolID", schoolID());

                cmdGradeRef.Parameters.AddWithValue("@SchoolID", schoolID());
                cmdGradeRef.Parameters.AddWithValue("@ClassGroupID", new ClassesManager().getClassGroupID(ClassID));

                cmdSchoolInfo.Parameters.AddWithValue("@SchoolID", schoolID());

                CmdRpt.CommandType = CommandType.StoredProcedure;
                CmdDetails.CommandType = CommandType.StoredProcedure;
                CmdRemarks.CommandType = CommandType.StoredProcedure;
                CmdSign.CommandType = CommandType.StoredProcedure;
                cmdGradeRef.CommandType = CommandType.StoredProcedure;
                cmdSchoolInfo.CommandType = CommandType.StoredProcedure;

                SqlDataAdapter RptAdptr = new SqlDataAdapter(CmdRpt);
                SqlDataAdapter DetAdptr = new SqlDataAdapter(CmdDetails);
                SqlDataAdapter RmkAdptr = new SqlDataAdapter(CmdRemarks);
                SqlDataAdapter signAdptr = new SqlDataAdapter(CmdSign);
                SqlDataAdapter refAdptr = new SqlDataAdapter(cmdGradeRef);
                SqlDataAdapter schoolAdptr = new SqlDataAdapter(cmdSchoolInfo);

                // Table order is rptSchoolInfo, rptStdTerminalRpts, rptStdTerminalRptDetailAll,
                // rptStudentRemarks and rptGradeRef, then TerminalrptSign if the regrouping
                // completes.
                schoolAdptr.Fill(myData, "rptSchoolInfo");
                RptAdptr.Fill(myData, "rptStdTerminalRpts");
                DetAdptr.Fill(myData, "rptStdTerminalRptDetailAll");
                RmkAdptr.Fill(myData, "rptStudentRemarks");
                refAdptr.Fill(myData, "rptGradeRef");


                // The signatures are regrouped exactly as in rptStdTerminalReport: three source
                // rows per output row, with NoSign put in empty slots.
                DataTable myTable = new DataTable();
                signAdptr.Fill(myTable);

                DataTable dtSign = new DataTable("TerminalrptSign");
                dtSign.Columns.Add("Title", typeof(string));
                dtSign.Columns.Add("Signature", typeof(Byte[]));
                dtSign.Columns.Add("Title2", typeof(string));
                dtSign.Columns.Add("Signature2", typeof(Byte[]));
                dtSign.Columns.Add("Title3", typeof(string));
                dtSign.Columns.Add("Signature3", typeof(Byte[]));

                //// Take three signature records at a time
                for (int i = 0; i < myTable.Rows.Count; )
                {
                    DataRow dr = dtSign.NewRow();

                    dr["Title"] = myTable.Rows[i]["Title"];
                    dr["Signature"] = myTable.Rows[i]["Signature"];

                    if (!(i + 1 >= myTable.Rows.Count))
                    {
                        dr["Title2"] = myTable.Rows[i + 1]["Title"];
                        dr["Signature2"] = myTable.Rows[i + 1]["Signature"];
                    }


                    if (!(i + 2 >= myTable.Rows.Count))
                    {
                        dr["Title3"] = myTable.Rows[i + 2]["Title"];
                        dr["Signature3"] = myTable.Rows[i + 2]["Signature"];
                    }

                    dtSign.Rows.Add(dr);

                    i = i + 3;
                }

                for (int i = 0; i < dtSign.Rows.Count; i++)
                {
                    if (string.IsNullOrEmpty(dtSign.Rows[i]["Signature"].ToString()))
                    {
                        dtSign.Rows[i]["Signature"] = NoSign;
                    }

                    if (string.IsNullOrEmpty(dtSign.Rows[i]["Signature2"].ToString()))
                    {
                        dtSign.Rows[i]["Signature2"] = NoSign;
                    }

                    if (string.IsNullOrEmpty(dtSign.Rows[i]["Signature3"].ToString()))
                    {
                        dtSign.Rows[i]["Signature3"] = NoSign;
                    }
                }

                myData.Tables.Add(dtSign);

            }
            catch (Exception ex)
            {
                try
                {
                    LogItems logItem = new LogItems();
                    logItem.LogDateTime = DateTime.Now;
                    logItem.Source = ex.Source;
                    // There is no single student to name here, so the message carries only the
                    // exception text and a separator.
                    logItem.Message = ex.Message + "; ";
                    logItem.QueryString = "Terminal Report";
                    logItem.TargetSite = ex.TargetSite.ToString();
                    logItem.Insert();
                }
                catch { }
            }


            return myData;
        }

        
        /// <summary>
        /// Loads the header plus class positions for one exam in one term and class. The school,
        /// term, class and exam IDs all go to rptGenExamClassPos.
        /// </summary>
        public DataSet rptGenExamClassPos(string termID, string classID, string examID)
        {
            DataSet myData = new DataSet();

            Database db = DatabaseFactory.CreateDatabase();
            DbCommand cmdSchoolInfo = db.GetStoredProcCommand("[velveRia].[rptSchoolInfo]");
            DbCommand cmdgenExamClassPos = db.GetStoredProcCommand("[velveRia].[rptGenExamClassPos]");

            db.AddInParameter(cmdSchoolInfo, "SchoolID", DbType.String, schoolID());

            db.AddInParameter(cmdgenExamClassPos, "SchoolID", DbType.String, schoolID());
            db.AddInParameter(cmdgenExamClassPos, "TermID", DbType.String, termID);
            db.AddInParameter(cmdgenExamClassPos, "ClassID", DbType.String, classID);
            db.AddInParameter(cmdgenExamClassPos, "ExamID", DbType.String, examID);

            db.LoadDataSet(cmdSchoolInfo, myData, "rptSchoolInfo");
            db.LoadDataSet(cmdgenExamClassPos, myData, "rptGenExamClassPos");
            
            return myData;
        }

        /// <summary>
        /// Loads the school header plus one student's rows from rptStudentProgress. That query is
        /// keyed by school and student only, with no term or year.
        /// </summary>
        public DataSet rptStudentProgress(string studentID)
        {
            DataSet myData = new DataSet();

            Database db = DatabaseFactory.CreateDatabase();
            // The schema is written in lowercase ("velveria") here. This works only where the
            // database collation treats schema names case-insensitively.
            DbCommand cmdSchoolInfo = db.GetStoredProcCommand("[velveria].[rptSchoolInfo]");
            DbCommand cmdProgress = db.GetStoredProcCommand("[velveria].[rptStudentProgress]");

            db.AddInParameter(cmdSchoolInfo, "SchoolID", DbType.String, schoolID());

            db.AddInParameter(cmdProgress, "SchoolID", DbType.String, schoolID());
            db.AddInParameter(cmdProgress, "StudentID", DbType.String, studentID);

            db.LoadDataSet(cmdSchoolInfo, myData, "rptSchoolInfo");
            db.LoadDataSet(cmdProgress, myData, "rptStudentProgress");

            return myData;
        }


        /// <summary>
        /// Returns a dataset with a table containing Payment balance for a particular student
        /// </summary>
        public DataSet rptCurrentBalance(string ClassID, string StudentID, string Boarding)
        {
            // Shares one connection between the header and balance queries. The balance query is
            // filtered by class, student and boarding text, with no term.
            SqlConnection Con = new SqlConnection(connString);
            SqlCommand CmdReport = new SqlCommand("[velveRia].[rptCurrentBalance]", Con);
            SqlCommand CmdSchdInfo = new SqlCommand("[velveRia].[rptSchoolInfo]", Con);

            //Get all the data based on the who passes the value to the getInfo
            CmdReport.Parameters.AddWithValue("@SchoolID", schoolID());
            CmdReport.Parameters.AddWithValue("@ClassID", ClassID);
            CmdReport.Parameters.AddWithValue("@StudentID", StudentID);
            CmdReport.Parameters.AddWithValue("@Boarding", Boarding);
            CmdSchdInfo.Parameters.AddWithValue("@SchoolID", schoolID());

            CmdReport.CommandType = CommandType.StoredProcedure;
            CmdSchdInfo.CommandType = CommandType.StoredProcedure;

            SqlDataAdapter reportAdptr = new SqlDataAdapter(CmdReport);
            SqlDataAdapter schoolAdptr = new SqlDataAdapter(CmdSchdInfo);

            DataSet myData = new DataSet();
            myData.Clear();
            schoolAdptr.Fill(myData, "rptSchoolInfo");
            reportAdptr.Fill(myData, "rptCurrentBalance");
            return myData;
        }

        /// <summary>
        /// The brought-forward balance query receives class, student, term and year in addition to
        /// the school ID.
        /// </summary>
        public DataSet rptBalanceBFwd(string ClassID, string StudentID, string TermID, string YearID)
        {
            SqlConnection Con = new SqlConnection(connString);
            SqlCommand CmdReport = new SqlCommand("[velveRia].[rptBalanceBFwd]", Con);
            SqlCommand CmdSchdInfo = new SqlCommand("[velveRia].[rptSchoolInfo]", Con);

            //Get all the data based on the who passes the value to the getInfo
            CmdReport.Parameters.AddWithValue("@SchoolID", schoolID());
            CmdReport.Parameters.AddWithValue("@ClassID", ClassID);
            CmdReport.Parameters.AddWithValue("@StudentID", StudentID);
            CmdReport.Parameters.AddWithValue("@TermID", TermID);
            CmdReport.Parameters.AddWithValue("@YearID", YearID);
            CmdSchdInfo.Parameters.AddWithValue("@SchoolID", schoolID());

            CmdReport.CommandType = CommandType.StoredProcedure;
            CmdSchdInfo.CommandType = CommandType.StoredProcedure;

            SqlDataAdapter reportAdptr = new SqlDataAdapter(CmdReport);
            SqlDataAdapter schoolAdptr = new SqlDataAdapter(CmdSchdInfo);

            DataSet myData = new DataSet();
            myData.Clear();
            schoolAdptr.Fill(myData, "rptSchoolInfo");
            reportAdptr.Fill(myData, "rptBalanceBFwd");
            return myData;
        }


        /// <summary>
        /// Loads payments for one student in one term, with the school header first.
        /// </summary>
        public DataSet rptTermPayments(string StudentID, string TermID)
        {
            SqlConnection Con = new SqlConnection(connString);
            SqlCommand CmdReport = new SqlCommand("[velveRia].[rptTermPayments]", Con);
            SqlCommand CmdSchdInfo = new SqlCommand("[velveRia].[rptSchoolInfo]", Con);

            //Get all the data based on the who passes the value to the getInfo
            CmdReport.Parameters.AddWithValue("@SchoolID", schoolID());
            CmdReport.Parameters.AddWithValue("@TermID", TermID);
            CmdReport.Parameters.AddWithValue("@StudentID", StudentID);
            CmdSchdInfo.Parameters.AddWithValue("@SchoolID", schoolID());

            CmdReport.CommandType = CommandType.StoredProcedure;
            CmdSchdInfo.CommandType = CommandType.StoredProcedure;

            SqlDataAdapter reportAdptr = new SqlDataAdapter(CmdReport);
            SqlDataAdapter schoolAdptr = new SqlDataAdapter(CmdSchdInfo);

            DataSet myData = new DataSet();
            myData.Clear();
            schoolAdptr.Fill(myData, "rptSchoolInfo");
            reportAdptr.Fill(myData, "rptTermPayments");
            return myData;
        }

        /// <summary>
        /// Puts the balance and term-payment queries used by rptCurrentBalance and rptTermPayments
        /// into one DataSet with three tables. Each query gets the same parameters as in those
        /// methods: TermID goes only to the payments query, and ClassID and Boarding only to the
        /// balance query.
        /// </summary>
        public DataSet rptStdFinancialStatus(string StudentID, string TermID, string ClassID, string Boarding)
        {
            SqlConnection Con = new SqlConnection(connString);
            SqlCommand CmdCurrentBalance = new SqlCommand("[velveRia].[rptCurrentBalance]", Con);
            SqlCommand CmdTermPayments = new SqlCommand("[velveRia].[rptTermPayments]", Con);
            SqlCommand CmdSchdInfo = new SqlCommand("[velveRia].[rptSchoolInfo]", Con);

            //Get all the data based on the who passes the value to the getInfo
            CmdCurrentBalance.Parameters.AddWithValue("@SchoolID", schoolID());
            CmdCurrentBalance.Parameters.AddWithValue("@ClassID", ClassID);
            CmdCurrentBalance.Parameters.AddWithValue("@StudentID", StudentID);
            CmdCurrentBalance.Parameters.AddWithValue("@Boarding", Boarding);

            CmdTermPayments.Parameters.AddWithValue("@SchoolID", schoolID());
            CmdTermPayments.Parameters.AddWithValue("@TermID", TermID);
            CmdTermPayments.Parameters.AddWithValue("@StudentID", StudentID);

            CmdSchdInfo.Parameters.AddWithValue("@SchoolID", schoolID());

            CmdCurrentBalance.CommandType = CommandType.StoredProcedure;
            CmdTermPayments.CommandType = CommandType.StoredProcedure;
            CmdSchdInfo.CommandType = CommandType.StoredProcedure;


            SqlDataAdapter balanceAdptr = new SqlDataAdapter(CmdCurrentBalance);
            SqlDataAdapter paymentsAdptr = new SqlDataAdapter(CmdTermPayments);
            SqlDataAdapter schoolAdptr = new SqlDataAdapter(CmdSchdInfo);

            DataSet myData = new DataSet();
            myData.Clear();
            // Table order is rptSchoolInfo, rptCurrentBalance, rptTermPayments.
            schoolAdptr.Fill(myData,"rptSchoolInfo");
            balanceAdptr.Fill(myData, "rptCurrentBalance");
            paymentsAdptr.Fill(myData, "rptTermPayments");
            return myData;
        }

        public DataSet rptStdBill(string StudentID, string TermID, string ClassID, string Boarding)
        {
            bool boarder = false;

            bool allowFunctions = true;//Is True for active term and student

            // Only "day" in any letter case, such as "Day" or "DAY", marks a day student. Any
            // other text, including "" or "Boarding", marks a boarder. A null Boarding throws
            // NullReferenceException here, before any query runs.
            if (Boarding.ToLower() == "day")
                boarder = false;
            else
                boarder = true;


            allowFunctions = true;//Is enbaled unles the terms are not matching

            try
            {
                // The current term is compared with TermID by exact, case-sensitive string
                // equality, so values that differ only in letter case or surrounding spaces count
                // as different terms.
                string schmangerTerm = new school(new GetUser().SchoolID).getCurrentTerm();

                if (schmangerTerm == TermID)
                    allowFunctions = true;
                else
                    allowFunctions = false;
            }
            catch
            {
                // Any failure while reading the current term counts as "not current". The bill is
                // then built as for a past term instead of the method failing.
                allowFunctions = false;
            }

            SqlConnection Con = new SqlConnection(connString);
            SqlCommand CmdDemo = new SqlCommand("[velveRia].[rptStudentDemo]", Con);
            SqlCommand cmdFees = new SqlCommand("[velveRia].[getClassFees]", Con);
            SqlCommand cmdAddFees = new SqlCommand("[velveRia].[getAddFees]", Con);
            SqlCommand cmdschol = new SqlCommand("[velveRia].[getStudentScholarship]", Con);
            SqlCommand CmdSchdInfo = new SqlCommand("[velveRia].[rptSchoolInfo]", Con);
            // These three procedures live in the myfinance schema, unlike the velveRia procedures
            // above.
            SqlCommand cmdPrevBal = new SqlCommand("[myfinance].[rptBalBfwd]", Con);
            SqlCommand cmdPayments = new SqlCommand("[myfinance].[StudentBillPart]", Con);
            SqlCommand cmdSign = new SqlCommand("[myfinance].[rptFinSignature]", Con);
            // Each command has its own parameter collection, so setting the signature parameter
            // before the others has no effect on them.
            cmdSign.Parameters.AddWithValue("@SchoolID", schoolID());


            //Get all the data based on the who passes the value to the getInfo
            CmdDemo.Parameters.AddWithValue("@StudentID", StudentID);

            CmdDemo.Parameters.AddWithValue("@SchoolID", schoolID());

            cmdFees.Parameters.AddWithValue("@SchoolID", schoolID());
            cmdFees.Parameters.AddWithValue("@Term", TermID);
            cmdFees.Parameters.AddWithValue("@ClassID", ClassID);
            // getClassFees receives the flag as the text "True" or "False" from bool.ToString().
            // getStudentScholarship below receives it as a bit, because AddWithValue infers bit
            // from a bool.
            cmdFees.Parameters.AddWithValue("@Boarding", boarder.ToString());

            cmdAddFees.Parameters.AddWithValue("@SchoolID", schoolID());
            cmdAddFees.Parameters.AddWithValue("@TermID", TermID);
            cmdAddFees.Parameters.AddWithValue("@StudentID", StudentID);

            cmdschol.Parameters.AddWithValue("@SchoolID", schoolID());
            cmdschol.Parameters.AddWithValue("@TermID", TermID);
            cmdschol.Parameters.AddWithValue("@StudentID", StudentID );
            cmdschol.Parameters.AddWithValue("@Boarding", boarder);

            CmdSchdInfo.Parameters.AddWithValue("@SchoolID", schoolID());

            cmdPrevBal.Parameters.AddWithValue("@SchoolID", schoolID());
            cmdPrevBal.Parameters.AddWithValue("@TermID", TermID);
            cmdPrevBal.Parameters.AddWithValue("@StudentID", StudentID);
            // A bool sent through AddWithValue becomes a SQL bit, so @IsCurrent is 1 only for the
            // current term.
            cmdPrevBal.Parameters.AddWithValue("@IsCurrent", allowFunctions);

            cmdPayments.Parameters.AddWithValue("@SchoolID", schoolID());
            cmdPayments.Parameters.AddWithValue("@StudentID", StudentID);
            cmdPayments.Parameters.AddWithValue("@TermID", TermID);
            // The payments procedure also gets ClassID, which the brought-forward balance
            // procedure above does not.
            cmdPayments.Parameters.AddWithValue("@ClassID", ClassID);

            CmdDemo.CommandType = CommandType.StoredProcedure;
            cmdFees.CommandType = CommandType.StoredProcedure;
            cmdAddFees.CommandType = CommandType.StoredProcedure;
            cmdschol.CommandType = CommandType.StoredProcedure;
            CmdSchdInfo.CommandType = CommandType.StoredProcedure;
            cmdPrevBal.CommandType = CommandType.StoredProcedure;
            cmdPayments.CommandType = CommandType.StoredProcedure;
            cmdSign.CommandType = CommandType.StoredProcedure;

            SqlDataAdapter demoAdptr = new SqlDataAdapter(CmdDemo);
            SqlDataAdapter feesAdptr = new SqlDataAdapter(cmdFees);
            SqlDataAdapter addFeesAdptr = new SqlDataAdapter(cmdAddFees);
            SqlDataAdapter scholAdptr = new SqlDataAdapter(cmdschol);
            SqlDataAdapter schoolAdptr = new SqlDataAdapter(CmdSchdInfo);
            SqlDataAdapter prevAdptr = new SqlDataAdapter(cmdPrevBal);
            SqlDataAdapter paymentsAdptr = new SqlDataAdapter(cmdPayments);
            SqlDataAdapter signAdptr = new SqlDataAdapter(cmdSign);


            DataSet myData = new DataSet();
            myData.Clear();

            // Unlike the other methods, the student table is filled before the school header, so
            // rptStudentDemo is Tables[0] and rptSchoolInfo is Tables[1]. After them come fees,
            // additional fees, scholarship, balance brought forward, payments and signature.
            demoAdptr.Fill(myData, "rptStudentDemo");
            schoolAdptr.Fill(myData, "rptSchoolInfo");
            feesAdptr.Fill(myData, "getClassFees");
            addFeesAdptr.Fill(myData, "getAddFees");
            scholAdptr.Fill(myData, "getStudentScholarship");
            prevAdptr.Fill(myData, "rptBalBfwd");
            paymentsAdptr.Fill(myData, "StudentBillPart");
            signAdptr.Fill(myData, "rptFinSignature");
           
            return myData;
        }

        /// <summary>
        /// AddWithValue types DateTime values as SQL datetime, so the time of day in DateFrom and
        /// DateTo reaches the procedure. The itemized and expense methods further down send
        /// DbType.Date and drop the time.
        /// </summary>
        public DataSet rptAllCombinedPayments(DateTime DateFrom, DateTime DateTo)
        {
            SqlConnection Con = new SqlConnection(connString);
            SqlCommand CmdReport = new SqlCommand("[velveRia].[rptAllCombinedPayments]", Con);
            SqlCommand CmdSchdInfo = new SqlCommand("[velveRia].[rptSchoolInfo]", Con);

            //Get all the data based on the who passes the value to the getInfo
            CmdReport.Parameters.AddWithValue("@SchoolID", schoolID());
            CmdReport.Parameters.AddWithValue("@DateFrom", DateFrom);
            CmdReport.Parameters.AddWithValue("@DateTo", DateTo);

            CmdSchdInfo.Parameters.AddWithValue("@SchoolID", schoolID());
            CmdReport.CommandType = CommandType.StoredProcedure;
            CmdSchdInfo.CommandType = CommandType.StoredProcedure;
            SqlDataAdapter reportAdptr = new SqlDataAdapter(CmdReport);
            SqlDataAdapter schoolAdptr = new SqlDataAdapter(CmdSchdInfo);

            DataSet myData = new DataSet();
            myData.Clear();
            schoolAdptr.Fill(myData, "rptSchoolInfo");
            reportAdptr.Fill(myData, "rptAllCombinedPayments");
            return myData;
        }

        /// <summary>
        /// Combines the date range with student, class and boarding filters. The dates keep their
        /// time of day, as in rptAllCombinedPayments.
        /// </summary>
        public DataSet rptAllFeesPayments(DateTime DateFrom, DateTime DateTo, string StudentID, string ClassID, string Boarding)
        {
            SqlConnection Con = new SqlConnection(connString);
            SqlCommand CmdReport = new SqlCommand("[velveRia].[rptAllFeesPayments]", Con);
            SqlCommand CmdSchdInfo = new SqlCommand("[velveRia].[rptSchoolInfo]", Con);

            //Get all the data based on the who passes the value to the getInfo
            CmdReport.Parameters.AddWithValue("@SchoolID", schoolID());
            CmdReport.Parameters.AddWithValue("@DateFrom", DateFrom);
            CmdReport.Parameters.AddWithValue("@DateTo", DateTo);
            CmdReport.Parameters.AddWithValue("@StudentID", StudentID);
            CmdReport.Parameters.AddWithValue("@ClassID", ClassID);
            CmdReport.Parameters.AddWithValue("@Boarding", Boarding);

            CmdSchdInfo.Parameters.AddWithValue("@SchoolID", schoolID());
            CmdReport.CommandType = CommandType.StoredProcedure;
            CmdSchdInfo.CommandType = CommandType.StoredProcedure;
            SqlDataAdapter reportAdptr = new SqlDataAdapter(CmdReport);
            SqlDataAdapter schoolAdptr = new SqlDataAdapter(CmdSchdInfo);

            DataSet myData = new DataSet();
            myData.Clear();
            schoolAdptr.Fill(myData, "rptSchoolInfo");
            reportAdptr.Fill(myData, "rptAllFeesPayments");
            return myData;
        }

        /// <summary>
        /// Filters payments by date range and PaymentTypeID. As above, the dates are sent with
        /// their time of day.
        /// </summary>
        public DataSet rptAllOtherPayments(DateTime DateFrom, DateTime DateTo, string PaymentTypeID)
        {
            SqlConnection Con = new SqlConnection(connString);
            SqlCommand CmdReport = new SqlCommand("[velveRia].[rptAllOtherPayments]", Con);
            SqlCommand CmdSchdInfo = new SqlCommand("[velveRia].[rptSchoolInfo]", Con);

            //Get all the data based on the who passes the value to the getInfo
            CmdReport.Parameters.AddWithValue("@SchoolID", schoolID());
            CmdReport.Parameters.AddWithValue("@DateFrom", DateFrom);
            CmdReport.Parameters.AddWithValue("@DateTo", DateTo);
            CmdReport.Parameters.AddWithValue("@PaymentTypeID", PaymentTypeID);

            CmdSchdInfo.Parameters.AddWithValue("@SchoolID", schoolID());
            CmdReport.CommandType = CommandType.StoredProcedure;
            CmdSchdInfo.CommandType = CommandType.StoredProcedure;
            SqlDataAdapter reportAdptr = new SqlDataAdapter(CmdReport);
            SqlDataAdapter schoolAdptr = new SqlDataAdapter(CmdSchdInfo);

            DataSet myData = new DataSet();
            myData.Clear();
            schoolAdptr.Fill(myData, "rptSchoolInfo");
            reportAdptr.Fill(myData, "rptAllOtherPayments");
            return myData;
        }

        /// <summary>
        /// No date is passed, so the procedure decides what counts as today. The caller supplies
        /// student, class and boarding filters.
        /// </summary>
        public DataSet rptTodayFeesPayments(string StudentID, string ClassID, string Boarding)
        {
            SqlConnection Con = new SqlConnection(connString);
            SqlCommand CmdTodayRpt = new SqlCommand("[velveRia].[rptTodayFeesPayments]", Con);
            SqlCommand CmdSchdInfo = new SqlCommand("[velveRia].[rptSchoolInfo]", Con);

            CmdTodayRpt.Parameters.AddWithValue("@SchoolID", schoolID());
            CmdTodayRpt.Parameters.AddWithValue("@StudentID", StudentID);
            CmdTodayRpt.Parameters.AddWithValue("@ClassID", ClassID);
            CmdTodayRpt.Parameters.AddWithValue("@Boarding", Boarding);
            CmdSchdInfo.Parameters.AddWithValue("@SchoolID", schoolID());
            CmdTodayRpt.CommandType = CommandType.StoredProcedure;
            CmdSchdInfo.CommandType = CommandType.StoredProcedure;

            SqlDataAdapter todayAdptr = new SqlDataAdapter(CmdTodayRpt);
            SqlDataAdapter schoolAdptr = new SqlDataAdapter(CmdSchdInfo);

            DataSet myData = new DataSet();
            myData.Clear();
            schoolAdptr.Fill(myData, "rptSchoolInfo");
            todayAdptr.Fill(myData, "rptTodayFeesPayments");
            return myData;
        }

        /// <summary>
        /// The report procedure is called with no parameters at all, not even SchoolID, so this
        /// method does not narrow its rows by school.
        /// </summary>
        public DataSet rptTodayOtherPayments()
        {
            DataSet myData = new DataSet();

            Database db = DatabaseFactory.CreateDatabase();

            DbCommand cmdSchooInfo = db.GetStoredProcCommand("[velveRia].[rptSchoolInfo]");
            DbCommand cmdTodayRpt = db.GetStoredProcCommand("[velveRia].[rptTodayOtherPayments]");

            db.AddInParameter(cmdSchooInfo, "SchoolID", DbType.String, schoolID());

            db.LoadDataSet(cmdSchooInfo, myData, "rptSchoolInfo");
            db.LoadDataSet(cmdTodayRpt, myData, "rptTodayOtherPayments");

            return myData;
        }

        /// <summary>
        /// Like rptTodayOtherPayments, only the header gets the school ID; the combined-payments
        /// procedure runs without parameters.
        /// </summary>
        public DataSet rptTodayCombinedPayments()
        {
            DataSet myData = new DataSet();

            Database db = DatabaseFactory.CreateDatabase();

            DbCommand cmdSchooInfo = db.GetStoredProcCommand("[velveRia].[rptSchoolInfo]");
            DbCommand cmdTodayRpt = db.GetStoredProcCommand("[velveRia].[rptTodayCombinedPayments]");


            db.AddInParameter(cmdSchooInfo, "SchoolID", DbType.String, schoolID());


            db.LoadDataSet(cmdSchooInfo, myData, "rptSchoolInfo");
            db.LoadDataSet(cmdTodayRpt, myData, "rptTodayCombinedPayments");

            return myData;
        }


        
        /// <summary>
        /// This method returns overall position report
        /// </summary>
        public DataSet rptOverAllPos(string ClassID, string LevelID, string TermID)
        {
            // Runs the overall-position report for one term, with class and level passed as
            // filters. The parameters follow the method's order of class, level and term only
            // loosely, but they bind by name.
            DataSet myData = new DataSet();

            Database db = DatabaseFactory.CreateDatabase();
            DbCommand cmdSchool = db.GetStoredProcCommand("[velveRia].[rptSchoolInfo]");
            DbCommand cmdReport = db.GetStoredProcCommand("[velveRia].[rptOverAllPos]");

            //Parameters, Schooldetails
            db.AddInParameter(cmdSchool, "SchoolID", DbType.String, schoolID());

            //Parameters, Grand report
            db.AddInParameter(cmdReport, "SchoolID", DbType.String, schoolID());
            db.AddInParameter(cmdReport, "TermID", DbType.String, TermID);
            db.AddInParameter(cmdReport, "ClassID", DbType.String, ClassID);
            db.AddInParameter(cmdReport, "LevelID", DbType.String, LevelID);

            //Load datatables/Build dataset
            db.LoadDataSet(cmdSchool, myData, "rptSchoolInfo");
            db.LoadDataSet(cmdReport, myData, "rptOverAllPos");
            return myData;
        }
        
        
        /// <summary>
        /// This method returns class performance report.
        /// </summary>
        public DataSet rptClassPerform(string ClassID, string TermID)
        {
            // Runs the class performance report for one class in one term, with the school header
            // first.
            DataSet myData = new DataSet();

            Database db = DatabaseFactory.CreateDatabase();
            DbCommand cmdSchool = db.GetStoredProcCommand("[velveRia].[rptSchoolInfo]");
            
            DbCommand cmdReport = db.GetStoredProcCommand("[velveRia].[rptClassPerform]");

            //Parameters, Schooldetails
            db.AddInParameter(cmdSchool, "SchoolID", DbType.String, schoolID());

            //Parameters, Grand report
            db.AddInParameter(cmdReport, "SchoolID", DbType.String, schoolID());
            db.AddInParameter(cmdReport, "TermID", DbType.String, TermID);
            db.AddInParameter(cmdReport, "ClassID", DbType.String, ClassID);

            //Load datatables/Build dataset
            db.LoadDataSet(cmdSchool, myData, "rptSchoolInfo");
            db.LoadDataSet(cmdReport, myData, "rptClassPerform");
            return myData;
        }

        /// <summary>
        /// This method lists students permitted to check-out.
        /// </summary>
        public DataSet rptPermitStudents(string ClassID, string StudentID, bool IsPermited)
        {
            // IsPermited is a non-nullable bool, so DbType.Boolean always sends true or false and
            // never a null filter.
            DataSet myData = new DataSet();

            Database db = DatabaseFactory.CreateDatabase();
            DbCommand cmdSchool = db.GetStoredProcCommand("[velveRia].[rptSchoolInfo]");
            DbCommand cmdReport = db.GetStoredProcCommand("[velveRia].[rptPermitStudents]");

            //Parameters, Schooldetails
            db.AddInParameter(cmdSchool, "SchoolID", DbType.String, schoolID());

            //Parameters, Grand report
            db.AddInParameter(cmdReport, "SchoolID", DbType.String, schoolID());
            db.AddInParameter(cmdReport, "ClassID", DbType.String, ClassID);
            db.AddInParameter(cmdReport, "StudentID", DbType.String, StudentID);
            db.AddInParameter(cmdReport, "IsPermited", DbType.Boolean, IsPermited);

            //Load datatables/Build dataset
            db.LoadDataSet(cmdSchool, myData, "rptSchoolInfo");
            db.LoadDataSet(cmdReport, myData, "rptPermitStudents");
            return myData;
        }

        /// <summary>
        /// This method produces report for students leaving home for legitimate purpose.
        /// </summary>
        public DataSet rptPermits(string StudentID, string ClassID)
        {
            // Builds the DataSet from two tables made elsewhere: the header from rptSchoolInfo()
            // in this class and the permit rows from PermitManager.getPermits. DataSet.Tables.Add
            // throws if a table already belongs to another DataSet or if its name repeats one
            // already in the set, so the permit table must be free and must not be named
            // rptSchoolInfo.
            DataSet myData = new DataSet();

            // rptSchoolInfo() returns a table already named rptSchoolInfo, so the header keeps the
            // same name as in the other report DataSets.
            DataTable dtSchool = rptSchoolInfo();

            DataTable dtStudent = new PermitManager().getPermits(StudentID, ClassID);

            //Load datatables/Build dataset
            myData.Tables.Add(dtSchool);
            // The permit table keeps whatever name getPermits gave it. Layouts binding to it
            // depend on that name, not on this method.
            myData.Tables.Add(dtStudent);
            
            return myData;
        }

        
        /// <summary>
        /// This method returns current students in a particular Level
        /// </summary>
        public DataSet rptCurrentStudents(string LevelID, string TermID)
        {
            // Lists current students for one level and term, passing level and term with the
            // school ID.
            DataSet myData = new DataSet();

            Database db = DatabaseFactory.CreateDatabase();
            DbCommand cmdSchool = db.GetStoredProcCommand("[velveRia].[rptSchoolInfo]");
            DbCommand cmdReport = db.GetStoredProcCommand("[velveRia].[rptCurrentStudents]");

            //Parameters, Schooldetails
            db.AddInParameter(cmdSchool, "SchoolID", DbType.String, schoolID());

            //Parameters, Grand report
            db.AddInParameter(cmdReport, "SchoolID", DbType.String, schoolID());
            db.AddInParameter(cmdReport, "LevelID", DbType.String, LevelID);
            db.AddInParameter(cmdReport, "TermID", DbType.String, TermID);

            //Load datatables/Build dataset
            db.LoadDataSet(cmdSchool, myData, "rptSchoolInfo");
            db.LoadDataSet(cmdReport, myData, "rptCurrentStudents");
            return myData;
        }

        /// <summary>
        /// Builds a class-level bill that is not tied to a student: the school header, the generic
        /// fee lines for term, class and boarding, and the finance signature. Here boarder arrives
        /// as a bool rather than as the text used by rptStdBill.
        /// </summary>
        public DataSet rptGenericBill(string termID, string classID, bool boarder)
        {
            DataSet myData = new DataSet();

            Database db = DatabaseFactory.CreateDatabase();

            DbCommand cmdSchoolInfo = db.GetStoredProcCommand("[velveRia].[rptSchoolInfo]");
            DbCommand cmdGenericFees = db.GetStoredProcCommand("[myfinance].[rptGenericBill]");
            DbCommand cmdSign = db.GetStoredProcCommand("[myfinance].[rptFinSignature]");

            db.AddInParameter(cmdSchoolInfo, "SchoolID", DbType.String, schoolID());

            db.AddInParameter(cmdGenericFees, "SchoolID", DbType.String, schoolID());
            db.AddInParameter(cmdGenericFees, "TermID", DbType.String, termID);
            db.AddInParameter(cmdGenericFees, "ClassID", DbType.String, classID);

            db.AddInParameter(cmdSign, "SchoolID", DbType.String, schoolID()); 
            
            // This parameter is added after the signature setup but still belongs to
            // cmdGenericFees. SqlClient binds stored-procedure parameters by name, so its position
            // in the collection doesn't matter.
            db.AddInParameter(cmdGenericFees, "Boarding", DbType.Boolean, boarder);

            db.LoadDataSet(cmdSchoolInfo, myData, "rptSchoolInfo");
            db.LoadDataSet(cmdGenericFees, myData, "rptGenericBill");
            db.LoadDataSet(cmdSign, myData, "rptFinSignature");
            return myData;
        }

        /// <summary>
        /// Returns the school header as a standalone table for callers that assemble their own
        /// DataSet, such as rptPermits. Filling a DataTable directly leaves it outside any DataSet,
        /// so the caller can add it to one.
        /// </summary>
        public DataTable rptSchoolInfo()
        {
            SqlConnection Con = new SqlConnection(connString);
            SqlCommand CmdSchdInfo = new SqlCommand("[velveRia].[rptSchoolInfo]", Con);

            CmdSchdInfo.Parameters.AddWithValue("@SchoolID", schoolID());
            CmdSchdInfo.CommandType = CommandType.StoredProcedure;
            SqlDataAdapter schoolAdptr = new SqlDataAdapter(CmdSchdInfo);

            // The name matches the table name used elsewhere, so layouts bind the same way
            // whichever method supplied the header.
            DataTable myData = new DataTable("rptSchoolInfo");
            myData.Clear();
            schoolAdptr.Fill(myData);

            return myData;
        }

        /// <summary>
        /// Runs today's itemized finance report, passing the school ID only. The procedure decides
        /// which day counts as today.
        /// </summary>
        public DataSet rptTodayitemized()
        {
            DataSet myData = new DataSet();

            Database db = DatabaseFactory.CreateDatabase();

            DbCommand cmdSchool = db.GetStoredProcCommand("[velveRia].[rptSchoolInfo]");
            DbCommand cmdReport = db.GetStoredProcCommand("[myfinance].[rptTodayItemized]");

            db.AddInParameter(cmdSchool, "SchoolID", DbType.String, schoolID());

            db.AddInParameter(cmdReport, "SchoolID", DbType.String, schoolID());

            db.LoadDataSet(cmdSchool, myData, "rptSchoolInfo");
            db.LoadDataSet(cmdReport, myData, "rptTodayItemized");
            return myData;
        }

        /// <summary>
        /// DbType.Date sends only the date part, so both bounds are whole days. A DateTo with an
        /// afternoon time arrives as midnight of that day, and whether that day's rows are included
        /// depends on how the procedure compares the bounds.
        /// </summary>
        public DataSet rptPeriodicItemized(DateTime DateFrom, DateTime DateTo)
        {
            DataSet myData = new DataSet();

            Database db = DatabaseFactory.CreateDatabase();

            DbCommand cmdSchool = db.GetStoredProcCommand("[velveRia].[rptSchoolInfo]");
            DbCommand cmdReport = db.GetStoredProcCommand("[myfinance].[rptPeriodicItemized]");

            db.AddInParameter(cmdSchool, "SchoolID", DbType.String, schoolID());

            db.AddInParameter(cmdReport, "SchoolID", DbType.String, schoolID());
            db.AddInParameter(cmdReport, "DateFrom", DbType.Date, DateFrom);
            db.AddInParameter(cmdReport, "DateTo", DbType.Date, DateTo);

            db.LoadDataSet(cmdSchool, myData, "rptSchoolInfo");
            db.LoadDataSet(cmdReport, myData, "rptPeriodicItemized");
            return myData;
        }

        /// <summary>
        /// Loads fee income and expense figures for a date range. As in rptPeriodicItemized, the
        /// bounds go as DbType.Date without time.
        /// </summary>
        public DataSet rptFeesExpense(DateTime DateFrom, DateTime DateTo)
        {
            DataSet myData = new DataSet();

            Database db = DatabaseFactory.CreateDatabase();

            DbCommand cmdSchool = db.GetStoredProcCommand("[velveRia].[rptSchoolInfo]");
            DbCommand cmdReport = db.GetStoredProcCommand("[myfinance].[rptFeesExpense]");

            db.AddInParameter(cmdSchool, "SchoolID", DbType.String, schoolID());

            db.AddInParameter(cmdReport, "SchoolID", DbType.String, schoolID());
            db.AddInParameter(cmdReport, "DateFrom", DbType.Date, DateFrom);
            db.AddInParameter(cmdReport, "DateTo", DbType.Date, DateTo); 

            db.LoadDataSet(cmdSchool, myData, "rptSchoolInfo");
            db.LoadDataSet(cmdReport, myData, "rptFeesExpense");
            return myData;
        }

        /// <summary>
        /// Loads expenses for a date range with the school header. The bounds are date-only.
        /// </summary>
        public DataSet rptExpenses(DateTime DateFrom, DateTime DateTo)
        {
            DataSet myData = new DataSet();

            Database db = DatabaseFactory.CreateDatabase();

            DbCommand cmdSchool = db.GetStoredProcCommand("[velveRia].[rptSchoolInfo]");
            DbCommand cmdReport = db.GetStoredProcCommand("[myfinance].[rptExpenses]");

            db.AddInParameter(cmdSchool, "SchoolID", DbType.String, schoolID());

            db.AddInParameter(cmdReport, "SchoolID", DbType.String, schoolID());
            db.AddInParameter(cmdReport, "DateFrom", DbType.Date, DateFrom);
            db.AddInParameter(cmdReport, "DateTo", DbType.Date, DateTo);

            db.LoadDataSet(cmdSchool, myData, "rptSchoolInfo");
            db.LoadDataSet(cmdReport, myData, "rptExpenses");
            return myData;
        }

        /// <summary>
        /// This method returns staff list data set for report
        /// </summary>
        public DataSet rptStaffList()
        {
            // Loads the staff list for the current school, with the header first.
            DataSet myData = new DataSet();

            Database db = DatabaseFactory.CreateDatabase();
            DbCommand cmdSchool = db.GetStoredProcCommand("[velveRia].[rptSchoolInfo]");
            DbCommand cmdStaff = db.GetStoredProcCommand("[velveRia].[rptStaffList]");

            db.AddInParameter(cmdSchool, "SchoolID", DbType.String, schoolID());

            db.AddInParameter(cmdStaff, "SchoolID", DbType.String, schoolID());

            db.LoadDataSet(cmdSchool, myData, "rptSchoolInfo");
            db.LoadDataSet(cmdStaff, myData, "rptStaffList");

            return myData;
        }

       
        /// <summary>
        /// This method returns non teaching staff data set for report
        /// </summary>
        public DataSet rptNonTeachStaff()
        {
            // Loads the non-teaching staff for the current school; the shape is the same as
            // rptStaffList.
            DataSet myData = new DataSet();

            Database db = DatabaseFactory.CreateDatabase();
            DbCommand cmdSchool = db.GetStoredProcCommand("[velveRia].[rptSchoolInfo]");
            DbCommand cmdStaff = db.GetStoredProcCommand("[velveRia].[rptNonTeachStaff]");

            db.AddInParameter(cmdSchool, "SchoolID", DbType.String, schoolID());

            db.AddInParameter(cmdStaff, "SchoolID", DbType.String, schoolID());

            db.LoadDataSet(cmdSchool, myData, "rptSchoolInfo");
            db.LoadDataSet(cmdStaff, myData, "rptNonTeachStaff");

            return myData;
        }

        /// <summary>
        /// This method returns a dataset containing index records and count of items in that index
        /// This is important when you need to produce a catalogue or read list for a genre of a book
        /// </summary>
        public DataSet rptBibsByCollection(string collectID, string mediaTypeID)
        {
            // Library report from the iLibrary schema. Only the header gets SchoolID; the
            // catalogue query is filtered by collection and media type alone.
            SqlConnection Con = new SqlConnection(connString);
            SqlCommand CmdSchdInfo = new SqlCommand("[velveRia].[rptSchoolInfo]", Con);
            SqlCommand CmdReport = new SqlCommand("[iLibrary].[rptBibsByCollection]", Con);

            CmdSchdInfo.Parameters.AddWithValue("@SchoolID", schoolID());
            CmdReport.Parameters.AddWithValue("@CollectID", collectID);
            CmdReport.Parameters.AddWithValue("@MediaTypeID", mediaTypeID);

            CmdReport.CommandType = CommandType.StoredProcedure;
            CmdSchdInfo.CommandType = CommandType.StoredProcedure;
            
            SqlDataAdapter reportAdptr = new SqlDataAdapter(CmdReport);
            SqlDataAdapter schoolAdptr = new SqlDataAdapter(CmdSchdInfo);

            DataSet myData = new DataSet();
            myData.Clear();
            schoolAdptr.Fill(myData, "rptSchoolInfo");
            reportAdptr.Fill(myData, "rptBibsByCollection");
            return myData;
        }

        public DataSet rptBibsByStatus(string statusID)
        {
            SqlConnection Con = new SqlConnection(connString);
            SqlCommand CmdSchdInfo = new SqlCommand("[velveRia].[rptSchoolInfo]", Con);
            SqlCommand CmdReport = new SqlCommand("[iLibrary].[rptBibsByStatus]", Con);

            CmdSchdInfo.Parameters.AddWithValue("@SchoolID", schoolID());
            // The procedure's parameter is named @Status even though the method argument is
            // statusID. Names must match because binding is by name.
            CmdReport.Parameters.AddWithValue("@Status", statusID);

            CmdReport.CommandType = CommandType.StoredProcedure;
            CmdSchdInfo.CommandType = CommandType.StoredProcedure;

            SqlDataAdapter schoolAdptr = new SqlDataAdapter(CmdSchdInfo);
            SqlDataAdapter reportAdptr = new SqlDataAdapter(CmdReport);

            DataSet myData = new DataSet();
            myData.Clear();
            schoolAdptr.Fill(myData, "rptSchoolInfo");
            reportAdptr.Fill(myData, "rptBibsByStatus");
            return myData;
        }

        /// <summary>
        /// Lists copies for one barcode. As with the other library reports, the school ID goes only
        /// to the header.
        /// </summary>
        public DataSet rptCopies(string barcode)
        {
            SqlConnection Con = new SqlConnection(connString);
            SqlCommand CmdSchdInfo = new SqlCommand("[velveRia].[rptSchoolInfo]", Con);
            SqlCommand CmdReport = new SqlCommand("[iLibrary].[rptCopies]", Con);

            CmdSchdInfo.Parameters.AddWithValue("@SchoolID", schoolID());
            CmdReport.Parameters.AddWithValue("@Barcode", barcode);

            CmdReport.CommandType = CommandType.StoredProcedure;
            CmdSchdInfo.CommandType = CommandType.StoredProcedure;

            SqlDataAdapter schoolAdptr = new SqlDataAdapter(CmdSchdInfo);
            SqlDataAdapter reportAdptr = new SqlDataAdapter(CmdReport);

            DataSet myData = new DataSet();
            myData.Clear();
            schoolAdptr.Fill(myData, "rptSchoolInfo");
            reportAdptr.Fill(myData, "rptCopies");
            return myData;
        }

        /// <summary>
        /// The overdue query takes no parameters, so it decides what counts as overdue and which
        /// records to include.
        /// </summary>
        public DataSet rptOverdueBibs()
        {
            SqlConnection Con = new SqlConnection(connString);
            SqlCommand CmdSchdInfo = new SqlCommand("[velveRia].[rptSchoolInfo]", Con);
            SqlCommand CmdReport = new SqlCommand("[iLibrary].[rptOverdueBibs]", Con);

            CmdSchdInfo.Parameters.AddWithValue("@SchoolID", schoolID());

            CmdReport.CommandType = CommandType.StoredProcedure;
            CmdSchdInfo.CommandType = CommandType.StoredProcedure;

            SqlDataAdapter schoolAdptr = new SqlDataAdapter(CmdSchdInfo);
            SqlDataAdapter reportAdptr = new SqlDataAdapter(CmdReport);

            DataSet myData = new DataSet();
            myData.Clear();
            schoolAdptr.Fill(myData, "rptSchoolInfo");
            reportAdptr.Fill(myData, "rptOverdueBibs");
            return myData;
        }

        /// <summary>
        /// Returns 14 tables: the school header plus 13 breakdowns by sex, all filtered by the same
        /// SchoolID and TermID. The stored procedure names are written with the lowercase schema
        /// spelling.
        /// </summary>
        public DataSet rptStatistics(string termID)
        {
            // The local variable shares the method's name, so the method is reached through this.
            // The rest of the method uses the local, so GetUser is built once instead of once for
            // each parameter.
            string schoolID = this.schoolID();

            DataSet myData = new DataSet();

            Database db = DatabaseFactory.CreateDatabase();
            DbCommand cmdSchoolInfo = db.GetStoredProcCommand("[velveRia].[rptSchoolInfo]");

            DbCommand cmdStatSexAll = db.GetStoredProcCommand("[velveria].[rptStatSexAll]");
            DbCommand cmdStatSexCities = db.GetStoredProcCommand("[velveria].[rptStatSexCities]");
            DbCommand cmdStatSexClassCategory = db.GetStoredProcCommand("[velveria].[rptStatSexClassCategory]");
            DbCommand cmdStatSexClasses = db.GetStoredProcCommand("[velveria].[rptStatSexClasses]");
            DbCommand cmdStatSexClassGroups = db.GetStoredProcCommand("[velveria].[rptStatSexClassGroups]");
            DbCommand cmdStatSexDenomination = db.GetStoredProcCommand("[velveria].[rptStatSexDenomination]");
            DbCommand cmdStatSexDisability = db.GetStoredProcCommand("[velveria].[rptStatSexDisability]");
            DbCommand cmdStatSexDormitory = db.GetStoredProcCommand("[velveria].[rptStatSexDormitory]");
            DbCommand cmdStatSexNationality = db.GetStoredProcCommand("[velveria].[rptStatSexNationality]");
            DbCommand cmdStatSexProgram = db.GetStoredProcCommand("[velveria].[rptStatSexProgram]");
            DbCommand cmdStatSexReligion = db.GetStoredProcCommand("[velveria].[rptStatSexReligion]");
            DbCommand cmdStatSexResStatus = db.GetStoredProcCommand("[velveria].[rptStatSexResStatus]");
            DbCommand cmdStatSexScholarship = db.GetStoredProcCommand("[velveria].[rptStatSexScholarship]");


            db.AddInParameter(cmdSchoolInfo, "SchoolID", DbType.String, schoolID);

            db.AddInParameter(cmdStatSexAll, "SchoolID", DbType.String, schoolID);
            db.AddInParameter(cmdStatSexAll, "TermID", DbType.String, termID);

            db.AddInParameter(cmdStatSexCities, "SchoolID", DbType.String, schoolID);
            db.AddInParameter(cmdStatSexCities, "TermID", DbType.String, termID);

            db.AddInParameter(cmdStatSexClassCategory, "SchoolID", DbType.String, schoolID);
            db.AddInParameter(cmdStatSexClassCategory, "TermID", DbType.String, termID);

            db.AddInParameter(cmdStatSexClasses, "SchoolID", DbType.String, schoolID);
            db.AddInParameter(cmdStatSexClasses, "TermID", DbType.String, termID);

            db.AddInParameter(cmdStatSexClassGroups, "SchoolID", DbType.String, schoolID);
            db.AddInParameter(cmdStatSexClassGroups, "TermID", DbType.String, termID);

            db.AddInParameter(cmdStatSexDenomination, "SchoolID", DbType.String, schoolID);
            db.AddInParameter(cmdStatSexDenomination, "TermID", DbType.String, termID);

            db.AddInParameter(cmdStatSexDisability, "SchoolID", DbType.String, schoolID);
            db.AddInParameter(cmdStatSexDisability, "TermID", DbType.String, termID);

            db.AddInParameter(cmdStatSexDormitory, "SchoolID", DbType.String, schoolID);
            db.AddInParameter(cmdStatSexDormitory, "TermID", DbType.String, termID);

            db.AddInParameter(cmdStatSexNationality, "SchoolID", DbType.String, schoolID);
            db.AddInParameter(cmdStatSexNationality, "TermID", DbType.String, termID);

            db.AddInParameter(cmdStatSexProgram, "SchoolID", DbType.String, schoolID);
            db.AddInParameter(cmdStatSexProgram, "TermID", DbType.String, termID);

            db.AddInParameter(cmdStatSexReligion, "SchoolID", DbType.String, schoolID);
            db.AddInParameter(cmdStatSexReligion, "TermID", DbType.String, termID);

            db.AddInParameter(cmdStatSexResStatus, "SchoolID", DbType.String, schoolID);
            db.AddInParameter(cmdStatSexResStatus, "TermID", DbType.String, termID);

            db.AddInParameter(cmdStatSexScholarship, "SchoolID", DbType.String, schoolID);
            db.AddInParameter(cmdStatSexScholarship, "TermID", DbType.String, termID);

            // Load order sets table order, starting with the header and then following the list of
            // commands above.
            db.LoadDataSet(cmdSchoolInfo, myData, "rptSchoolInfo");
            db.LoadDataSet(cmdStatSexAll, myData, "rptStatSexAll");
            db.LoadDataSet(cmdStatSexCities, myData, "rptStatSexCities");
            db.LoadDataSet(cmdStatSexClassCategory, myData, "rptStatSexClassCategory");
            db.LoadDataSet(cmdStatSexClasses, myData, "rptStatSexClasses");
            db.LoadDataSet(cmdStatSexClassGroups, myData, "rptStatSexClassGroups");
            db.LoadDataSet(cmdStatSexDenomination, myData, "rptStatSexDenomination");
            db.LoadDataSet(cmdStatSexDisability, myData, "rptStatSexDisability");
            db.LoadDataSet(cmdStatSexDormitory, myData, "rptStatSexDormitory");
            db.LoadDataSet(cmdStatSexNationality, myData, "rptStatSexNationality");
            db.LoadDataSet(cmdStatSexProgram, myData, "rptStatSexProgram");
            db.LoadDataSet(cmdStatSexReligion, myData, "rptStatSexReligion");
            db.LoadDataSet(cmdStatSexResStatus, myData, "rptStatSexResStatus");
            db.LoadDataSet(cmdStatSexScholarship, myData, "rptStatSexScholarship");

            return myData;
        }

        /// <summary>
        /// Loads three tables: the header, term fund payments and the current fund balance. The
        /// balance procedure gets school, class and student here, while rptFundCurrentBalance below
        /// also passes TermID to it.
        /// </summary>
        public DataSet rptStdFundStatus(string StudentID, string TermID, string ClassID)
        {
            DataSet myData = new DataSet();

            Database db = DatabaseFactory.CreateDatabase();

            DbCommand cmdSchoolInfo = db.GetStoredProcCommand("[velveRia].[rptSchoolInfo]");
            DbCommand cmdTermPayments = db.GetStoredProcCommand("[velveRia].[rptTermFundPays]");
            DbCommand cmdCurrentBalance = db.GetStoredProcCommand("[velveRia].[rptFundCurrentBalance]");

            db.AddInParameter(cmdSchoolInfo, "SchoolID", DbType.String, schoolID());

            db.AddInParameter(cmdTermPayments, "SchoolID", DbType.String, schoolID());
            db.AddInParameter(cmdTermPayments, "TermID", DbType.String, TermID);
            db.AddInParameter(cmdTermPayments, "StudentID", DbType.String, StudentID);


            db.AddInParameter(cmdCurrentBalance, "SchoolID", DbType.String, schoolID());
            db.AddInParameter(cmdCurrentBalance, "ClassID", DbType.String, ClassID);
            db.AddInParameter(cmdCurrentBalance, "StudentID", DbType.String, StudentID);

            db.LoadDataSet(cmdSchoolInfo, myData, "rptSchoolInfo");
            db.LoadDataSet(cmdTermPayments, myData, "rptTermFundPays");
            db.LoadDataSet(cmdCurrentBalance, myData, "rptFundCurrentBalance");

            return myData;
        }

        /// <summary>
        /// Makes the same current-term check as rptStdBill, then loads five tables through the
        /// Enterprise Library path. The result of the check reaches rptFundBalBfwd as IsCurrent.
        /// </summary>
        public DataSet rptStdFundBill(string studentID, string termID)
        {
            string schoolID = this.schoolID();

            bool allowFunctions = true;//True unles the terms are not matching

            try
            {
                // An exact, case-sensitive match against the current term is the only way
                // allowFunctions stays true. Any exception sets it to false.
                string schmangerTerm = new school(new GetUser().SchoolID).getCurrentTerm();

                if (schmangerTerm == termID)
                    allowFunctions = true;
                else
                    allowFunctions = false;
            }
            catch
            {
                allowFunctions = false;
            }

            DataSet myData = new DataSet();

            Database db = DatabaseFactory.CreateDatabase();
            DbCommand cmdSchoolInfo = db.GetStoredProcCommand("[velveRia].[rptSchoolInfo]");
            DbCommand cmdFund = db.GetStoredProcCommand("[velveRia].[getFund]");
            DbCommand cmdPrevBal = db.GetStoredProcCommand("[myfinance].[rptFundBalBfwd]");
            DbCommand cmdrptStudentDemo = db.GetStoredProcCommand("[velveRia].[rptStudentDemo]");
            DbCommand cmdrptFundSign = db.GetStoredProcCommand("[myfinance].[rptFundSign]");

            db.AddInParameter(cmdSchoolInfo, "SchoolID", DbType.String, schoolID);
            db.AddInParameter(cmdFund, "SchoolID", DbType.String, schoolID);
            // The fund list is keyed by school and term only. Unlike the other fund procedures, it
            // receives no student.
            db.AddInParameter(cmdFund, "Term", DbType.String, termID);

            db.AddInParameter(cmdPrevBal, "SchoolID", DbType.String, schoolID);
            db.AddInParameter(cmdPrevBal, "TermID", DbType.String, termID);
            db.AddInParameter(cmdPrevBal, "StudentID", DbType.String, studentID);
            // IsCurrent goes as DbType.Boolean, so only a term matching the current one sends
            // true.
            db.AddInParameter(cmdPrevBal, "IsCurrent", DbType.Boolean, allowFunctions);


            db.AddInParameter(cmdrptStudentDemo, "SchoolID", DbType.String, schoolID);
            db.AddInParameter(cmdrptStudentDemo, "StudentID", DbType.String, studentID);

            db.AddInParameter(cmdrptFundSign, "SchoolID", DbType.String, schoolID);

            // Table order is rptSchoolInfo, getFund, rptFundBalBfwd, rptStudentDemo, rptFundSign.
            db.LoadDataSet(cmdSchoolInfo, myData, "rptSchoolInfo");
            db.LoadDataSet(cmdFund, myData, "getFund");
            db.LoadDataSet(cmdPrevBal, myData, "rptFundBalBfwd");
            db.LoadDataSet(cmdrptStudentDemo, myData, "rptStudentDemo");
            db.LoadDataSet(cmdrptFundSign, myData, "rptFundSign");

            return myData;
        }

        /// <summary>
        /// Loads one student's fund payments for one term, with the school ID fetched once into the
        /// local.
        /// </summary>
        public DataSet rptStdFundPayments(string studentID, string termID)
        {
            string schoolID = this.schoolID();

            DataSet myData = new DataSet();

            Database db = DatabaseFactory.CreateDatabase();
            DbCommand cmdSchoolInfo = db.GetStoredProcCommand("[velveRia].[rptSchoolInfo]");
            DbCommand cmdPayments = db.GetStoredProcCommand("[velveRia].[rptTermFundPays]");

            db.AddInParameter(cmdSchoolInfo, "SchoolID", DbType.String, schoolID);

            db.AddInParameter(cmdPayments, "SchoolID", DbType.String, schoolID);
            db.AddInParameter(cmdPayments, "TermID", DbType.String, termID);
            db.AddInParameter(cmdPayments, "StudentID", DbType.String, studentID);

            db.LoadDataSet(cmdSchoolInfo, myData, "rptSchoolInfo");
            db.LoadDataSet(cmdPayments, myData, "rptTermFundPays");

            return myData;
        }

        /// <summary>
        /// Sends school, term, student and class to rptFundCurrentBalance. This is one more
        /// parameter than rptStdFundStatus passes to the same procedure.
        /// </summary>
        public DataSet rptFundCurrentBalance(string studentID, string termID, string classID)
        {
            string schoolID = this.schoolID();

            DataSet myData = new DataSet();

            Database db = DatabaseFactory.CreateDatabase();
            DbCommand cmdSchoolInfo = db.GetStoredProcCommand("[velveRia].[rptSchoolInfo]");
            DbCommand cmdFundStatus = db.GetStoredProcCommand("[velveRia].[rptFundCurrentBalance]");

            db.AddInParameter(cmdSchoolInfo, "SchoolID", DbType.String, schoolID);

            db.AddInParameter(cmdFundStatus, "SchoolID", DbType.String, schoolID);
            db.AddInParameter(cmdFundStatus, "TermID", DbType.String, termID);
            db.AddInParameter(cmdFundStatus, "StudentID", DbType.String, studentID);
            db.AddInParameter(cmdFundStatus, "ClassID", DbType.String, classID);

            db.LoadDataSet(cmdSchoolInfo, myData, "rptSchoolInfo");
            db.LoadDataSet(cmdFundStatus, myData, "rptFundCurrentBalance");

            return myData;
        }

        /// <summary>
        /// No date is passed, so the procedure decides which payments count as today. Student and
        /// class narrow the result.
        /// </summary>
        public DataSet rptFundTodayPays(string studentID, string classID)
        {
            string schoolID = this.schoolID();

            DataSet myData = new DataSet();

            Database db = DatabaseFactory.CreateDatabase();
            DbCommand cmdSchoolInfo = db.GetStoredProcCommand("[velveRia].[rptSchoolInfo]");
            DbCommand cmdFundTodayPay = db.GetStoredProcCommand("[velveRia].[rptTodayFundPayments]");

            db.AddInParameter(cmdSchoolInfo, "SchoolID", DbType.String, schoolID);

            db.AddInParameter(cmdFundTodayPay, "SchoolID", DbType.String, schoolID);
            db.AddInParameter(cmdFundTodayPay, "StudentID", DbType.String, studentID);
            db.AddInParameter(cmdFundTodayPay, "ClassID", DbType.String, classID);

            db.LoadDataSet(cmdSchoolInfo, myData, "rptSchoolInfo");
            db.LoadDataSet(cmdFundTodayPay, myData, "rptTodayFundPayments");

            return myData;
        }
    }
}
