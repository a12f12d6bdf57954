/*
 * Runs two SQL Server stored procedures with plain ADO.NET: one reads a class's marks for a term
 * into a DataTable, and one writes a single assessment mark. The constructor takes the connection
 * string from ConnString once, and each method opens and disposes its own SqlConnection around a
 * single command. The DataObject attributes mark RetrieveData and PerformUpdate as the default
 * select and update methods for ASP.NET data source controls.
 */
using System;
using System.Data;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.ComponentModel;
using System.Data.SqlClient;

namespace VelveRia.Classes.Utilities.Services
{
    [DataObject]
    internal class clsHelper
    {
        /// <summary>
        /// Backing fields for the bindable properties. Neither method reads them; each takes its
        /// values as arguments whose names shadow these properties.
        /// </summary>
        private string _classID, _termID, _assessmentID, _examID, _studentID, _schoolID, _courseID;
        private decimal _marks;
        /// <summary>
        /// Set by the constructor; every connection in this class is opened with it.
        /// </summary>
        private string connectionString = "";
        public clsHelper()
        {
            ConnString objConfig = new ConnString();
            connectionString = objConfig.ConnectString;
        }
        public string ClassID
        {
            get { return _classID; }
            set { _classID = value; }
        }
        public string TermID
        {
            get { return _termID; }
            set { _termID = value; }
        }
        public decimal Marks
        {
            get { return _marks; }
            set { _marks = value; }
        }
        public string AssessmentID
        {
            get { return _assessmentID; }
            set { _assessmentID = value; }
        }
        public string ExamID
        {
            get { return _examID; }
            set { _examID = value; }
        }
        public string StudentID
        {
            get { return _studentID; }
            set { _studentID = value; }
        }
        public string SchoolID
        {
            get { return _schoolID; }
            set { _schoolID = value; }
        }
        public string CourseID
        {
            get { return _courseID; }
            set { _courseID = value; }
        }

        /// <summary>
        /// Fills a DataTable with whatever velveria.GetMarksForClass returns for the class and
        /// term, both sent as varchar(50) parameters. The finally block disposes the connection
        /// whether or not Fill succeeds.
        /// </summary>
        [DataObjectMethod
        (DataObjectMethodType.Select, true)]
        public DataTable RetrieveData(string ClassID, string TermID)
        {
            SqlConnection objConn = new SqlConnection(connectionString);
            SqlCommand objCmd = new SqlCommand();
            objCmd.Connection = objConn;
            objCmd.CommandText = "velveria.GetMarksForClass";
            objCmd.CommandType = CommandType.StoredProcedure;
            objCmd.Parameters.Add(new SqlParameter("@classID", SqlDbType.VarChar, 50)).Value = ClassID;
            objCmd.Parameters.Add(new SqlParameter("@termID", SqlDbType.VarChar, 50)).Value = TermID;
            SqlDataAdapter objAdp = new SqlDataAdapter(objCmd);
            DataTable objDt = new DataTable();
            try
            {

                objConn.Open();
                objAdp.Fill(objDt);
            }
            catch (SqlException ex)
            {
                // A SqlException reaches the caller only after the finally block has disposed the
                // connection.
                throw ex;
            }
            finally
            {
                if (objConn != null)
                {
                    objConn.Dispose();
                }
            }
            return objDt;
        }
        /// <summary>
        /// Writes one mark for the given student, term, school, course and assessment through
        /// velveria.UpdateAssessmentMarks. It uses the same open, execute and dispose pattern as
        /// RetrieveData, and the affected-row count from ExecuteNonQuery is not used.
        /// </summary>
        [DataObjectMethod
        (DataObjectMethodType.Update, true)]
        public void PerformUpdate(Decimal Marks, string StudentID, string TermID, string SchoolID, string CourseID, string AssessmentID)
        {
            SqlConnection objConnect = new SqlConnection(connectionString);
            SqlCommand objCmd = new SqlCommand();
            objCmd.Connection = objConnect;
            objCmd.CommandText = "velveria.UpdateAssessmentMarks";
            objCmd.CommandType = CommandType.StoredProcedure;
            objCmd.Parameters.Add(new SqlParameter("@marks", SqlDbType.Decimal)).Value = Marks;
            objCmd.Parameters.Add(new SqlParameter("@studentID", SqlDbType.VarChar, 50)).Value = StudentID;
            objCmd.Parameters.Add(new SqlParameter("@termID", SqlDbType.VarChar, 50)).Value = TermID;
            objCmd.Parameters.Add(new SqlParameter("@schoolID", SqlDbType.VarChar, 50)).Value = SchoolID;
            objCmd.Parameters.Add(new SqlParameter("@courseID", SqlDbType.VarChar, 50)).Value = CourseID;
            objCmd.Parameters.Add(new SqlParameter("@assessmentID", SqlDbType.VarChar, 50)).Value = AssessmentID;
            try
            {
                objConnect.Open();
                objCmd.ExecuteNonQuery();
            }
            catch (SqlException ex)
            {
                // As in RetrieveData, the exception propagates after the connection is disposed in
                // finally.
                throw ex;
            }
            finally
            {
                if (objConnect != null)
                {
                    objConnect.Dispose();
                }
            }
        }
    }
}
