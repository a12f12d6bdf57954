/*
 * Maps rows of myaccount.AcademicObjectives to objects and runs the table's SELECT, INSERT,
 * UPDATE, DELETE and SEARCH stored procedures on the Enterprise Library default database. Each row
 * is keyed by SchoolID, PersonID, TermID, CourseID and ObjectiveID. Reads fill a DataSet and
 * convert each row through MapFrom, which turns DBNull into null for every column except TermID, a
 * plain int. Insert, Delete and the static Update pass values to the procedures. The instance
 * Update builds a one-row DataSet with MapTo and lets UpdateDataSet bind the parameters by
 * SourceColumn. Overloads without a DbTransaction forward null and run on their own connection.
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
    public partial class AcademicObjectives
    {
        #region Variables

        // Constants
        private static readonly string TABLE_NAME = "myaccount.AcademicObjectives";	//	 Source: myaccount.AcademicObjectives     

        // Variables
        private string _schoolID;
        private string _personID;
        /// <summary>
        /// TermID is a non-nullable int. It is 0 until set, MapTo writes it as a number, and a
        /// DBNull TermID in a result row makes MapFrom throw.
        /// </summary>
        private int _termID;
        private string _courseID;
        private string _objectiveID;
        private string _attainmentID;
        /// <summary>
        /// AchievedTo may be null; MapTo writes null as DBNull.Value and MapFrom reads DBNull back
        /// as null.
        /// </summary>
        private Nullable<double> _achievedTo;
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

        public int TermID
        {
            get {
            	return _termID; 
            }
            set {
            	_termID = value;
        	}
        }

        public string CourseID
        {
            get {
            	return _courseID; 
            }
            set {
            	_courseID = value;
        	}
        }

        public string ObjectiveID
        {
            get {
            	return _objectiveID; 
            }
            set {
            	_objectiveID = value;
        	}
        }

        public string AttainmentID
        {
            get {
            	return _attainmentID; 
            }
            set {
            	_attainmentID = value;
        	}
        }

        public Nullable<double> AchievedTo
        {
            get {
            	return _achievedTo; 
            }
            set {
            	_achievedTo = value;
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
        /// Adds a table named TABLE_NAME with eight typed columns to ds and appends one row of the
        /// current values. The instance Update depends on these column names matching each
        /// parameter's SourceColumn, and Update passes a new, empty DataSet, so the columns do not
        /// exist yet.
        /// </summary>
        protected void MapTo(DataSet ds)
        {
            if (ds == null) ds = new DataSet();
            // ensure table exists
            if (ds.Tables[TABLE_NAME] == null) ds.Tables.Add(TABLE_NAME);
            // set column schema
            ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("PersonID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("TermID", typeof(int));
            ds.Tables[TABLE_NAME].Columns.Add("CourseID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("ObjectiveID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("AttainmentID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("AchievedTo", typeof(double));
            ds.Tables[TABLE_NAME].Columns.Add("Timestamp", typeof(System.DateTime));
            // create and map new row
            DataRow dr = ds.Tables[TABLE_NAME].NewRow();
            if (SchoolID == null) dr["SchoolID"] = DBNull.Value; else dr["SchoolID"] = SchoolID;
            if (PersonID == null) dr["PersonID"] = DBNull.Value; else dr["PersonID"] = PersonID;
            // No null check is needed because TermID is an int: the row gets a number, 0 if it was
            // never set.
            dr["TermID"] = TermID;
            if (CourseID == null) dr["CourseID"] = DBNull.Value; else dr["CourseID"] = CourseID;
            if (ObjectiveID == null) dr["ObjectiveID"] = DBNull.Value; else dr["ObjectiveID"] = ObjectiveID;
            if (AttainmentID == null) dr["AttainmentID"] = DBNull.Value; else dr["AttainmentID"] = AttainmentID;
            if (AchievedTo == null) dr["AchievedTo"] = DBNull.Value; else dr["AchievedTo"] = AchievedTo;
            if (Timestamp == null) dr["Timestamp"] = DBNull.Value; else dr["Timestamp"] = Timestamp;
            ds.Tables[TABLE_NAME].Rows.Add(dr);
        }

        /// <summary>
        /// Reads the row by column name. Nullable properties take null for DBNull, and other values
        /// go through Convert, so a stored decimal 2.75 in AchievedTo becomes the double 2.75.
        /// </summary>
        protected void MapFrom(DataRow dr)
        {
            if (dr["SchoolID"] == DBNull.Value) { SchoolID = null; }
            else SchoolID = Convert.ToString(dr["SchoolID"]);
            if (dr["PersonID"] == DBNull.Value) { PersonID = null; }
            else PersonID = Convert.ToString(dr["PersonID"]);
            // Convert.ToInt32 throws InvalidCastException on DBNull, so a row with a null TermID
            // cannot be mapped.
            TermID = Convert.ToInt32(dr["TermID"]);
            if (dr["CourseID"] == DBNull.Value) { CourseID = null; }
            else CourseID = Convert.ToString(dr["CourseID"]);
            if (dr["ObjectiveID"] == DBNull.Value) { ObjectiveID = null; }
            else ObjectiveID = Convert.ToString(dr["ObjectiveID"]);
            if (dr["AttainmentID"] == DBNull.Value) { AttainmentID = null; }
            else AttainmentID = Convert.ToString(dr["AttainmentID"]);
            if (dr["AchievedTo"] == DBNull.Value) { AchievedTo = null; }
            else AchievedTo = Convert.ToDouble(dr["AchievedTo"]);
            if (dr["Timestamp"] == DBNull.Value) { Timestamp = null; }
            else Timestamp = Convert.ToDateTime(dr["Timestamp"]);
        }

        /// <summary>
        /// Builds one AcademicObjectives per row of the table named TABLE_NAME, which Search
        /// renames into place. A null DataSet throws ApplicationException, and zero rows give an
        /// empty array.
        /// </summary>
        public static AcademicObjectives[] MapFrom(DataSet ds)
        {
            System.Collections.Generic.List<AcademicObjectives> res = new System.Collections.Generic.List<AcademicObjectives>();
            // verify
            if (ds == null) throw new ApplicationException("Cannot map to dataset null.");
            if (ds.Tables[TABLE_NAME].Rows.Count == 0) return res.ToArray();
            if (ds.Tables[TABLE_NAME] == null) throw new ApplicationException("Cannot find table [myaccount].[AcademicObjectives] in DataSet.");
            if (ds.Tables[TABLE_NAME].Rows.Count < 1) throw new ApplicationException("Table [myaccount].[AcademicObjectives] is empty.");
            // enum rows
            foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
            {
                // A fresh instance per row, so nothing carries over from the previous row.
                AcademicObjectives oMy = new AcademicObjectives();
                oMy.MapFrom(dr);
                res.Add(oMy);
            }
            return res.ToArray();
        }

        #endregion

        #region DAO Select Methods

        /// <summary>
        /// Loads one record by all five key parts, passed by position in the order of
        /// AcademicObjectives_SELECT's parameters. Zero rows throw ApplicationException with the
        /// keys joined without separators: S1, P9, 3, C2, O7 give "ID:S1P93C2O7". Only the first
        /// row is mapped.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select)]
        public static AcademicObjectives Get(string schoolID, string personID, int termID, string courseID, string objectiveID)
        {
            DataSet ds;
            Database db = DatabaseFactory.CreateDatabase();
            string spName = "[myaccount].AcademicObjectives_SELECT";
            DbCommand dbc = db.GetStoredProcCommand(spName, schoolID, personID, termID, courseID, objectiveID);
            AcademicObjectives res = new AcademicObjectives();
            // fetch data
            ds = db.ExecuteDataSet(dbc);
            // project data
            if (ds == null || ds.Tables[0].Rows.Count == 0) throw new ApplicationException("Could not get AcademicObjectives ID:" + schoolID.ToString() + personID.ToString() + termID.ToString() + courseID.ToString() + objectiveID.ToString() + " from Database.");
            ds.Tables[0].TableName = TABLE_NAME;
            res.MapFrom(ds.Tables[0].Rows[0]);
            return res;
        }

        #endregion

        #region DAO Insert Methods

        /// <summary>
        /// Inserts exactly the given values, ignoring this instance's properties. They follow
        /// AcademicObjectives_INSERT's parameter order, and ExecuteScalar's result is discarded.
        /// </summary>
        public void Insert(string schoolID, string personID, int termID, string courseID, string objectiveID, string attainmentID, Nullable<double> achievedTo, Nullable<System.DateTime> timestamp, DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();
            string spName = "[myaccount].AcademicObjectives_INSERT";
            DbCommand dbc = db.GetStoredProcCommand(spName, new object[] { schoolID, personID, termID, courseID, objectiveID, attainmentID, achievedTo, timestamp });
            // Runs on the caller's transaction when one is given, so the insert commits or rolls
            // back with it; otherwise it runs on a connection of its own.
            if (transaction == null) db.ExecuteScalar(dbc); else db.ExecuteScalar(dbc,transaction);
        }

        /// <summary>
        /// The true flag makes this the default insert method for data-source designers.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Insert, true)]
        public void Insert(string schoolID, string personID, int termID, string courseID, string objectiveID, string attainmentID, Nullable<double> achievedTo, Nullable<System.DateTime> timestamp)
        {
            this.Insert(schoolID, personID, termID, courseID, objectiveID, attainmentID, achievedTo, timestamp, null);
        }

        /// <summary>
        /// Inserts the current property values, TermID included even when it is 0.
        /// </summary>
        public void Insert(DbTransaction transaction)
        {
            Insert(SchoolID, PersonID, TermID, CourseID, ObjectiveID, AttainmentID, AchievedTo, Timestamp, transaction);
        }

        public void Insert()
        {
            Insert(null);
        }

        #endregion

        #region DAO Update Methods

        /// <summary>
        /// Sets each discovered parameter by name. The five key values are assigned as given, while
        /// the three non-key values go through ?? so that a null AttainmentID, AchievedTo or
        /// Timestamp reaches the procedure as DBNull.Value.
        /// </summary>
        public static void Update(string schoolID, string personID, int termID, string courseID, string objectiveID, string attainmentID, Nullable<double> achievedTo, Nullable<System.DateTime> timestamp, DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();
            string spName = "[myaccount].AcademicObjectives_UPDATE";
            DbCommand dbc = db.GetStoredProcCommand(spName);
            // DiscoverParameters fills dbc.Parameters from the procedure's metadata; every lookup
            // by name below needs it.
            db.DiscoverParameters(dbc);
            // set parameters
            dbc.Parameters["@schoolID"].Value = schoolID;
            dbc.Parameters["@personID"].Value = personID;
            dbc.Parameters["@termID"].Value = termID;
            dbc.Parameters["@courseID"].Value = courseID;
            dbc.Parameters["@objectiveID"].Value = objectiveID;
            // Casting to object gives both sides of ?? the same type, so a null string or an empty
            // Nullable yields DBNull.Value.
            dbc.Parameters["@attainmentID"].Value = (object)attainmentID ?? DBNull.Value;
            dbc.Parameters["@achievedTo"].Value = (object)achievedTo ?? DBNull.Value;
            dbc.Parameters["@timestamp"].Value = (object)timestamp ?? DBNull.Value;
            if (transaction == null) db.ExecuteNonQuery(dbc); else db.ExecuteNonQuery(dbc,transaction);
        }

        [DataObjectMethod(DataObjectMethodType.Update, true)]
        public static void Update(string schoolID, string personID, int termID, string courseID, string objectiveID, string attainmentID, Nullable<double> achievedTo, Nullable<System.DateTime> timestamp)
        {
            Update(schoolID, personID, termID, courseID, objectiveID, attainmentID, achievedTo, timestamp, null);
        }

        /// <summary>
        /// Forwards to the instance Update, which takes its values from the object's properties;
        /// academicObjectives must not be null.
        /// </summary>
        public static void Update(AcademicObjectives academicObjectives)
        {
            academicObjectives.Update();
        }

        /// <summary>
        /// Same as the overload above, but the update joins the given transaction.
        /// </summary>
        public static void Update(AcademicObjectives academicObjectives, DbTransaction transaction)
        {
            academicObjectives.Update(transaction);
        }

        /// <summary>
        /// Updates through AcademicObjectives_UPDATE by way of UpdateDataSet. The eight parameters
        /// are tied to the MapTo columns by SourceColumn, and the adapter reads each value from the
        /// single row.
        /// </summary>
        public void Update(DbTransaction transaction)
        {
            DataSet ds;
            Database db = DatabaseFactory.CreateDatabase();
            string spName = "[myaccount].AcademicObjectives_UPDATE";
            DbCommand dbc = db.GetStoredProcCommand(spName);
            db.DiscoverParameters(dbc);
            // set parameters
            dbc.Parameters["@schoolID"].SourceColumn = "SchoolID";
            dbc.Parameters["@personID"].SourceColumn = "PersonID";
            dbc.Parameters["@termID"].SourceColumn = "TermID";
            dbc.Parameters["@courseID"].SourceColumn = "CourseID";
            dbc.Parameters["@objectiveID"].SourceColumn = "ObjectiveID";
            dbc.Parameters["@attainmentID"].SourceColumn = "AttainmentID";
            dbc.Parameters["@achievedTo"].SourceColumn = "AchievedTo";
            dbc.Parameters["@timestamp"].SourceColumn = "Timestamp";
            // create dataset
            ds = new DataSet();
            this.MapTo(ds);
            // SetModified only works on an Unchanged row, and Rows.Add in MapTo left it Added;
            // AcceptChanges makes it Unchanged.
            ds.AcceptChanges();
            // As a Modified row it goes to the update command; the null insert and delete commands
            // are never used.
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
        /// Deletes by the five key parts, passed by position to AcademicObjectives_DELETE.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Delete)]
        public static void Delete(string schoolID, string personID, int termID, string courseID, string objectiveID, DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();
            string spName = "[myaccount].AcademicObjectives_DELETE";
            DbCommand dbc = db.GetStoredProcCommand(spName, new object[] { schoolID, personID, termID, courseID, objectiveID });
            if (transaction != null)
            {
                db.ExecuteNonQuery(dbc,transaction);
            }
            else
            {
                db.ExecuteNonQuery(dbc);
            }
        }

        /// <summary>
        /// The true flag makes this the default delete method for designers; it runs without a
        /// transaction.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Delete, true)]
        public static void Delete(string schoolID, string personID, int termID, string courseID, string objectiveID)
        {
            Delete(schoolID, personID, termID, courseID, objectiveID, null);
        }

        /// <summary>
        /// Deletes the record identified by this object's five key properties; AttainmentID,
        /// AchievedTo and Timestamp are not sent.
        /// </summary>
        public void Delete(DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();
            string spName = "[myaccount].AcademicObjectives_DELETE";
            DbCommand dbc = db.GetStoredProcCommand(spName, new object[] { SchoolID, PersonID, TermID, CourseID, ObjectiveID });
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
         /// Passes all eight values by position to AcademicObjectives_SEARCH, which decides how
         /// each one filters.
         /// </summary>
         [DataObjectMethod(DataObjectMethodType.Select)]
      public static AcademicObjectives[] Search(string schoolID, string personID, int termID, string courseID, string objectiveID, string attainmentID, Nullable<double> achievedTo, Nullable<System.DateTime> timestamp)
      {
            DataSet ds;
            Database db = DatabaseFactory.CreateDatabase();
            string spName = "[myaccount].AcademicObjectives_SEARCH";
            DbCommand dbc = db.GetStoredProcCommand(spName, schoolID, personID, termID, courseID, objectiveID, attainmentID, achievedTo, timestamp);
            // fetch data
            ds = db.ExecuteDataSet(dbc);
            // MapFrom(DataSet) finds the table by name, so the first result table is renamed
            // before the call.
            ds.Tables[0].TableName = TABLE_NAME;
            return MapFrom(ds);
        }

        /// <summary>
        /// searchObject must not be null; its eight properties become the filters.
        /// </summary>
        public static AcademicObjectives[] Search(AcademicObjectives searchObject)
        {
            return Search(searchObject.SchoolID, searchObject.PersonID, searchObject.TermID, searchObject.CourseID, searchObject.ObjectiveID, searchObject.AttainmentID, searchObject.AchievedTo, searchObject.Timestamp);
        }

        [DataObjectMethod(DataObjectMethodType.Select, true)]
        public static AcademicObjectives[] Search()
        {
            // termID is an int and cannot be null, so 0 is passed for it while the other seven
            // filters are null. An instance made with new also carries TermID 0 into
            // Search(searchObject).
            return Search(null, null, 0, null, null, null, null, null);
        }

        #endregion
    }
}
