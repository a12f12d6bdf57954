namespace VelveRia.Classes.Data.School
{
    #region Using Directives

    using System;
    using System.Collections.Generic;
    using System.Data;
    using System.Data.Common;
    using Microsoft.Practices.EnterpriseLibrary.Data;
    using System.ComponentModel;

    #endregion

    /// <summary>
    /// Provides an interface around the stored procedures and
    /// database, allowing easy manipulation of the ClassesTeacherHistory and
    /// related tables.
    /// </summary>
    [Serializable()]
    [DataObject()]
    public class ClassesTeacherHistory
    {
        #region Table Name

        /// <summary>
        /// Used as the DataTable name so MapTo, MapFrom and UpdateDataSet all address the same
        /// table. Get and Search rename the first result table to this value before mapping.
        /// </summary>
        private static readonly string TABLE_NAME = "[velveria].[ClassesTeacherHistory]";

        #endregion

        #region Private Member Variables
        /// <summary>
        /// Every key and value is held as a string, whatever the column's database type. Conversion
        /// is left to ADO.NET and the stored procedures.
        /// </summary>
        private string _classID;
        private string _schoolID;
        private string _termID;
        private string _teacherID;
        #endregion

        #region Public Properties
        /// <summary>
        /// Gets or sets the ClassesTeacherHistory.ClassID column value.
        /// </summary>
        /// <value>The ClassesTeacherHistory.ClassID column value.</value>
        public string ClassID
        {
            get{ return _classID; }
            set{ _classID = value; }
        }
        /// <summary>
        /// Gets or sets the ClassesTeacherHistory.SchoolID column value.
        /// </summary>
        /// <value>The ClassesTeacherHistory.SchoolID column value.</value>
        public string SchoolID
        {
            get{ return _schoolID; }
            set{ _schoolID = value; }
        }
        /// <summary>
        /// Gets or sets the ClassesTeacherHistory.TermID column value.
        /// </summary>
        /// <value>The ClassesTeacherHistory.TermID column value.</value>
        public string TermID
        {
            get{ return _termID; }
            set{ _termID = value; }
        }
        /// <summary>
        /// Gets or sets the ClassesTeacherHistory.TeacherID column value.
        /// </summary>
        /// <value>The ClassesTeacherHistory.TeacherID column value.</value>
        public string TeacherID
        {
            get{ return _teacherID; }
            set{ _teacherID = value; }
        }
        #endregion

        #region Public Functions

        /// <summary>
        /// Maps the values of this object onto a new row
        /// of the table in the DataSet ds.
        /// </summary>
        protected void MapTo(DataSet ds)
        {
            if (ds == null)
                ds = new DataSet();
            if (ds.Tables[TABLE_NAME] == null)
                ds.Tables.Add(TABLE_NAME);

            ds.Tables[TABLE_NAME].Columns.Add("ClassID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("TermID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("TeacherID", typeof(string));

            DataRow dr = ds.Tables[TABLE_NAME].NewRow();

            // A null property becomes DBNull, which is how ADO.NET carries SQL NULL through to the
            // stored procedure parameter.
            if (ClassID == null)
                dr["ClassID"] = System.DBNull.Value; else dr["ClassID"] = ClassID;
            if (SchoolID == null)
                dr["SchoolID"] = System.DBNull.Value; else dr["SchoolID"] = SchoolID;
            if (TermID == null)
                dr["TermID"] = System.DBNull.Value; else dr["TermID"] = TermID;
            if (TeacherID == null)
                dr["TeacherID"] = System.DBNull.Value; else dr["TeacherID"] = TeacherID;

            ds.Tables[TABLE_NAME].Rows.Add(dr);
        }

        /// <summary>
        /// Maps database values contained in the DataRow object
        /// to the values of this object.
        /// </summary>
        protected void MapFrom(DataRow dr)
        {
            ClassID = (dr["ClassID"] == System.DBNull.Value)
                ? null : Convert.ToString(dr["ClassID"]);

            SchoolID = (dr["SchoolID"] == System.DBNull.Value)
                ? null : Convert.ToString(dr["SchoolID"]);

            TermID = (dr["TermID"] == System.DBNull.Value)
                ? null : Convert.ToString(dr["TermID"]);

            TeacherID = (dr["TeacherID"] == System.DBNull.Value)
                ? null : Convert.ToString(dr["TeacherID"]);
        }

        /// <summary>
        /// Maps every row in the DataSet ds onto an array of
        /// instances of the ClassesTeacherHistory class.
        /// </summary>
        public static ClassesTeacherHistory[] MapFrom(DataSet ds)
        {
            List<ClassesTeacherHistory> ClassesTeacherHistoryCol = 
                new List<ClassesTeacherHistory>();

            if (ds == null)
                throw new ApplicationException("Cannot map to dataset null.");

            // An empty result gives an empty array, not an exception.
            if (ds.Tables[TABLE_NAME].Rows.Count == 0)
                return ClassesTeacherHistoryCol.ToArray();

            if (ds.Tables[TABLE_NAME] == null)
                throw new ApplicationException("Cannot find table [velveria].[ClassesTeacherHistory] in DataSet.");
            if (ds.Tables[TABLE_NAME].Rows.Count < 1)
                throw new ApplicationException("Table [velveria].[ClassesTeacherHistory] is empty.");

            // One object per row, in row order.
            foreach(DataRow dr in ds.Tables[TABLE_NAME].Rows)
            {
                ClassesTeacherHistory obj = new ClassesTeacherHistory();
                obj.MapFrom(dr); ClassesTeacherHistoryCol.Add(obj);
            }

            return ClassesTeacherHistoryCol.ToArray();
        }

        /// <summary>
        /// Returns an instance of the ClassesTeacherHistory class based
        /// on its ClassID, SchoolID and TermID values.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static ClassesTeacherHistory Get(string classID, string schoolID, string termID)
        {
            DataSet ds;

            Database database = DatabaseFactory.CreateDatabase(); 
            string sqlCommand = "[velveria].ClassesTeacherHistory_SELECT";

            // Values passed as an object array are matched to the procedure's parameters by
            // position, so this order must match the parameter order of
            // ClassesTeacherHistory_SELECT.
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, 
                                    new Object[] { classID, schoolID, termID } );
            ds = database.ExecuteDataSet(dbCommand);
    
            if (ds == null || ds.Tables[0].Rows.Count == 0)
                throw new ApplicationException("Could not get ClassesTeacherHistory ID:" + classID.ToString() + schoolID.ToString() + termID.ToString() + " from Database.");

            // Set the table name for the mapping functions.
            ds.Tables[0].TableName = TABLE_NAME;

            ClassesTeacherHistory obj = new ClassesTeacherHistory();
			obj.MapFrom(ds.Tables[0].Rows[0]);

            return obj;
        }

        /// <summary>
        /// Inserts a new row in the [velveria].ClassesTeacherHistory table.
        /// </summary>
        public void Insert(string classID, string schoolID, string termID, string teacherID, DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase(); 
            string sqlCommand = "[velveria].ClassesTeacherHistory_INSERT";

            // Positional as well: classID, schoolID, termID, teacherID must follow the parameter
            // order of ClassesTeacherHistory_INSERT.
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, 
                                    new Object[] { classID, schoolID, termID, teacherID });

            if(transaction == null)
                database.ExecuteScalar(dbCommand);
            else
                database.ExecuteScalar(dbCommand,transaction);
        }
        [DataObjectMethod(DataObjectMethodType.Insert, true)]
        public void Insert(string classID, string schoolID, string termID, string teacherID) 
        {
             Insert(classID, schoolID, termID, teacherID, null);
        }
        /// <summary>
        /// Inserts the current property values.
        /// </summary>
        public void Insert(DbTransaction transaction) 
        {
            Insert(ClassID, SchoolID, TermID, TeacherID, transaction);
        }
        public void Insert() 
        {
            Insert(null);
        }
        /// <summary>
        /// Updates a record in the [velveria].ClassesTeacherHistory table.
        /// </summary>
		public static void Update(string classID, string schoolID, string termID, string teacherID, DbTransaction transaction)
        {
            DataSet ds;
            Database database = DatabaseFactory.CreateDatabase(); 
            string sqlCommand = "[velveria].ClassesTeacherHistory_UPDATE";

            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
            // Discovery asks the database for the procedure's parameters, which costs a round trip
            // on each call.
            database.DiscoverParameters(dbCommand);

            dbCommand.Parameters["@classID"].Value = classID;
            dbCommand.Parameters["@schoolID"].Value = schoolID;
            dbCommand.Parameters["@termID"].Value = termID;
            dbCommand.Parameters["@teacherID"].Value = (object)teacherID ?? DBNull.Value;

            if(transaction == null)
                database.ExecuteNonQuery(dbCommand);
            else
                database.ExecuteNonQuery(dbCommand,transaction);
        }
        [DataObjectMethod(DataObjectMethodType.Update, true)]
        public static void Update(string classID, string schoolID, string termID, string teacherID) 
        {
            Update(classID, schoolID, termID, teacherID, null);
        }
        public static void Update(ClassesTeacherHistory classesTeacherHistory)
        {
            classesTeacherHistory.Update();
        }
        public static void Update(ClassesTeacherHistory classesTeacherHistory, DbTransaction transaction)
        {
            classesTeacherHistory.Update(transaction);
        }
        /// <summary>
        /// Sends this object's values through a DataAdapter. The row is built in memory and marked
        /// Modified, so only the update command runs.
        /// </summary>
        public void Update(DbTransaction transaction)
        {
            DataSet ds;

            // Create instances of the database and command objects
            Database database = DatabaseFactory.CreateDatabase(); 
            string sqlCommand = "[velveria].ClassesTeacherHistory_UPDATE";

            // Create and populate the command object with 
            // parameters from the DataSet, mapped to the 
            // respective columns.
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
            database.DiscoverParameters(dbCommand);

            // SourceColumn ties each parameter to a DataRow column. The adapter reads the value
            // from the row, so these names must match the ones MapTo creates.
            dbCommand.Parameters["@classID"].SourceColumn = "ClassID";
            dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
            dbCommand.Parameters["@termID"].SourceColumn = "TermID";
            dbCommand.Parameters["@teacherID"].SourceColumn = "TeacherID";

            // Create the DataSet and fill it with the values
            // of this object.
            ds = new DataSet();
            // Adds exactly one row, in the Added state.
            MapTo(ds);

            // Accept changes to force all the row RowStates
            // to be DataRowState.Unchanged.
            ds.AcceptChanges();
            // Set the RowState on the first row in the DataSet
            // to be modified so it will call the UPDATE
            // stored procedure.
            ds.Tables[0].Rows[0].SetModified();

            // Instruct the database to call the stored procedures for
            // all the modified rows in the dataset.
            if(transaction == null)
                database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null,UpdateBehavior.Standard);
            else
                database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null,transaction);
        }
        public void Update()
        {
            Update((DbTransaction)null);
        }
        /// <summary>
        /// Deletes a record from the [velveria].ClassesTeacherHistory table.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Delete, false)]
        public static void Delete(string classID, string schoolID, string termID, DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase(); 
            string sqlCommand = "[velveria].ClassesTeacherHistory_DELETE";

            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, 
                                    new Object[] { classID, schoolID, termID });

            if (transaction != null)
            {
                database.ExecuteNonQuery(dbCommand, transaction);
            }
            else
            {
                database.ExecuteNonQuery(dbCommand);
            }
        }
        [DataObjectMethod(DataObjectMethodType.Delete, true)]
        public static void Delete(string classID, string schoolID, string termID) 
        {
            Delete(classID, schoolID, termID, null);
        }
        /// <summary>
        /// Deletes the row matching this object's current key values. TeacherID is not used.
        /// </summary>
        public void Delete(DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase(); 
            string sqlCommand = "[velveria].ClassesTeacherHistory_DELETE";

            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, 
                                    new Object[] { ClassID, SchoolID, TermID });

            if (transaction != null)
            {
                database.ExecuteNonQuery(dbCommand, transaction);
            }
            else
            {
                database.ExecuteNonQuery(dbCommand);
            }
        }
		
        public void Delete()
        {
            Delete(null);
        }
        /// <summary>
        /// Executes a search and returns the result as an array
        /// of ClassesTeacherHistory.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static ClassesTeacherHistory[] Search(string classID, string schoolID, string termID, string teacherID) 
        {
            DataSet ds;

            // Create instances of the database and command objects
            Database database = DatabaseFactory.CreateDatabase(); 
            string sqlCommand = "[velveria].ClassesTeacherHistory_SEARCH";

            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, 
                                    new object[] {classID, schoolID, termID, teacherID});
            ds = database.ExecuteDataSet(dbCommand);
            // Renamed so MapFrom(DataSet) finds the result under TABLE_NAME.
            ds.Tables[0].TableName = TABLE_NAME;

            return ClassesTeacherHistory.MapFrom(ds);
        }
        /// <summary>
        /// Uses all four properties of searchObject as the criteria.
        /// </summary>
        public static ClassesTeacherHistory[] Search(ClassesTeacherHistory searchObject)
        {
            return Search(searchObject.ClassID, searchObject.SchoolID, searchObject.TermID, searchObject.TeacherID);
        }
        /// <summary>
        /// Marked as the default Select for data-bound designers. It passes null for every
        /// criterion.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, true)]
        public static ClassesTeacherHistory[] Search()
        {
            return Search(null, null, null, null);
        }
        #endregion
    }
}
