/*
 * Wraps ADO.NET access to one SQL Server database, using the connection string that ConnString
 * supplies when the instance is built. Each method that talks to the database directly opens its
 * own SqlConnection, runs raw SQL text or a stored procedure, and closes or disposes that
 * connection in finally. The one exception is the transactional CustomUpdate, which uses the
 * caller's connection. The parameter-array overloads pair param[i] with values[i] and send every
 * value as a string. Results come back as a DataTable, a single object, a string array or an
 * affected-row count. A few helpers find the current school year and term through the School data
 * classes, and the DataObject attributes expose the marks methods to ASP.NET data-source controls.
 */
using System;
using System.Web.UI.WebControls;
using System.Data.SqlClient;
using System.Data;
using System.Text;
using System.ComponentModel;
using VelveRia.Classes.Utilities;
using VelveRia.Classes.Data.School;


namespace VelveRia.Classes.Utilities.Services
{
    /// <summary>
    /// DataObject and the DataObjectMethod attributes below let an ObjectDataSource designer list
    /// this class and its select and update methods; they change nothing about how the calls run.
    /// </summary>
    [DataObject]
    public class DataUtil
    {
        private string _classID;
        private string _termID;
        private string _marks;
        private string _assessmentID;
        private string _examID;
        private string _studentID;
        private string _schoolID;
        private string _courseID;
        private string connectionString = "";

        /// <summary>
        /// The connection string is copied into this instance once, so every later call builds its
        /// SqlConnection from that value.
        /// </summary>
        public DataUtil()
        {
            ConnString objConn = new ConnString();
            connectionString = objConn.ConnectString;
      
        }

        public void DeleteData(string TB_Name, string UnField, string fieldValue)
        {
            SqlConnection objConn = new SqlConnection(connectionString);

            SqlCommand objCommand = new SqlCommand("Delete from " + TB_Name + " Where " + UnField + "= @UnField", objConn);
            objCommand.Parameters.AddWithValue("@UnField", fieldValue);

                try
                {
                    objConn.Open();
                    objCommand.ExecuteNonQuery();
                }
                catch (SqlException ex)
                {
                    // SQL Server error 547 is a constraint conflict, such as a row still
                    // referenced by a foreign key. That case is swallowed, so the row stays and
                    // the caller gets no signal; every other SqlException is rethrown.
                    if (ex.Number != 547)
                    {
                        throw ex;
                    }
                }
                finally
                {
                    // Disposing closes the connection, and does so whether or not the delete
                    // succeeded.
                    if (objConn != null)
                    {
                        objConn.Dispose();
                    }
                }

        }

        /// <summary>
        /// Returns all rows and columns of the named table; the name is appended to the SELECT text
        /// unchanged.
        /// </summary>
        public DataTable fetchData(string TB_Name)
        {
            string sql = "SELECT * from " + TB_Name;
            SqlConnection objConn = new SqlConnection(connectionString);
            SqlCommand objCommand = new SqlCommand(sql, objConn);
            SqlDataAdapter objAdaptor = new SqlDataAdapter(objCommand);
            DataTable objTable = new DataTable();
         
                try
                {
                    // Fill would open a closed connection by itself; because the connection is
                    // opened here, the Dispose in finally is what closes it.
                    objConn.Open();
                    objAdaptor.Fill(objTable);
                }
                catch (SqlException ex)
                {
                    throw ex;
                }
                finally
                {
                    if (objConn != null)
                    {
                        objConn.Dispose();
                    }
                }
            return objTable;

        }

        /// <summary>
        /// Runs sql exactly as given and returns its first result set; a query that matches nothing
        /// yields a DataTable with no rows.
        /// </summary>
        public DataTable fetchData(string sql, bool fl)
        {

            SqlConnection objConn = new SqlConnection(connectionString);
            SqlCommand objCommand = new SqlCommand(sql, objConn);
            SqlDataAdapter objAdaptor = new SqlDataAdapter(objCommand);
            DataTable objTable = new DataTable();
            
                try
                {
                    objConn.Open();
                    objAdaptor.Fill(objTable);
                }
                catch (SqlException ex)
                {
                    throw ex;
                }
                finally
                {
                    if (objConn != null)
                    {
                        objConn.Dispose();
                    }
                }
            return objTable;

        }

        /// <summary>
        /// Returns column 0 of the first row, null when no row comes back, and DBNull.Value when
        /// that cell is SQL NULL. A SqlException is also turned into null, so callers cannot tell a
        /// failed query from an empty one.
        /// </summary>
        public object fetchSingleValue(string sql)
        {
           
            SqlConnection con = new SqlConnection(connectionString);
            string cmd = sql;
            SqlCommand dataCommand = new SqlCommand(cmd, con);
            SqlDataReader r = null;
            object O = null;

                try
                {
                    if (con.State != ConnectionState.Open)
                    {
                        con.Open();
                    }

                    // SingleRow asks the provider for just the first row; if more rows were read,
                    // each pass would overwrite O, so the last row read would win.
                    r = dataCommand.ExecuteReader(CommandBehavior.SingleRow);
                    if (r.HasRows)
                    {
                        while(r.Read())
                        {
                            O = r.GetValue(0);
                        }
                    }

                }
                catch (SqlException)
                {
                    return null;
                }
                finally
                {
                    if (r != null)
                    {
                        r.Close();
                    }
                    // Close does nothing on a connection that never opened, so this line also runs
                    // cleanly when Open itself threw.
                    con.Close();
                }
                return O;

        }

        //fetch single value

        public object fetchSingleValue(string sql, string[] param, string[] values, bool storedProc)
        {

            // This is the same single-value read as above, but with named parameters and an
            // optional stored-procedure mode; it has the same null results for no row or a
            // SqlException.
            string cmd = sql;

            //create a new connection and command based on the text and connection
            SqlConnection dataConnection = new SqlConnection(connectionString);
            SqlCommand dataCommand = new SqlCommand(cmd, dataConnection);

            if (storedProc)
            {
                dataCommand.CommandType = CommandType.StoredProcedure;
            }

            // values must have at least param.Length entries, or IndexOutOfRangeException is
            // thrown here before any connection opens; extra values are ignored. Example: param
            // {"@id"} with values {"7"} adds @id as the string "7".
            for (int i = 0; i < param.Length; i++)
            {
                dataCommand.Parameters.AddWithValue(param[i], values[i]);

            }


            SqlDataReader r = null;
            object O = null;

            try
            {
                if (dataConnection.State != ConnectionState.Open)
                {
                    dataConnection.Open();
                }

                r = dataCommand.ExecuteReader(CommandBehavior.SingleRow);
                if (r.HasRows)
                {
                    while(r.Read())
                    {
                        O = r.GetValue(0);
                    }
                }

            }
            catch (SqlException)
            {
                return null;
            }
            finally
            {
                if (r != null)
                {
                    r.Close();
                }
                dataConnection.Close();
            }
            return O;
        }

        //fetch Data by Stored Proc but with arrays in function
        public DataTable fetchData(string storedProced, string[] param, string[] values)
        {

            // Runs a stored procedure with positional parameters and returns its first result set
            // as a DataTable.
            string cmd = storedProced;


            //create a new connection and command based on the text and connection
            SqlConnection dataConnection = new SqlConnection(connectionString);
            SqlCommand dataCommand = new SqlCommand(cmd, dataConnection);

            for (int i = 0; i < param.Length; i++)
            {
                dataCommand.Parameters.AddWithValue(param[i], values[i]);

            }

            dataCommand.CommandType = CommandType.StoredProcedure;

            //create adapter using this command
            SqlDataAdapter da = new SqlDataAdapter(dataCommand);
            DataTable dt = new DataTable();

                try
                {
                    dataConnection.Open();
                    //fill the datatable
                    da.Fill(dt);
                    //return the datatable	
                }
                catch (SqlException err)
                {
                    throw err;
                }
                finally
                {
                    if (dataConnection != null)
                    {
                        dataConnection.Dispose();
                    }
                }
            return dt;

        }

        //Insert data from stored proc with paramater arrays
        public int InsertData(string storedProced, string[] param, string[] values)
        {

            // Runs a stored procedure and returns the affected-row count from ExecuteNonQuery,
            // which is -1 when the procedure sets NOCOUNT ON.
            string cmd = storedProced;
            // rowCount needs no starting value: the catch always rethrows, so the return is
            // reached only after ExecuteNonQuery has set it.
            int rowCount;


            //create a new connection and command based on the text and connection
            SqlConnection dataConnection = new SqlConnection(connectionString);
            SqlCommand dataCommand = new SqlCommand(cmd, dataConnection);
            dataCommand.CommandType = CommandType.StoredProcedure;
            for (int i = 0; i < param.Length; i++)
            {
                dataCommand.Parameters.AddWithValue(param[i], values[i]);
            }

                try
                {
                    dataConnection.Open();
                    rowCount = dataCommand.ExecuteNonQuery();
                }
                catch (SqlException err)
                {
                    throw err;
                }
                finally
                {
                    if (dataConnection != null)
                    {
                        dataConnection.Dispose();
                    }
                }
                return rowCount;

        }

        /// <summary>
        /// Runs a stored procedure that takes no parameters and returns its first result set.
        /// </summary>
        public DataTable fetchStoredProc(string storedProced)
        {

            string cmd = storedProced;


            //create a new connection and command based on the text and connection
            SqlConnection dataConnection = new SqlConnection(connectionString);
            SqlCommand dataCommand = new SqlCommand(cmd, dataConnection);

            dataCommand.CommandType = CommandType.StoredProcedure;

            //create adapter using this command
            SqlDataAdapter da = new SqlDataAdapter(dataCommand);
            DataTable dt = new DataTable();

                try
                {
                    dataConnection.Open();
                    //fill the datatable
                    da.Fill(dt);
                    //return the datatable	
                }
                catch (SqlException err)
                {
                    throw err;
                }
                finally
                {
                    if (dataConnection != null)
                    {
                        dataConnection.Dispose();
                    }
                }
            return dt;

        }

        /// <summary>
        /// This is the one-parameter form of the stored-procedure fetch, and it sends value as a
        /// string.
        /// </summary>
        public DataTable fetchStoredProc(string storedProced, string param, string value)
        {

            string cmd = storedProced;


            //create a new connection and command based on the text and connection
            SqlConnection dataConnection = new SqlConnection(connectionString);
            SqlCommand dataCommand = new SqlCommand(cmd, dataConnection);
            dataCommand.Parameters.AddWithValue(param, value);

            dataCommand.CommandType = CommandType.StoredProcedure;

            //create adapter using this command
            SqlDataAdapter da = new SqlDataAdapter(dataCommand);
            DataTable dt = new DataTable();

                try
                {
                    dataConnection.Open();
                    //fill the datatable
                    da.Fill(dt);
                    //return the datatable	
                }
                catch (SqlException err)
                {
                    throw err;
                }
                finally
                {
                    if (dataConnection != null)
                    {
                        dataConnection.Dispose();
                    }
                }
            return dt;

        }



        //fetch Data
        public string[] fetchStringData(string sqlText, string[] param, string[] values, bool storedProc)
        {

            // Collects column 0 of every row into a string array by joining the values with commas
            // and splitting again. Example: rows "A" and "B" build "A,B,", trimming the trailing
            // comma gives "A,B", and Split returns {"A","B"}. A value that itself contains a comma
            // comes back as two elements.
            string result = "";

            //create a new connection and command based on the text and connection
            SqlConnection dataConnection = new SqlConnection(connectionString);
            SqlCommand dataCommand = new SqlCommand(sqlText, dataConnection);
            if (storedProc)
            {
                dataCommand.CommandType = CommandType.StoredProcedure;
            }
            for (int i = 0; i < param.Length; i++)
            {
                dataCommand.Parameters.AddWithValue(param[i], values[i]);

            }

                SqlDataReader dr = null;
                try
                {
                    dataConnection.Open();
                    dr = dataCommand.ExecuteReader();

                    while (dr.Read())
                    {
                        // GetString needs a non-null string column, so a SQL NULL or a numeric
                        // column throws here; the bare throw below passes that exception on
                        // unchanged.
                        result += dr.GetString(0) + ",";
                    }

                }
                catch
                {
                    throw;
                }
                finally
                {
                    if (dr != null)
                    {
                        dr.Close();
                    }
                    dataConnection.Close();
                }
                // No rows leaves result empty and returns an empty array; a single empty-string
                // row builds ",", which becomes one empty element.
                if (result.Length > 0)
                {
                    return result.Substring(0, result.Length - 1).Split(',');
                }
                else return new string[0];


        }



        /// <summary>
        /// Returns the school's CountryID, or "" when School.Get throws or returns null; every
        /// exception is swallowed, including the NullReferenceException from a null result.
        /// </summary>
        public string countryID(string SchID)
        {
            try
            {
                School sch = School.Get(SchID);
                return sch.CountryID;
                
            }
            catch
            {
                return "";
            }
        }

        //Returns the Current Academic year,currentAccYearID
        public string currentAccYearID()
        {

            // Sets IsCurrent and the SchoolID from GetUser on a SchoolYear and passes it to
            // SchoolYear.Search. Returns the first result's YearID, or null when the array is
            // empty; if several years come back, only the first is used.
            SchoolYear year = new SchoolYear();

            year.IsCurrent = true;

            year.SchoolID = new GetUser().SchoolID;

            SchoolYear[] years = SchoolYear.Search(year);

            if (years.Length >0)
                return years[0].YearID;    
            else
                return null;
        }

        //Returns the Current Term of an Academic year,currentTermID
        public string currentTermID()
        {
            // Calls currentAccYearID first, so every term lookup also does the year lookup; when
            // no current year exists, YearID is null and that object is still passed to
            // Term.Search.
            VelveRia.Classes.Data.School.Term term = new VelveRia.Classes.Data.School.Term();
            
            term.YearID = currentAccYearID();
            term.IsCurrent = true;

            VelveRia.Classes.Data.School.Term[] terms = VelveRia.Classes.Data.School.Term.Search(term);
              if (terms.Length >0)
                  return terms[0].TermID;    
              else
                return null;
        }

        public string getAuditID()
        {
            // The audit ID is whatever GenerateID.getID returns for these settings.
            GenerateID ID = new GenerateID("", "", "GenAudit", "AuditID", 1, 50);
            return ID.getID(50, "velveria");
        }

#region StudentAssessment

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

        public string Marks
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
        /// This is the default select method for a data-source control. It returns the rows that
        /// velveria.GetMarksForClass gives for one class and term. A null argument leaves Value
        /// null, which ADO.NET does not send, so the procedure sees that parameter as not supplied.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, true)]
        public DataTable RetrieveData(string ClassID, string TermID)
        {

            SqlConnection con = new SqlConnection(connectionString);

            SqlCommand cmd = new SqlCommand();

            cmd.Connection = con;

            cmd.CommandText = "velveria.GetMarksForClass";

            cmd.CommandType = CommandType.StoredProcedure;

            cmd.Parameters.Add(new SqlParameter("@classID", SqlDbType.VarChar, 50)).Value = ClassID;

            cmd.Parameters.Add(new SqlParameter("@termID", SqlDbType.VarChar, 50)).Value = TermID;

            SqlDataAdapter da = new SqlDataAdapter(cmd);

            DataTable dt = new DataTable();

                try
                {
                    con.Open();
                    da.Fill(dt);
                }
                catch (SqlException ex)
                {
                    throw ex;
                }
                finally
                {
                    if (con != null)
                    {
                        con.Dispose();
                    }
                }
            return dt;
        }

        /// <summary>
        /// Calls the same procedure as the two-argument overload, adding three more VarChar(50)
        /// parameters for student name, exam type and course name.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public DataTable RetrieveData(string ClassID, string TermID, string StudentName, string ExamType, string CourseName)
        {

            SqlConnection con = new SqlConnection(connectionString);

            SqlCommand cmd = new SqlCommand();

            cmd.Connection = con;

            cmd.CommandText = "velveria.GetMarksForClass";

            cmd.CommandType = CommandType.StoredProcedure;

            cmd.Parameters.Add(new SqlParameter("@classID", SqlDbType.VarChar, 50)).Value = ClassID;

            cmd.Parameters.Add(new SqlParameter("@termID", SqlDbType.VarChar, 50)).Value = TermID;

            cmd.Parameters.Add(new SqlParameter("@studentName", SqlDbType.VarChar, 50)).Value = StudentName;

           cmd.Parameters.Add(new SqlParameter("@examType", SqlDbType.VarChar, 50)).Value = ExamType;

            cmd.Parameters.Add(new SqlParameter("@courseName", SqlDbType.VarChar, 50)).Value = CourseName;

            SqlDataAdapter da = new SqlDataAdapter(cmd);

            DataTable dt = new DataTable();

                try
                {
                    con.Open();
                    da.Fill(dt);
                }
                catch (SqlException ex)
                {
                    throw ex;
                }
                finally
                {
                    if (con != null)
                    {
                        con.Dispose();
                    }
                }
            return dt;
        }

        /// <summary>
        /// This is also marked as a default select; it returns the rows of
        /// velveRia.GetStudentAssessmentDetails for one student.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, true)]
        public DataTable RetrieveDataForStudent(string StudentID)
        {

            SqlConnection con = new SqlConnection(connectionString);
            SqlCommand cmd = new SqlCommand();
            cmd.Connection = con;
            cmd.CommandText = "velveRia.GetStudentAssessmentDetails";
            cmd.CommandType = CommandType.StoredProcedure;
            cmd.Parameters.Add(new SqlParameter("@studentID", SqlDbType.VarChar, 50)).Value = StudentID;
            SqlDataAdapter da = new SqlDataAdapter(cmd);
            DataTable dt = new DataTable();
            try
            {
                con.Open();
                da.Fill(dt);
            }
            catch (SqlException ex)
            {
                throw ex;
            }
            finally
            {
                if (con != null)
                {
                    con.Dispose();
                }
            }
            return dt;
        }

        [DataObjectMethod(DataObjectMethodType.Update, true)]
        public void PerformUpdate(string Marks, string StudentID, string TermID, string SchoolID, string CourseID, string AssessmentID)
        {
            SqlConnection con = new SqlConnection(connectionString);

            SqlCommand cmd = new SqlCommand();

            cmd.Connection = con;

            cmd.CommandText = "velveria.UpdateAssessmentMarks";    

            cmd.CommandType = CommandType.StoredProcedure;

            // decimal.Parse runs before the connection opens and uses the current culture, so
            // "85.5" parses only where '.' is the decimal separator. A null Marks throws
            // ArgumentNullException and bad text throws FormatException; the SqlException handler
            // catches neither.
            cmd.Parameters.Add(new SqlParameter("@marks", SqlDbType.Decimal)).Value = decimal.Parse(Marks);

            cmd.Parameters.Add(new SqlParameter("@studentID", SqlDbType.VarChar, 50)).Value = StudentID;

            cmd.Parameters.Add(new SqlParameter("@termID", SqlDbType.VarChar, 50)).Value = TermID;

            cmd.Parameters.Add(new SqlParameter("@schoolID", SqlDbType.VarChar, 50)).Value = SchoolID;

            cmd.Parameters.Add(new SqlParameter("@courseID", SqlDbType.VarChar, 50)).Value = CourseID;

            cmd.Parameters.Add(new SqlParameter("@assessmentID", SqlDbType.VarChar, 50)).Value = AssessmentID;

            try
            {
                con.Open();
                cmd.ExecuteNonQuery();
                }
                catch (SqlException ex)
                {
                    throw ex;
                }
                finally
                {
                    if (con != null)
                    {
                        con.Dispose();
                    }
                }
        }
#endregion

        #region Custom Update

        /// <summary>
        /// Runs any SQL text on its own connection. It returns true once ExecuteNonQuery completes;
        /// a SqlException is rethrown, so false is never returned, and the affected-row count is
        /// discarded.
        /// </summary>
        public bool CustomUpdate(string sql)
        {
            bool status = false;
          
            SqlConnection con = new SqlConnection(connectionString);

            SqlCommand cmd = new SqlCommand();
           
            cmd.Connection = con;

            cmd.CommandText = sql;

            try
            {
                con.Open();
                cmd.ExecuteNonQuery();
                status = true;
            }
            catch (SqlException ex)
            {
                status = false;
                throw ex;
            }
            finally
            {
                if (con != null)
                {
                    con.Dispose();
                }
            }
            return status;
        }

        /// <summary>
        /// Runs the statement inside the given transaction, on its connection.
        /// </summary>
        public bool CustomUpdate(string sql, SqlTransaction transaction)
        {
            // Nothing is opened, committed or disposed here: the caller owns the open connection
            // and the transaction and must commit or roll back. A null transaction throws
            // NullReferenceException, and any SQL error propagates unchanged.
            new SqlCommand(sql, transaction.Connection, transaction).ExecuteNonQuery();
            return true;
        }
        #endregion
    }
}
