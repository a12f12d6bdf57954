/*
 * Maps rows of the myaccount.AcademicHistory table, keyed by SchoolID and PersonID, to objects and
 * runs the table's stored procedures on the Enterprise Library default database. Get and Search
 * run a SELECT or SEARCH procedure into a DataSet and turn each row into a new instance through
 * MapFrom, which reads DBNull as null. Insert, Delete and the static Update pass their values
 * straight to a procedure. The instance Update instead builds a one-row DataSet with MapTo and
 * lets UpdateDataSet bind the parameters by SourceColumn. Every overload without a DbTransaction
 * forwards null, so that call runs on a connection of its own.
 */
using System;
using System.Data;
using System.Data.Common;
using System.ComponentModel;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
    [Serializable]
    [DataObject]
    public partial class AcademicHistory
    {
        #region Variables

        // Constants
        private static readonly string TABLE_NAME = "myaccount.AcademicHistory";	//	 Source: myaccount.AcademicHistory     

        // Variables
        private string _schoolID;
        private string _personID;
        /// <summary>
        /// Null stands for a missing GPA; MapTo writes it as DBNull.Value and MapFrom reads DBNull
        /// back as null.
        /// </summary>
        private Nullable<double> _gPA;
        private Nullable<System.DateTime> _timestamp;

        #endregion

        #region Properties

        public string SchoolID
        {
            get {
            	return _schoolID; 
            }
            set {
            	_schoolID = value;
        	}
        }

        public string PersonID
        {
            get {
            	return _personID; 
            }
            set {
            	_personID = value;
        	}
        }

        public Nullable<double> GPA
        {
            get {
            	return _gPA; 
            }
            set {
            	_gPA = value;
        	}
        }

        public Nullable<System.DateTime> Timestamp
        {
            get {
            	return _timestamp; 
            }
            set {
            	_timestamp = value;
        	}
        }

        #endregion

        #region Private Methods

        /// <summary>
        /// Adds a table named TABLE_NAME with four typed columns to ds and appends one row of the
        /// current property values, with each null property written as DBNull.Value. The columns
        /// are added without a check, so the table must not have them yet; Update hands in a new,
        /// empty DataSet.
        /// </summary>
        protected void MapTo(DataSet ds)
        {
            if (ds == null) ds = new DataSet();
            // ensure table exists
            if (ds.Tables[TABLE_NAME] == null) ds.Tables.Add(TABLE_NAME);
            // set column schema
            ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("PersonID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("GPA", typeof(double));
            ds.Tables[TABLE_NAME].Columns.Add("Timestamp", typeof(System.DateTime));
            // create and map new row
            DataRow dr = ds.Tables[TABLE_NAME].NewRow();
            if (SchoolID == null) dr["SchoolID"] = DBNull.Value; else dr["SchoolID"] = SchoolID;
            if (PersonID == null) dr["PersonID"] = DBNull.Value; else dr["PersonID"] = PersonID;
            if (GPA == null) dr["GPA"] = DBNull.Value; else dr["GPA"] = GPA;
            if (Timestamp == null) dr["Timestamp"] = DBNull.Value; else dr["Timestamp"] = Timestamp;
            // Rows.Add leaves the row in the Added state, which is why Update calls AcceptChanges
            // before SetModified.
            ds.Tables[TABLE_NAME].Rows.Add(dr);
        }

        /// <summary>
        /// Reads the row by column name, so it works on any table with these column names. DBNull
        /// becomes null and any other value goes through Convert, so a stored decimal 3.50 comes
        /// back as the double 3.5.
        /// </summary>
        protected void MapFrom(DataRow dr)
        {
            if (dr["SchoolID"] == DBNull.Value) { SchoolID = null; }
            else SchoolID = Convert.ToString(dr["SchoolID"]);
            if (dr["PersonID"] == DBNull.Value) { PersonID = null; }
            else PersonID = Convert.ToString(dr["PersonID"]);
            if (dr["GPA"] == DBNull.Value) { GPA = null; }
            else GPA = Convert.ToDouble(dr["GPA"]);
            if (dr["Timestamp"] == DBNull.Value) { Timestamp = null; }
            else Timestamp = Convert.ToDateTime(dr["Timestamp"]);
        }

        /// <summary>
        /// Builds one AcademicHistory per row, in row order, from the table named TABLE_NAME. The
        /// lookup is by name, so Search renames the first result table before calling this. A null
        /// DataSet throws ApplicationException, and a table with zero rows gives an empty array.
        /// </summary>
        public static AcademicHistory[] MapFrom(DataSet ds)
        {
            System.Collections.Generic.List<AcademicHistory> res = new System.Collections.Generic.List<AcademicHistory>();
            // verify
            if (ds == null) throw new ApplicationException("Cannot map to dataset null.");
            if (ds.Tables[TABLE_NAME].Rows.Count == 0) return res.ToArray();
            if (ds.Tables[TABLE_NAME] == null) throw new ApplicationException("Cannot find table [myaccount].[AcademicHistory] in DataSet.");
            if (ds.Tables[TABLE_NAME].Rows.Count < 1) throw new ApplicationException("Table [myaccount].[AcademicHistory] is empty.");
            // enum rows
            foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
            {
                // A fresh instance per row, so no values carry over from the previous row.
                AcademicHistory oMy = new AcademicHistory();
                oMy.MapFrom(dr);
                res.Add(oMy);
            }
            return res.ToArray();
        }

        #endregion

        #region DAO Select Methods

        /// <summary>
        /// Loads one record by its two keys through AcademicHistory_SELECT.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select)]
        public static AcademicHistory Get(string schoolID, string personID)
        {
            DataSet ds;
            // With no name given, CreateDatabase returns the default database set in the
            // application's configuration.
            Database db = DatabaseFactory.CreateDatabase();
            string spName = "[myaccount].AcademicHistory_SELECT";
            // This overload discovers the procedure's parameters and assigns the values by
            // position, so schoolID must come first and personID second, as in the procedure.
            DbCommand dbc = db.GetStoredProcCommand(spName, schoolID, personID);
            AcademicHistory res = new AcademicHistory();
            // fetch data
            ds = db.ExecuteDataSet(dbc);
            // project data
            if (ds == null || ds.Tables[0].Rows.Count == 0) throw new ApplicationException("Could not get AcademicHistory ID:" + schoolID.ToString() + personID.ToString() + " from Database.");
            ds.Tables[0].TableName = TABLE_NAME;
            // Only the first returned row is mapped. An empty result has already thrown above,
            // with the keys joined without a separator: S1 and P9 give "ID:S1P9".
            res.MapFrom(ds.Tables[0].Rows[0]);
            return res;
        }

        #endregion

        #region DAO Insert Methods

        /// <summary>
        /// Inserts exactly the values given and ignores this instance's properties. They go in the
        /// order SchoolID, PersonID, GPA, Timestamp that AcademicHistory_INSERT must declare, and
        /// ExecuteScalar's result is discarded.
        /// </summary>
        public void Insert(string schoolID, string personID, Nullable<double> gPA, Nullable<System.DateTime> timestamp, DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();
            string spName = "[myaccount].AcademicHistory_INSERT";
            DbCommand dbc = db.GetStoredProcCommand(spName, new object[] { schoolID, personID, gPA, timestamp });
            // With a transaction, the command runs on that transaction's connection and commits or
            // rolls back with the caller's other work. Without one, it runs on its own connection.
            if (transaction == null) db.ExecuteScalar(dbc); else db.ExecuteScalar(dbc,transaction);
        }

        /// <summary>
        /// The true flag makes this the default insert method for data-source designers such as
        /// ObjectDataSource.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Insert, true)]
        public void Insert(string schoolID, string personID, Nullable<double> gPA, Nullable<System.DateTime> timestamp)
        {
            this.Insert(schoolID, personID, gPA, timestamp, null);
        }

        /// <summary>
        /// Inserts the current property values of this instance.
        /// </summary>
        public void Insert(DbTransaction transaction)
        {
            Insert(SchoolID, PersonID, GPA, Timestamp, transaction);
        }

        public void Insert()
        {
            Insert(null);
        }

        #endregion

        #region DAO Update Methods

        public static void Update(string schoolID, string personID, Nullable<double> gPA, Nullable<System.DateTime> timestamp, DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();
            string spName = "[myaccount].AcademicHistory_UPDATE";
            DbCommand dbc = db.GetStoredProcCommand(spName);
            // DiscoverParameters fills dbc.Parameters from the procedure's metadata; the name
            // lookups below depend on it.
            db.DiscoverParameters(dbc);
            // set parameters
            dbc.Parameters["@schoolID"].Value = schoolID;
            dbc.Parameters["@personID"].Value = personID;
            // A null Nullable<double> boxes to null, so ?? puts in DBNull.Value, which ADO.NET
            // sends as SQL NULL.
            dbc.Parameters["@gPA"].Value = (object)gPA ?? DBNull.Value;
            dbc.Parameters["@timestamp"].Value = (object)timestamp ?? DBNull.Value;
            if (transaction == null) db.ExecuteNonQuery(dbc); else db.ExecuteNonQuery(dbc,transaction);
        }

        [DataObjectMethod(DataObjectMethodType.Update, true)]
        public static void Update(string schoolID, string personID, Nullable<double> gPA, Nullable<System.DateTime> timestamp)
        {
            Update(schoolID, personID, gPA, timestamp, null);
        }

        /// <summary>
        /// Sends this object's values through AcademicHistory_UPDATE by way of UpdateDataSet. Each
        /// parameter is tied to a DataSet column through SourceColumn, a one-row DataSet is built
        /// from the properties, and the adapter runs the update command for that row.
        /// </summary>
        public void Update(DbTransaction transaction)
        {
            DataSet ds;
            Database db = DatabaseFactory.CreateDatabase();
            string spName = "[myaccount].AcademicHistory_UPDATE";
            DbCommand dbc = db.GetStoredProcCommand(spName);
            db.DiscoverParameters(dbc);
            // set parameters
            dbc.Parameters["@schoolID"].SourceColumn = "SchoolID";
            dbc.Parameters["@personID"].SourceColumn = "PersonID";
            dbc.Parameters["@gPA"].SourceColumn = "GPA";
            dbc.Parameters["@timestamp"].SourceColumn = "Timestamp";
            // create dataset
            ds = new DataSet();
            // MapTo creates the table under TABLE_NAME, the same name UpdateDataSet is told to
            // process below.
            this.MapTo(ds);
            // SetModified only accepts an Unchanged row, and Rows.Add left it Added; AcceptChanges
            // makes it Unchanged first.
            ds.AcceptChanges();
            // A Modified row is sent to the update command. The insert and delete commands are
            // passed as null because no row is Added or Deleted.
            ds.Tables[0].Rows[0].SetModified();
            // update
            if (transaction == null) db.UpdateDataSet(ds, TABLE_NAME, null, dbc, null, UpdateBehavior.Standard); else db.UpdateDataSet(ds, TABLE_NAME, null, dbc, null, transaction);
        }

        public void Update()
        {
            this.Update(null);
        }

        #endregion

        #region DAO Delete Methods

        /// <summary>
        /// Deletes by the two keys, passed by position to AcademicHistory_DELETE.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Delete)]
        public static void Delete(string schoolID, string personID, DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();
            string spName = "[myaccount].AcademicHistory_DELETE";
            DbCommand dbc = db.GetStoredProcCommand(spName, new object[] { schoolID, personID });
            if (transaction != null)
            {
                db.ExecuteNonQuery(dbc,transaction);
            }
            else
            {
                db.ExecuteNonQuery(dbc);
            }
        }

        [DataObjectMethod(DataObjectMethodType.Delete, true)]
        public static void Delete(string schoolID, string personID)
        {
            Delete(schoolID, personID, null);
        }

        /// <summary>
        /// Deletes the record whose keys are this object's SchoolID and PersonID; GPA and Timestamp
        /// are not sent.
        /// </summary>
        public void Delete(DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();
            string spName = "[myaccount].AcademicHistory_DELETE";
            DbCommand dbc = db.GetStoredProcCommand(spName, new object[] { SchoolID, PersonID });
            if (transaction != null)
            {
                db.ExecuteNonQuery(dbc,transaction);
            }
            else
            {
                db.ExecuteNonQuery(dbc);
            }
        }

        public void Delete()
        {
            Delete(null);
        }

        #endregion

        #region DAO Search Methods

         /// <summary>
         /// Passes all four values by position to AcademicHistory_SEARCH, which decides how each
         /// one filters. The first result table is renamed to TABLE_NAME because MapFrom(DataSet)
         /// looks it up by that name.
         /// </summary>
         [DataObjectMethod(DataObjectMethodType.Select)]
      public static AcademicHistory[] Search(string schoolID, string personID, Nullable<double> gPA, Nullable<System.DateTime> timestamp)
      {
            DataSet ds;
            Database db = DatabaseFactory.CreateDatabase();
            string spName = "[myaccount].AcademicHistory_SEARCH";
            DbCommand dbc = db.GetStoredProcCommand(spName, schoolID, personID, gPA, timestamp);
            // fetch data
            ds = db.ExecuteDataSet(dbc);
            ds.Tables[0].TableName = TABLE_NAME;
            return MapFrom(ds);
        }

        /// <summary>
        /// Uses an instance as the filter; searchObject must not be null, or reading its properties
        /// throws.
        /// </summary>
        public static AcademicHistory[] Search(AcademicHistory searchObject)
        {
            return Search(searchObject.SchoolID, searchObject.PersonID, searchObject.GPA, searchObject.Timestamp);
        }

        /// <summary>
        /// Passes null for all four filters and is the default select method for designers.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, true)]
        public static AcademicHistory[] Search()
        {
            return Search(null, null, null, null);
        }

        #endregion
    }
}
