/*
 * Reads rows of myaccount.AcademicHistoryTrail into objects; each row has the AcademicHistory
 * columns plus TrailID and TrailDate. Search is the only database operation. It runs
 * AcademicHistoryTrail_SEARCH with six values by position, renames the first result table to
 * TABLE_NAME and passes it to MapFrom(DataSet). That method builds one instance per row through
 * MapFrom(DataRow), and MapTo builds the reverse, a one-row DataSet from the properties.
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
    public partial class AcademicHistoryTrail
    {
        #region Variables

        // Constants
        private static readonly string TABLE_NAME = "myaccount.AcademicHistoryTrail";	//	 Source: myaccount.AcademicHistoryTrail     

        // Variables
        private Nullable<int> _trailID;
        /// <summary>
        /// TrailDate, like TrailID above, is nullable, so DBNull in either column maps to null
        /// instead of throwing.
        /// </summary>
        private Nullable<System.DateTime> _trailDate;
        private string _schoolID;
        private string _personID;
        private Nullable<double> _gPA;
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
        /// Adds the six typed columns to a table named TABLE_NAME and appends one row of the
        /// current values, with null written as DBNull.Value. The columns are added without a
        /// check, so the target table must start without them.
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
            ds.Tables[TABLE_NAME].Columns.Add("GPA", typeof(double));
            ds.Tables[TABLE_NAME].Columns.Add("Timestamp", typeof(System.DateTime));
            // create and map new row
            DataRow dr = ds.Tables[TABLE_NAME].NewRow();
            if (TrailID == null) dr["TrailID"] = DBNull.Value; else dr["TrailID"] = TrailID;
            if (TrailDate == null) dr["TrailDate"] = DBNull.Value; else dr["TrailDate"] = TrailDate;
            if (SchoolID == null) dr["SchoolID"] = DBNull.Value; else dr["SchoolID"] = SchoolID;
            if (PersonID == null) dr["PersonID"] = DBNull.Value; else dr["PersonID"] = PersonID;
            if (GPA == null) dr["GPA"] = DBNull.Value; else dr["GPA"] = GPA;
            if (Timestamp == null) dr["Timestamp"] = DBNull.Value; else dr["Timestamp"] = Timestamp;
            ds.Tables[TABLE_NAME].Rows.Add(dr);
        }

        /// <summary>
        /// Copies the row by column name. Every property here is nullable, so each DBNull becomes
        /// null before any Convert call sees it; a TrailID read as the long 42 becomes the int 42.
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
            if (dr["GPA"] == DBNull.Value) { GPA = null; }
            else GPA = Convert.ToDouble(dr["GPA"]);
            if (dr["Timestamp"] == DBNull.Value) { Timestamp = null; }
            else Timestamp = Convert.ToDateTime(dr["Timestamp"]);
        }

        /// <summary>
        /// Returns one instance per row of the table named TABLE_NAME, in row order. Zero rows give
        /// an empty array, and a null DataSet throws ApplicationException.
        /// </summary>
        public static AcademicHistoryTrail[] MapFrom(DataSet ds)
        {
            System.Collections.Generic.List<AcademicHistoryTrail> res = new System.Collections.Generic.List<AcademicHistoryTrail>();
            // verify
            if (ds == null) throw new ApplicationException("Cannot map to dataset null.");
            if (ds.Tables[TABLE_NAME].Rows.Count == 0) return res.ToArray();
            if (ds.Tables[TABLE_NAME] == null) throw new ApplicationException("Cannot find table [myaccount].[AcademicHistoryTrail] in DataSet.");
            if (ds.Tables[TABLE_NAME].Rows.Count < 1) throw new ApplicationException("Table [myaccount].[AcademicHistoryTrail] is empty.");
            // enum rows
            foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
            {
                // A new instance per row, so values do not carry over between rows.
                AcademicHistoryTrail oMy = new AcademicHistoryTrail();
                oMy.MapFrom(dr);
                res.Add(oMy);
            }
            return res.ToArray();
        }

        #endregion

        #region DAO Search Methods

         /// <summary>
         /// The six values must match the procedure's parameter order: trailID, trailDate,
         /// schoolID, personID, gPA, timestamp.
         /// </summary>
         [DataObjectMethod(DataObjectMethodType.Select)]
      public static AcademicHistoryTrail[] Search(Nullable<int> trailID, Nullable<System.DateTime> trailDate, string schoolID, string personID, Nullable<double> gPA, Nullable<System.DateTime> timestamp)
      {
            DataSet ds;
            Database db = DatabaseFactory.CreateDatabase();
            string spName = "[myaccount].AcademicHistoryTrail_SEARCH";
            DbCommand dbc = db.GetStoredProcCommand(spName, trailID, trailDate, schoolID, personID, gPA, timestamp);
            // fetch data
            ds = db.ExecuteDataSet(dbc);
            // MapFrom(DataSet) finds the table by name, so the first result table has to be
            // renamed before the call.
            ds.Tables[0].TableName = TABLE_NAME;
            return MapFrom(ds);
        }

        /// <summary>
        /// searchObject must not be null; its six properties become the filters.
        /// </summary>
        public static AcademicHistoryTrail[] Search(AcademicHistoryTrail searchObject)
        {
            return Search(searchObject.TrailID, searchObject.TrailDate, searchObject.SchoolID, searchObject.PersonID, searchObject.GPA, searchObject.Timestamp);
        }

        /// <summary>
        /// Passes null for all six filters and is the default select method for designers.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, true)]
        public static AcademicHistoryTrail[] Search()
        {
            return Search(null, null, null, null, null, null);
        }

        #endregion
    }
}
