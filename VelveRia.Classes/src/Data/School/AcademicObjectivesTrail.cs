/*
 * Reads rows of myaccount.AcademicObjectivesTrail into objects; each row has the
 * AcademicObjectives columns plus TrailID and TrailDate. Search is the only database operation. It
 * sends ten values by position to AcademicObjectivesTrail_SEARCH, renames the first result table
 * to TABLE_NAME and passes it to MapFrom(DataSet), which maps each row through MapFrom(DataRow).
 * MapTo builds the reverse, a one-row DataSet from the properties. TermID is the one non-nullable
 * column, so it is read and written without a DBNull check.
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
    public partial class AcademicObjectivesTrail
    {
        #region Variables

        // Constants
        private static readonly string TABLE_NAME = "myaccount.AcademicObjectivesTrail";	//	 Source: myaccount.AcademicObjectivesTrail     

        // Variables
        private Nullable<int> _trailID;
        /// <summary>
        /// TrailDate, like TrailID, is nullable, so DBNull in either column maps to null.
        /// </summary>
        private Nullable<System.DateTime> _trailDate;
        private string _schoolID;
        private string _personID;
        /// <summary>
        /// TermID is a plain int: 0 until set, and a DBNull TermID in a result row makes MapFrom
        /// throw.
        /// </summary>
        private int _termID;
        private string _courseID;
        private string _objectiveID;
        private string _attainmentID;
        private Nullable<double> _achievedTo;
        private Nullable<System.DateTime> _timestamp;

        #endregion

        #region Properties

        public Nullable<int> TrailID
        {
            get {
            	return _trailID; 
            }
            set {
            	_trailID = value;
        	}
        }

        public Nullable<System.DateTime> TrailDate
        {
            get {
            	return _trailDate; 
            }
            set {
            	_trailDate = value;
        	}
        }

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
        /// Adds ten typed columns to a table named TABLE_NAME and appends one row of the current
        /// values, with each null property written as DBNull.Value. The columns are added without a
        /// check, so the table must start without them.
        /// </summary>
        protected void MapTo(DataSet ds)
        {
            if (ds == null) ds = new DataSet();
            // ensure table exists
            if (ds.Tables[TABLE_NAME] == null) ds.Tables.Add(TABLE_NAME);
            // set column schema
            ds.Tables[TABLE_NAME].Columns.Add("TrailID", typeof(int));
            ds.Tables[TABLE_NAME].Columns.Add("TrailDate", typeof(System.DateTime));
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
            if (TrailID == null) dr["TrailID"] = DBNull.Value; else dr["TrailID"] = TrailID;
            if (TrailDate == null) dr["TrailDate"] = DBNull.Value; else dr["TrailDate"] = TrailDate;
            if (SchoolID == null) dr["SchoolID"] = DBNull.Value; else dr["SchoolID"] = SchoolID;
            if (PersonID == null) dr["PersonID"] = DBNull.Value; else dr["PersonID"] = PersonID;
            // TermID is an int, so it is written as a number, 0 if never set.
            dr["TermID"] = TermID;
            if (CourseID == null) dr["CourseID"] = DBNull.Value; else dr["CourseID"] = CourseID;
            if (ObjectiveID == null) dr["ObjectiveID"] = DBNull.Value; else dr["ObjectiveID"] = ObjectiveID;
            if (AttainmentID == null) dr["AttainmentID"] = DBNull.Value; else dr["AttainmentID"] = AttainmentID;
            if (AchievedTo == null) dr["AchievedTo"] = DBNull.Value; else dr["AchievedTo"] = AchievedTo;
            if (Timestamp == null) dr["Timestamp"] = DBNull.Value; else dr["Timestamp"] = Timestamp;
            ds.Tables[TABLE_NAME].Rows.Add(dr);
        }

        /// <summary>
        /// Copies the row by column name, turning DBNull into null for every nullable property; a
        /// stored decimal 2.75 in AchievedTo becomes the double 2.75.
        /// </summary>
        protected void MapFrom(DataRow dr)
        {
            if (dr["TrailID"] == DBNull.Value) { TrailID = null; }
            else TrailID = Convert.ToInt32(dr["TrailID"]);
            if (dr["TrailDate"] == DBNull.Value) { TrailDate = null; }
            else TrailDate = Convert.ToDateTime(dr["TrailDate"]);
            if (dr["SchoolID"] == DBNull.Value) { SchoolID = null; }
            else SchoolID = Convert.ToString(dr["SchoolID"]);
            if (dr["PersonID"] == DBNull.Value) { PersonID = null; }
            else PersonID = Convert.ToString(dr["PersonID"]);
            // Convert.ToInt32 throws InvalidCastException on DBNull, so TermID must be present in
            // every row.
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
        /// Builds one instance per row of the table named TABLE_NAME. A null DataSet throws
        /// ApplicationException, and zero rows give an empty array.
        /// </summary>
        public static AcademicObjectivesTrail[] MapFrom(DataSet ds)
        {
            System.Collections.Generic.List<AcademicObjectivesTrail> res = new System.Collections.Generic.List<AcademicObjectivesTrail>();
            // verify
            if (ds == null) throw new ApplicationException("Cannot map to dataset null.");
            if (ds.Tables[TABLE_NAME].Rows.Count == 0) return res.ToArray();
            if (ds.Tables[TABLE_NAME] == null) throw new ApplicationException("Cannot find table [myaccount].[AcademicObjectivesTrail] in DataSet.");
            if (ds.Tables[TABLE_NAME].Rows.Count < 1) throw new ApplicationException("Table [myaccount].[AcademicObjectivesTrail] is empty.");
            // enum rows
            foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
            {
                // A new instance per row, so no values carry over.
                AcademicObjectivesTrail oMy = new AcademicObjectivesTrail();
                oMy.MapFrom(dr);
                res.Add(oMy);
            }
            return res.ToArray();
        }

        #endregion

        #region DAO Search Methods

         /// <summary>
         /// The ten values must follow the procedure's parameter order, from trailID to timestamp,
         /// exactly as in the signature.
         /// </summary>
         [DataObjectMethod(DataObjectMethodType.Select)]
      public static AcademicObjectivesTrail[] Search(Nullable<int> trailID, Nullable<System.DateTime> trailDate, string schoolID, string personID, int termID, string courseID, string objectiveID, string attainmentID, Nullable<double> achievedTo, Nullable<System.DateTime> timestamp)
      {
            DataSet ds;
            Database db = DatabaseFactory.CreateDatabase();
            string spName = "[myaccount].AcademicObjectivesTrail_SEARCH";
            DbCommand dbc = db.GetStoredProcCommand(spName, trailID, trailDate, schoolID, personID, termID, courseID, objectiveID, attainmentID, achievedTo, timestamp);
            // fetch data
            ds = db.ExecuteDataSet(dbc);
            // MapFrom(DataSet) finds the table by name, so it is renamed first.
            ds.Tables[0].TableName = TABLE_NAME;
            return MapFrom(ds);
        }

        /// <summary>
        /// searchObject must not be null; its ten properties become the filters.
        /// </summary>
        public static AcademicObjectivesTrail[] Search(AcademicObjectivesTrail searchObject)
        {
            return Search(searchObject.TrailID, searchObject.TrailDate, searchObject.SchoolID, searchObject.PersonID, searchObject.TermID, searchObject.CourseID, searchObject.ObjectiveID, searchObject.AttainmentID, searchObject.AchievedTo, searchObject.Timestamp);
        }

        [DataObjectMethod(DataObjectMethodType.Select, true)]
        public static AcademicObjectivesTrail[] Search()
        {
            // termID cannot be null, so 0 is passed for it while the other nine filters are null.
            return Search(null, null, null, null, 0, null, null, null, null, null);
        }

        #endregion
    }
}
