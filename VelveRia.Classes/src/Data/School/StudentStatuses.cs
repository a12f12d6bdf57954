/*
 * Wraps the StudentStatuses stored procedures for select, insert, update, delete and search, and
 * maps between DataRows and objects of this class. Get and Search run a procedure, rename the
 * first result table to TABLE_NAME and turn rows into objects through MapFrom, where DBNull
 * becomes null. The instance Update works the other way: MapTo builds a one-row DataSet, the row
 * is marked modified, and UpdateDataSet sends it through the UPDATE procedure with parameters
 * bound to column names. Each write takes an optional transaction; when it is null, the call runs
 * outside any transaction.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
    /// <summary>
    /// One row of the [velveria].[StudentStatuses] table, keyed by StdStatusID, StatusID and
    /// StudentID together. Every call opens the default configured database, and each write can
    /// join a caller's transaction.
    /// </summary>
    [Serializable]
	[System.ComponentModel.DataObject]
    public class StudentStatuses
    {
          #region Fields
        /// <summary>
        /// Used as the DataSet table name in MapTo and MapFrom, as the name Get and Search give the
        /// first result table so MapFrom(DataSet) can find it, and as the table UpdateDataSet reads
        /// from.
        /// </summary>
        private static readonly string TABLE_NAME = "[velveria].[StudentStatuses]";

        /// <summary>
        /// Every field starts null, and null stands for database NULL both ways: MapTo writes it as
        /// DBNull.Value, and MapFrom reads DBNull.Value back as null.
        /// </summary>
        private string _stdStatusID = null;
        private string _statusID = null;
        private string _studentID = null;
        private string _termID = null;
        private DateTime? _effectiveFrom = null;
        private DateTime? _expiry = null;
        private string _notes = null;
        #endregion
        #region Properties
        public string StdStatusID
        {
            get
            {
                return _stdStatusID;
            }
            set { _stdStatusID = value; }
        }
        public string StatusID
        {
            get
            {
                return _statusID;
            }
            set { _statusID = value; }
        }
        public string StudentID
        {
            get
            {
                return _studentID;
            }
            set { _studentID = value; }
        }
        public string TermID
        {
            get
            {
                return _termID;
            }
            set { _termID = value; }
        }
        public DateTime? EffectiveFrom
        {
            get
            {
                return _effectiveFrom;
            }
            set { _effectiveFrom = value; }
        }
        public DateTime? Expiry
        {
            get
            {
                return _expiry;
            }
            set { _expiry = value; }
        }
        public string Notes
        {
            get
            {
                return _notes;
            }
            set { _notes = value; }
        }
        #endregion
        #region Methods
        /// <summary>
        /// Adds the seven columns and one row holding the current property values. Update calls it
        /// with a fresh DataSet each time, so the columns are added to an empty table.
        /// </summary>
        protected void MapTo(DataSet ds)
        {
            if (ds == null) ds = new DataSet();
            if (ds.Tables["TABLE_NAME"] == null) ds.Tables.Add(TABLE_NAME);

            ds.Tables[TABLE_NAME].Columns.Add("StdStatusID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("StatusID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("StudentID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("TermID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("EffectiveFrom", typeof(DateTime));
            ds.Tables[TABLE_NAME].Columns.Add("Expiry", typeof(DateTime));
            ds.Tables[TABLE_NAME].Columns.Add("Notes", typeof(string));

            DataRow dr = ds.Tables[TABLE_NAME].NewRow();

            // A null property is stored as DBNull.Value, so the column holds database NULL rather
            // than an empty value.
            if (StdStatusID == null) dr["StdStatusID"] = System.DBNull.Value; else dr["StdStatusID"] = StdStatusID;
            if (StatusID == null) dr["StatusID"] = System.DBNull.Value; else dr["StatusID"] = StatusID;
            if (StudentID == null) dr["StudentID"] = System.DBNull.Value; else dr["StudentID"] = StudentID;
            if (TermID == null) dr["TermID"] = System.DBNull.Value; else dr["TermID"] = TermID;
            // The nullable date is stored only when it has a value. For example, EffectiveFrom
            // null gives DBNull, and a set date gives that DateTime.
            if (EffectiveFrom == null) dr["EffectiveFrom"] = System.DBNull.Value; else dr["EffectiveFrom"] = EffectiveFrom;
            if (Expiry == null) dr["Expiry"] = System.DBNull.Value; else dr["Expiry"] = Expiry;
            if (Notes == null) dr["Notes"] = System.DBNull.Value; else dr["Notes"] = Notes;


            ds.Tables[TABLE_NAME].Rows.Add(dr);
        }
        /// <summary>
        /// Reads the seven columns by name, so the row must contain all of them. A DBNull column
        /// becomes null; anything else goes through Convert, so a DBNull Expiry leaves Expiry null.
        /// </summary>
        protected void MapFrom(DataRow dr)
        {
            StdStatusID = (dr["StdStatusID"] == System.DBNull.Value) ? null : Convert.ToString(dr["StdStatusID"]);
            StatusID = (dr["StatusID"] == System.DBNull.Value) ? null : Convert.ToString(dr["StatusID"]);
            StudentID = (dr["StudentID"] == System.DBNull.Value) ? null : Convert.ToString(dr["StudentID"]);
            TermID = (dr["TermID"] == System.DBNull.Value) ? null : Convert.ToString(dr["TermID"]);
            EffectiveFrom = (dr["EffectiveFrom"] == System.DBNull.Value) ? null : new DateTime?(Convert.ToDateTime(dr["EffectiveFrom"]));
            Expiry = (dr["Expiry"] == System.DBNull.Value) ? null : new DateTime?(Convert.ToDateTime(dr["Expiry"]));
            Notes = (dr["Notes"] == System.DBNull.Value) ? null : Convert.ToString(dr["Notes"]);
        }
        /// <summary>
        /// Returns one object per row of the TABLE_NAME table, in row order. An empty table gives
        /// an empty array, and a null DataSet throws ApplicationException.
        /// </summary>
        public static StudentStatuses[] MapFrom(DataSet ds)
        {
            List<StudentStatuses> rtn = new List<StudentStatuses>();
            if (ds == null) throw new ApplicationException("Cannot map to dataset null.");
            if(ds.Tables[TABLE_NAME].Rows.Count == 0) return rtn.ToArray(); // quick return for an empty dataset

            if (ds.Tables[TABLE_NAME] == null) throw new ApplicationException("Cannot find table [velveria].[StudentStatuses] in DataSet.");
            if (ds.Tables[TABLE_NAME].Rows.Count < 1) throw new ApplicationException("Table [velveria].[StudentStatuses] is empty.");

            foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
            {
                // Each row gets its own new instance, so the objects in the returned array share
                // no state.
                StudentStatuses myStudentStatuses = new StudentStatuses();
                myStudentStatuses.MapFrom(dr);
                rtn.Add(myStudentStatuses);
            }

            return rtn.ToArray();
        }
        /// <summary>
        /// Passes the three key values to the SELECT procedure by position and maps only the first
        /// row of the first result table. An empty result throws ApplicationException, with the
        /// three keys joined into the message.
        /// </summary>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, false)]
        public static StudentStatuses Get(string stdStatusID, string statusID, string studentID)
        {
            StudentStatuses rtn = new StudentStatuses();
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].StudentStatuses_SELECT";
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, stdStatusID, statusID, studentID);
            DataSet ds = database.ExecuteDataSet(dbCommand);
            if (ds == null || ds.Tables[0].Rows.Count == 0) throw new ApplicationException("Could not get StudentStatuses ID:" + stdStatusID.ToString() + statusID.ToString() + studentID.ToString() + " from Database.");
            // The table is renamed to TABLE_NAME to match the name the mapping code uses.
            ds.Tables[0].TableName = TABLE_NAME;
            rtn.MapFrom(ds.Tables[0].Rows[0]);
            return rtn;
        }
        /// <summary>
        /// Passing values to GetStoredProcCommand fills the procedure's parameters in order, so the
        /// arguments must follow the procedure's parameter order. The scalar result is discarded.
        /// </summary>
        public void Insert(string stdStatusID, string statusID, string studentID, string termID, DateTime? effectiveFrom, DateTime? expiry, string notes, DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].StudentStatuses_INSERT";
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, stdStatusID, statusID, studentID, termID, effectiveFrom, expiry, notes);
            if(transaction == null) database.ExecuteScalar(dbCommand); else database.ExecuteScalar(dbCommand, transaction);
        }
        /// <summary>
        /// Marked as the default Insert method for data-bound controls. It runs without a
        /// transaction.
        /// </summary>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Insert, true)]
        public void Insert(string stdStatusID, string statusID, string studentID, string termID, DateTime? effectiveFrom, DateTime? expiry, string notes)
        {
           Insert(stdStatusID, statusID, studentID, termID, effectiveFrom, expiry, notes, null);
        }
        /// <summary>
        /// Inserts the current property values of this instance.
        /// </summary>
        public void Insert(DbTransaction transaction)
        {
            Insert(StdStatusID, StatusID, StudentID, TermID, EffectiveFrom, Expiry, Notes, transaction);
        }        
        public void Insert()
        {
            Insert(null);
        }
        /// <summary>
        /// The parameters are discovered from the procedure and set by name, so these names must
        /// match the procedure's. The three keys are assigned as given; the other four turn null
        /// into DBNull.Value.
        /// </summary>
        public static void Update(string stdStatusID, string statusID, string studentID, string termID, DateTime? effectiveFrom, DateTime? expiry, string notes, DbTransaction transaction)
        {

            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].StudentStatuses_UPDATE";
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
            database.DiscoverParameters(dbCommand);
            dbCommand.Parameters["@stdStatusID"].Value = stdStatusID;
            dbCommand.Parameters["@statusID"].Value = statusID;
            dbCommand.Parameters["@studentID"].Value = studentID;
            // TermID follows the same rule as the dates and notes below.
            dbCommand.Parameters["@termID"].Value = (object)termID ?? System.DBNull.Value;
            // A null nullable date or null notes is passed as DBNull.
            dbCommand.Parameters["@effectiveFrom"].Value = (object)effectiveFrom ?? System.DBNull.Value;
            dbCommand.Parameters["@expiry"].Value = (object)expiry ?? System.DBNull.Value;
            dbCommand.Parameters["@notes"].Value = (object)notes ?? System.DBNull.Value;
            if (transaction == null) database.ExecuteNonQuery(dbCommand); else database.ExecuteNonQuery(dbCommand, transaction);
        }
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Update, true)]
        public static void Update(string stdStatusID, string statusID, string studentID, string termID, DateTime? effectiveFrom, DateTime? expiry, string notes)
        {
           Update(stdStatusID, statusID, studentID, termID, effectiveFrom, expiry, notes, null);
        }
        /// <summary>
        /// Goes through the instance Update, which uses the DataSet and SourceColumn path rather
        /// than setting parameter values directly.
        /// </summary>
        public static void Update(StudentStatuses studentStatuses)
        {
            studentStatuses.Update();
        }
        public static void Update(StudentStatuses studentStatuses, DbTransaction transaction)
        {
            studentStatuses.Update(transaction);
        }
        /// <summary>
        /// Each parameter gets its value from the same-named column of the one-row DataSet that
        /// MapTo builds, through SourceColumn. The column names here must match the ones MapTo
        /// adds.
        /// </summary>
        public void Update(DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].StudentStatuses_UPDATE";
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
            database.DiscoverParameters(dbCommand);
            dbCommand.Parameters["@stdStatusID"].SourceColumn = "StdStatusID";
            dbCommand.Parameters["@statusID"].SourceColumn = "StatusID";
            dbCommand.Parameters["@studentID"].SourceColumn = "StudentID";
            dbCommand.Parameters["@termID"].SourceColumn = "TermID";
            dbCommand.Parameters["@effectiveFrom"].SourceColumn = "EffectiveFrom";
            dbCommand.Parameters["@expiry"].SourceColumn = "Expiry";
            dbCommand.Parameters["@notes"].SourceColumn = "Notes";
            DataSet ds = new DataSet();
            this.MapTo(ds);
            // After MapTo the row is Added, which would need an insert command, and none is
            // supplied. AcceptChanges makes the row Unchanged, and SetModified then marks it
            // Modified, so the adapter runs the update command.
            ds.AcceptChanges();
            ds.Tables[0].Rows[0].SetModified(); // force the update if nothing has been changed            
            // Only the update command is supplied; the insert and delete commands are null.
            // Without a transaction the rows are sent with UpdateBehavior.Standard.
            if (transaction == null) database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard); else database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
        }
        public void Update()
        {
            Update((DbTransaction)null);
        }
        /// <summary>
        /// Passes the three key values to the DELETE procedure by position.
        /// </summary>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Delete, false)]
        public static void Delete(string stdStatusID, string statusID, string studentID, DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].StudentStatuses_DELETE";
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, stdStatusID, statusID, studentID);
            if (transaction != null)
            {
              database.ExecuteNonQuery(dbCommand, transaction);
            }
            else
            {
              database.ExecuteNonQuery(dbCommand);
            }
        }
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Delete, true)]
        public static void Delete(string stdStatusID, string statusID, string studentID)
        {
            Delete(stdStatusID, statusID, studentID, null);
        }
        /// <summary>
        /// Deletes the row keyed by this instance's StdStatusID, StatusID and StudentID, as they
        /// are when the call is made.
        /// </summary>
        public void Delete(DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].StudentStatuses_DELETE";
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, StdStatusID, StatusID, StudentID);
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
        /// Passes all seven values to the SEARCH procedure by position. The first result table is
        /// renamed so MapFrom can find it, and no rows gives an empty array.
        /// </summary>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, false)]
        public static StudentStatuses[] Search(string stdStatusID, string statusID, string studentID, string termID, DateTime? effectiveFrom, DateTime? expiry, string notes)
        {
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].StudentStatuses_SEARCH";
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, stdStatusID, statusID, studentID, termID, effectiveFrom, expiry, notes);
            DataSet ds = database.ExecuteDataSet(dbCommand);
            ds.Tables[0].TableName = TABLE_NAME;
            return MapFrom(ds);
        }
        /// <summary>
        /// Searches using every property of the given object as a criterion.
        /// </summary>
        public static StudentStatuses[] Search(StudentStatuses searchObject)
        {
            return Search(searchObject.StdStatusID, searchObject.StatusID, searchObject.StudentID, searchObject.TermID, searchObject.EffectiveFrom, searchObject.Expiry, searchObject.Notes);
        }
        /// <summary>
        /// Marked as the default Select method for data-bound controls. It passes null for every
        /// criterion.
        /// </summary>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, true)]
        public static StudentStatuses[] Search()
        {
          return Search(null, null, null, null, null, null, null);
        }
        #endregion
    }
}
