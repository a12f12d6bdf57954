using System;
using System.Data;
using System.Data.Common;

using System.Web;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
    /// <summary>
    /// Summary description for ExamMarks
    /// </summary>
    [Serializable]
    [System.ComponentModel.DataObjectAttribute()]
    public class ExamMarks
    {
        #region Constants

        /// <summary>
        /// Also used as the DataTable name that MapTo builds and as the source table name passed to
        /// UpdateDataSet, so all three must stay the same string.
        /// </summary>
        private static readonly string TABLE_NAME = "[velveria].[ExamMarks]";

        #endregion

        #region Private Variables

        private string _examMarksID;
        /// <summary>
        /// Nullable so that a missing total can travel as DBNull both ways: MapTo writes DBNull for
        /// null, and MapFrom reads DBNull back as null.
        /// </summary>
        private System.Nullable<decimal> _examTotalMark;
        private string _schoolID;
        private string _courseID;
        private string _termID;
        private string _examTypeID;

        #endregion

        #region Public Properties

        public string ExamMarksID
        {
            get { return _examMarksID; }
            set { _examMarksID = value; }
        }

        public System.Nullable<decimal> ExamTotalMark
        {
            get { return _examTotalMark; }
            set { _examTotalMark = value; }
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

        public string TermID
        {
            get { return _termID; }
            set { _termID = value; }
        }

        public string ExamTypeID
        {
            get { return _examTypeID; }
            set { _examTypeID = value; }
        }

        #endregion

        #region Constructor

        public ExamMarks()
        {
        }

        #endregion

        #region Mappings

        /// <summary>
        /// Builds a one-row table from the current property values. Update(DbTransaction) relies on
        /// this row being Rows[0] of the first table, and on the column names matching the
        /// SourceColumn bindings set there.
        /// </summary>
        protected void MapTo(DataSet ds)
        {
            if (ds == null)
                ds = new DataSet();

            if (ds.Tables["TABLE_NAME"] == null)
                ds.Tables.Add(TABLE_NAME);

            // Columns are added on every call, so each call needs a fresh DataSet. Adding a column
            // name that already exists in the table throws DuplicateNameException.
            ds.Tables[TABLE_NAME].Columns.Add("ExamMarksID", typeof(System.String));
            ds.Tables[TABLE_NAME].Columns.Add("ExamTotalMark", typeof(System.Decimal));
            ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(System.String));
            ds.Tables[TABLE_NAME].Columns.Add("CourseID", typeof(System.String));
            ds.Tables[TABLE_NAME].Columns.Add("TermID", typeof(System.String));
            ds.Tables[TABLE_NAME].Columns.Add("ExamTypeID", typeof(System.String));

            DataRow dr = ds.Tables[TABLE_NAME].NewRow();

            // Null properties become DBNull.Value, which is the value ADO.NET sends to the
            // procedure as SQL NULL.
            if (ExamMarksID == null) dr["ExamMarksID"] = DBNull.Value; else dr["ExamMarksID"] = ExamMarksID;
            if (ExamTotalMark == null) dr["ExamTotalMark"] = DBNull.Value; else dr["ExamTotalMark"] = ExamTotalMark;
            if (SchoolID == null) dr["SchoolID"] = DBNull.Value; else dr["SchoolID"] = SchoolID;
            if (CourseID == null) dr["CourseID"] = DBNull.Value; else dr["CourseID"] = CourseID;
            if (TermID == null) dr["TermID"] = DBNull.Value; else dr["TermID"] = TermID;
            if (ExamTypeID == null) dr["ExamTypeID"] = DBNull.Value; else dr["ExamTypeID"] = ExamTypeID;

            ds.Tables[TABLE_NAME].Rows.Add(dr);
        }

        /// <summary>
        /// The row must contain all six columns. Indexing a column that is missing throws
        /// ArgumentException, even when that value is not needed.
        /// </summary>
        protected void MapFrom(DataRow dr)
        {
            if (dr["ExamMarksID"] == System.DBNull.Value) ExamMarksID = null; else ExamMarksID = Convert.ToString(dr["ExamMarksID"]);
            // Convert.ToDecimal accepts any numeric column type the procedure returns, for example
            // an int 85 becomes 85m.
            if (dr["ExamTotalMark"] == System.DBNull.Value) ExamTotalMark = null; else ExamTotalMark = Convert.ToDecimal(dr["ExamTotalMark"]);
            if (dr["SchoolID"] == System.DBNull.Value) SchoolID = null; else SchoolID = Convert.ToString(dr["SchoolID"]);
            if (dr["CourseID"] == System.DBNull.Value) CourseID = null; else CourseID = Convert.ToString(dr["CourseID"]);
            if (dr["TermID"] == System.DBNull.Value) TermID = null; else TermID = Convert.ToString(dr["TermID"]);
            if (dr["ExamTypeID"] == System.DBNull.Value) ExamTypeID = null; else ExamTypeID = Convert.ToString(dr["ExamTypeID"]);
        }

        /// <summary>
        /// Maps a dataset rows to a list of ExamMarks objects.
        /// </summary>
        /// <param name="ds">The DataSet containing the groups.</param>
        /// <returns>An array of ExamMarks objects.</returns>
        public static ExamMarks[] MapFrom(DataSet ds)
        {
            System.Collections.Generic.List<ExamMarks> ExamMarksList = new System.Collections.Generic.List<ExamMarks>();

            if (ds == null)
                throw new ApplicationException("Cannot map to dataset null.");

            if (ds.Tables[TABLE_NAME].Rows.Count == 0)
                return ExamMarksList.ToArray();

            if (ds.Tables[TABLE_NAME] == null)
                throw new ApplicationException("Cannot find table " + TABLE_NAME + " in DataSet.");

            if (ds.Tables[TABLE_NAME].Rows.Count < 1)
                throw new ApplicationException("Table " + TABLE_NAME + " is empty.");

            // One ExamMarks object is created per row, and the rows keep the order the procedure
            // returned them in.
            foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
            {
                ExamMarks examMarks = new ExamMarks();
                examMarks.MapFrom(dr);
                ExamMarksList.Add(examMarks);
            }

            return ExamMarksList.ToArray();
        }

        #endregion

        #region Get ExamMarks

        /// <summary>
        /// Fetches details of the specified ExamMarks from the Database.
        /// </summary>
        /// <param name="examMarksID">Exam marks identifier</param>
        /// <param name="schoolID">School identifier</param>
        /// <returns>ExamMarks object, initialised to match the database record</returns>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, false)]
        public static ExamMarks Get(String examMarksID, String schoolID)
        {
            DataSet ds;
            Database database;
            string storedProc;
            DbCommand cmd;

            ExamMarks examMarks = new ExamMarks();

            database = DatabaseFactory.CreateDatabase();

            storedProc = "[velveria].ExamMarks_SELECT";

            // With a value array, the Enterprise Library discovers the procedure's parameters and
            // assigns these values by position. The array order must follow the procedure's
            // parameter order, not the parameter names.
            cmd = database.GetStoredProcCommand(storedProc, new object[] { examMarksID, schoolID });
            ds = database.ExecuteDataSet(cmd);

            if (ds == null || ds.Tables[0].Rows.Count == 0)
                throw new ApplicationException("Could not get ExamMarks ID:" + examMarksID.ToString() + schoolID.ToString() + " from Database.");

            // Renamed so the table matches the name that MapFrom(DataSet) and UpdateDataSet
            // expect.
            ds.Tables[0].TableName = TABLE_NAME;

            examMarks.MapFrom(ds.Tables[0].Rows[0]);
            return examMarks;
        }

        #endregion

        #region Insert

        /// <summary>
        /// Creates a record for a current instance of a ExamMarks in the Database.
        /// </summary>
        /// <param name="examMarksID">Exam marks identifier</param>
        /// <param name="examTotalMark">Total mark of the exam.</param>
        /// <param name="schoolID">Refers to a school from the list of schools.</param>
        /// <param name="courseID">Refers to a course from the list of courses.</param>
        /// <param name="termID">Refers to a term of an assembly year.</param>
        /// <param name="examTypeID">Refers to a types of exam.</param>
        /// <param name="transaction">Database transaction variable</param>
        public void Insert(String examMarksID, Decimal? examTotalMark, String schoolID, String courseID, String termID, String examTypeID, DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();

            string storedProc = "[velveria].ExamMarks_INSERT";

            DbCommand cmd = database.GetStoredProcCommand(storedProc,
                new object[] {   examMarksID, examTotalMark, schoolID, courseID, termID, examTypeID });
            // A null transaction runs the command on its own connection. Otherwise it runs within
            // the caller's transaction, and the caller commits or rolls back.
            if (transaction == null)
                database.ExecuteScalar(cmd);
            else
                database.ExecuteScalar(cmd, transaction);
        }

        /// <summary>
        /// Creates a record for current instance of a ExamMarks in the Database.
        /// </summary>
        /// <param name="examMarksID">Exam marks identifier</param>
        /// <param name="examTotalMark">Total mark of the exam.</param>
        /// <param name="schoolID">Refers to a school from the list of schools.</param>
        /// <param name="courseID">Refers to a course from the list of courses.</param>
        /// <param name="termID">Refers to a term of an assembly year.</param>
        /// <param name="examTypeID">Refers to a types of exam.</param>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Insert, true)]
        public void Insert(String examMarksID, Decimal? examTotalMark, String schoolID, String courseID, String termID, String examTypeID)
        {
            this.Insert(examMarksID, examTotalMark, schoolID, courseID, termID, examTypeID, null);
        }

        /// <summary>
        /// Creates a record for current instance of a ExamMarks in the Database.
        /// </summary>
        /// <param name="transaction">Database transaction variable</param>
        public void Insert(DbTransaction transaction)
        {
            this.Insert(ExamMarksID, ExamTotalMark, SchoolID, CourseID, TermID, ExamTypeID, transaction);
        }

        public void Insert()
        {
            this.Insert(null);
        }

        #endregion

        #region Update

        /// <summary>
        /// Update this ExamMarks.
        /// </summary>
        /// <param name="examMarksID">Exam marks identifier</param>
        /// <param name="examTotalMark">Total mark of the exam.</param>
        /// <param name="schoolID">Refers to a school from the list of schools.</param>
        /// <param name="courseID">Refers to a course from the list of courses.</param>
        /// <param name="termID">Refers to a term of an assembly year.</param>
        /// <param name="examTypeID">Refers to a types of exam.</param>
        /// <param name="transaction">Database transaction variable</param>
        public static void Update(String examMarksID, Decimal? examTotalMark, String schoolID, String courseID, String termID, String examTypeID, DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();

            string storedProc = "[velveria].ExamMarks_UPDATE";

            DbCommand cmd = database.GetStoredProcCommand(storedProc);
            database.DiscoverParameters(cmd);

            cmd.Parameters["@examMarksID"].Value = (object)examMarksID ?? DBNull.Value;
            // A null Decimal? is boxed as null, so it is replaced by DBNull.Value.
            cmd.Parameters["@examTotalMark"].Value = (object)examTotalMark ?? DBNull.Value;
            cmd.Parameters["@schoolID"].Value = (object)schoolID ?? DBNull.Value;
            cmd.Parameters["@courseID"].Value = (object)courseID ?? DBNull.Value;
            cmd.Parameters["@termID"].Value = (object)termID ?? DBNull.Value;
            cmd.Parameters["@examTypeID"].Value = (object)examTypeID ?? DBNull.Value;

            if (transaction == null)
                database.ExecuteNonQuery(cmd);
            else
                database.ExecuteNonQuery(cmd, transaction);
        }

        /// <summary>
        /// Update this ExamMarks.
        /// </summary>
        /// <param name="examMarksID">Exam marks identifier</param>
        /// <param name="examTotalMark">Total mark of the exam.</param>
        /// <param name="schoolID">Refers to a school from the list of schools.</param>
        /// <param name="courseID">Refers to a course from the list of courses.</param>
        /// <param name="termID">Refers to a term of an assembly year.</param>
        /// <param name="examTypeID">Refers to a types of exam.</param>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Update, true)]
        public static void Update(String examMarksID, Decimal? examTotalMark, String schoolID, String courseID, String termID, String examTypeID)
        {
            Update(examMarksID, examTotalMark, schoolID, courseID, termID, examTypeID, null);
        }

        public static void Update(ExamMarks examMarks)
        {
            examMarks.Update();
        }

        public static void Update(ExamMarks examMarks, DbTransaction transaction)
        {
            examMarks.Update(transaction);
        }

        /// <summary>
        /// Update this ExamMarks.
        /// </summary>
        /// <param name="transaction">Database transaction variable</param>
        public void Update(DbTransaction transaction)
        {
            DataSet ds;
            Database database = DatabaseFactory.CreateDatabase();

            string storedProc = "[velveria].ExamMarks_UPDATE";

            DbCommand cmd = database.GetStoredProcCommand(storedProc);
            database.DiscoverParameters(cmd);

            // SourceColumn links each parameter to a column of the mapped row. These names must
            // match the column names added in MapTo.
            cmd.Parameters["@examMarksID"].SourceColumn = "ExamMarksID";
            cmd.Parameters["@examTotalMark"].SourceColumn = "ExamTotalMark";
            cmd.Parameters["@schoolID"].SourceColumn = "SchoolID";
            cmd.Parameters["@courseID"].SourceColumn = "CourseID";
            cmd.Parameters["@termID"].SourceColumn = "TermID";
            cmd.Parameters["@examTypeID"].SourceColumn = "ExamTypeID";

            ds = new DataSet();
            MapTo(ds);

            // SetModified only works on a row in the Unchanged state. AcceptChanges first moves
            // the newly added row from Added to Unchanged. Without it SetModified throws, and the
            // row would otherwise be sent to the null insert command.
            ds.AcceptChanges();
            ds.Tables[0].Rows[0].SetModified();

            // Null is passed for the insert and delete commands, because the only row is Modified.
            // UpdateBehavior.Standard stops at the first failed row.
            if (transaction == null)
                database.UpdateDataSet(ds, TABLE_NAME, null, cmd, null, UpdateBehavior.Standard);
            else
                database.UpdateDataSet(ds, TABLE_NAME, null, cmd, null, transaction);
        }

        public void Update()
        {
            this.Update(null);
        }

        #endregion

        #region Delete

        /// <summary>
        /// Deletes a record that represents this ExamMarks from the database.
        /// </summary>
        /// <param name="examMarksID">Exam marks identifier</param>
        /// <param name="schoolID">School identifier</param>
        /// <param name="transaction">Database transaction variable</param>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Delete, false)]
        public static void Delete(String examMarksID, String schoolID, DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();

            string storedProc = "[velveria].ExamMarks_DELETE";

            DbCommand cmd = database.GetStoredProcCommand(storedProc, new object[] { examMarksID, schoolID });

            if (transaction != null)
                database.ExecuteNonQuery(cmd, transaction);
            else
                database.ExecuteNonQuery(cmd);
        }


        /// <summary>
        /// Deletes a record that represents this ExamMarks from the database.
        /// </summary>
        /// <param name="examMarksID">Exam marks identifier</param>
        /// <param name="schoolID">School identifier</param>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Delete, true)]
        public static void Delete(String examMarksID, String schoolID)
        {
            Delete(examMarksID, schoolID, null);
        }

        /// <summary>
        /// Deletes a record that represents this ExamMarks from the database.
        /// </summary>
        /// <param name="transaction">Database transaction variable</param>
        public void Delete(DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();

            string storedProc = "[velveria].ExamMarks_DELETE";

            DbCommand cmd = database.GetStoredProcCommand(storedProc, new object[] { this.ExamMarksID, this.SchoolID });

            if (transaction != null)
            {
                database.ExecuteNonQuery(cmd, transaction);
            }
            else
            {
                database.ExecuteNonQuery(cmd);
            }
        }


        /// <summary>
        /// Deletes a record that represents this ExamMarks from the database.
        /// Performed without a database transaction.
        /// </summary>
        public void Delete()
        {
            this.Delete(null);
        }

        #endregion

        #region Search

        /// <summary>
        /// Gets all the exam marks information of the specified school
        /// </summary>
        /// <returns>An array of ExamMarks objects</returns>
        [System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Select, false)]
        public static ExamMarks[] Search(String examMarksID, Decimal? examTotalMark, String schoolID, String courseID, String termID, String examTypeID)
        {
            DataSet ds;
            Database database = DatabaseFactory.CreateDatabase();

            String storedProc = "[velveria].ExamMarks_SEARCH";

            DbCommand cmd = database.GetStoredProcCommand(storedProc,
                new object[] {   examMarksID, examTotalMark, schoolID, courseID, termID, examTypeID });

            ds = database.ExecuteDataSet(cmd);
            ds.Tables[0].TableName = TABLE_NAME;

            return MapFrom(ds);
        }

        /// <summary>
        /// searchObject must not be null; its six properties are used as the criteria.
        /// </summary>
        public static ExamMarks[] Search(ExamMarks searchObject)
        {
            return Search(searchObject.ExamMarksID, searchObject.ExamTotalMark, searchObject.SchoolID, searchObject.CourseID, searchObject.TermID, searchObject.ExamTypeID);
        }

        /// <summary>
        /// The default select for data-bound controls. It passes every criterion as null.
        /// </summary>
        [System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Select, true)]
        public static ExamMarks[] Search()
        {
            return Search(null, null, null, null, null, null);
        }

        #endregion
    }
}
