/*
 * Maps rows of the [velveria].[SchoolYear] table to and from SchoolYear objects and runs that
 * table's stored procedures for select, insert, update, delete and search through Enterprise
 * Library's Database. Reads run ExecuteDataSet and rename the first result table to TABLE_NAME,
 * then MapFrom fills one object per row. The instance Update goes the other way: MapTo builds a
 * one-row DataSet, and UpdateDataSet copies its columns into the procedure parameters. Overloads
 * without a DbTransaction pass null down to the overload that takes one, and a null transaction
 * makes the command run on its own.
 */
using System;
using System.ComponentModel;
using System.Collections.Generic;
using Microsoft.Practices.EnterpriseLibrary.Data;
using System.Data;
using System.Data.Common;

namespace VelveRia.Classes.Data.School
{
    /// <summary>
    /// Holds one school-year row, whose SchoolID and YearID pair is what Get and Delete send to
    /// identify it; DataObject lets design-time data sources offer the methods tagged with
    /// DataObjectMethod.
    /// </summary>
    [Serializable]
    [DataObject]
    public class SchoolYear
    {
        #region Properties

        private string _schoolID;
        public string SchoolID
        {
            get { return _schoolID; }
            set {  _schoolID = value; }
        }

        private string _yearID;
        public string YearID
        {
            get { return _yearID; }
            set {  _yearID = value; }
        }

        private string _academicYear;
        public string AcademicYear
        {
            get { return _academicYear; }
            set {  _academicYear = value; }
        }

        private string _abbrev;
        public string Abbrev
        {
            get { return _abbrev; }
            set {  _abbrev = value; }
        }

        /// <summary>
        /// Nullable so that a database NULL survives a read and is written back as NULL rather than
        /// false.
        /// </summary>
        private bool? _isCurrent;
        public bool? IsCurrent
        {
            get { return _isCurrent; }
            set {  _isCurrent = value; }
        }

        #endregion

        #region Mapping methods

        // DataSet for a single mapping
        protected void MapTo(DataSet ds)
        {

            if (ds == null) ds = new DataSet();
            if (ds.Tables["TABLE_NAME"] == null) ds.Tables.Add(TABLE_NAME);

            // The columns are added on every call, so MapTo needs a DataSet whose table does not
            // yet have them; adding a column name a second time throws.
            ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("YearID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("AcademicYear", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("Abbrev", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("IsCurrent", typeof(bool));
            


            DataRow dr = ds.Tables[TABLE_NAME].NewRow();

            // Null properties become DBNull.Value, because a DataRow stores missing values as
            // DBNull, not as null.
            if (SchoolID == null) dr["SchoolID"] = DBNull.Value; else dr["SchoolID"] = SchoolID;
            if (YearID == null) dr["YearID"] = DBNull.Value; else dr["YearID"] = YearID;
            if (AcademicYear == null) dr["AcademicYear"] = DBNull.Value; else dr["AcademicYear"] = AcademicYear;
            if (Abbrev == null) dr["Abbrev"] = DBNull.Value; else dr["Abbrev"] = Abbrev;
            if (IsCurrent == null) dr["IsCurrent"] = DBNull.Value; else dr["IsCurrent"] = IsCurrent;
            

            ds.Tables[TABLE_NAME].Rows.Add(dr);
        }

        // Mapping from single Datarow
        protected void MapFrom(DataRow dr)
        {
            // Each column is read back the same way: DBNull gives null, anything else is
            // converted; for example an IsCurrent cell holding 1 becomes true and a NULL cell
            // leaves IsCurrent null.
            SchoolID = dr["SchoolID"] == DBNull.Value ? (string)(SchoolID = null) : Convert.ToString(dr["SchoolID"]);
            YearID = dr["YearID"] == DBNull.Value ? (string)(YearID = null) : Convert.ToString(dr["YearID"]);
            AcademicYear = dr["AcademicYear"] == DBNull.Value ? (string)(AcademicYear = null) : Convert.ToString(dr["AcademicYear"]);
            Abbrev = dr["Abbrev"] == DBNull.Value ? (string)(Abbrev = null) : Convert.ToString(dr["Abbrev"]);
            IsCurrent = dr["IsCurrent"] == DBNull.Value ? (bool?)(IsCurrent = null) : Convert.ToBoolean(dr["IsCurrent"]);
            
        }

        // Mapping from DataSet to array
        public static SchoolYear[] MapFrom(DataSet ds)
        {
            
            // A null DataSet throws, a present but empty table gives an empty array, and a missing
            // table throws; otherwise a table of three rows yields three objects in row order.
            List<SchoolYear> ret = new List<SchoolYear>();

            if (ds == null) throw new System.ApplicationException("Cannot map to dataset null.");
            if (ds.Tables[TABLE_NAME] != null && ds.Tables[TABLE_NAME].Rows.Count == 0) return ret.ToArray();
            if (ds.Tables[TABLE_NAME] == null) throw new System.ApplicationException("Cannot find table [velveria].[SchoolYear] in DataSet.");
            if (ds.Tables[TABLE_NAME].Rows.Count < 1) throw new System.ApplicationException("Table [velveria].[SchoolYear] is empty.");

            foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
            {
                // Each row gets a fresh object, since MapFrom(DataRow) is protected and fills the
                // instance it is called on.
                SchoolYear obj = new SchoolYear();
                obj.MapFrom(dr);
                ret.Add(obj);
            }
            
            return ret.ToArray();
        }

        #endregion

        #region Shared methods

        /// <summary>
        /// Sends both keys to the select procedure and returns only the first row it gives back; no
        /// row at all throws ApplicationException.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static SchoolYear Get(string schoolID, string yearID)
        {
            DataSet ds;
            Database db = DatabaseFactory.CreateDatabase();

            string SQL_SP = "[velveria].SchoolYear_SELECT";
            // Enterprise Library matches these values to the procedure's parameters by position,
            // so their order must follow the procedure's parameter list.
            DbCommand dbCmd = db.GetStoredProcCommand(SQL_SP, new object[]{ schoolID, yearID });

            ds = db.ExecuteDataSet(dbCmd);

            if (ds == null || ds.Tables[0].Rows.Count == 0) throw new System.ApplicationException("Could not get SchoolYear ID:" + schoolID.ToString() + yearID.ToString() + " from Database.");

            // Renaming the table lines this result up with the TABLE_NAME used by the other
            // mapping code.
            ds.Tables[0].TableName = TABLE_NAME;

            SchoolYear ret = new SchoolYear();
            ret.MapFrom(ds.Tables[0].Rows[0]);
            return ret;
            
        }

        /// <summary>
        /// Writes the given values rather than this instance's properties; the instance overloads
        /// below pass the properties in.
        /// </summary>
        public void Insert(string schoolID, string yearID, string academicYear, string abbrev, bool? isCurrent, DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();

            string SQL_SP = "[velveria].SchoolYear_INSERT";
            DbCommand dbCmd = db.GetStoredProcCommand(SQL_SP, new object[]{ schoolID, yearID, academicYear, abbrev, isCurrent });

            // The scalar the procedure returns is discarded.
            if (transaction == null) db.ExecuteScalar(dbCmd); else db.ExecuteScalar(dbCmd, transaction);
            
        }

        [DataObjectMethod(DataObjectMethodType.Insert, true)]
        public void Insert(string schoolID, string yearID, string academicYear, string abbrev, bool? isCurrent)
        {
            this.Insert(schoolID, yearID, academicYear, abbrev, isCurrent, (DbTransaction)null);
        }

        public void Insert(DbTransaction transaction)
        {
            this.Insert(this.SchoolID, this.YearID, this.AcademicYear, this.Abbrev, this.IsCurrent, transaction);
        }

        public void Insert()
        {
            this.Insert((DbTransaction)null);
        }

        public static void Update(string schoolID, string yearID, string academicYear, string abbrev, bool? isCurrent, DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();
            string SQL_SP = "[velveria].SchoolYear_UPDATE";
            DbCommand dbCmd = db.GetStoredProcCommand(SQL_SP);

            // Parameters are found by name, so the procedure must declare @schoolID, @yearID,
            // @academicYear, @abbrev and @isCurrent.
            db.DiscoverParameters(dbCmd);
            // A null argument is sent as DBNull.Value, which the provider passes on as SQL NULL.
            dbCmd.Parameters["@schoolID"].Value = (object)schoolID ?? DBNull.Value;
            dbCmd.Parameters["@yearID"].Value = (object)yearID ?? DBNull.Value;
            dbCmd.Parameters["@academicYear"].Value = (object)academicYear ?? DBNull.Value;
            dbCmd.Parameters["@abbrev"].Value = (object)abbrev ?? DBNull.Value;
            dbCmd.Parameters["@isCurrent"].Value = (object)isCurrent ?? DBNull.Value;

            if (transaction == null) db.ExecuteNonQuery(dbCmd);
            else db.ExecuteNonQuery(dbCmd, transaction);
        }

        [DataObjectMethod(DataObjectMethodType.Update, true)]
        public static void Update(string schoolID, string yearID, string academicYear, string abbrev, bool? isCurrent)
        {
            SchoolYear.Update(schoolID, yearID, academicYear, abbrev, isCurrent, (DbTransaction)null);
        }

        public static void Update(SchoolYear schoolYear)
        {
            schoolYear.Update();
        }

        public static void Update(SchoolYear schoolYear, DbTransaction transaction)
        {
            schoolYear.Update(transaction);
        }

        /// <summary>
        /// Binds each discovered parameter to a column of a one-row DataSet built from this
        /// instance, so UpdateDataSet reads the values from that row.
        /// </summary>
        public void Update(DbTransaction transaction)
        {
            DataSet ds = null;
            Database db = DatabaseFactory.CreateDatabase();
            string SQL_SP = "[velveria].SchoolYear_UPDATE";
            DbCommand dbCmd = db.GetStoredProcCommand(SQL_SP);

            db.DiscoverParameters(dbCmd);
            // SourceColumn names the DataRow column whose value fills the parameter when the row
            // is sent.
            dbCmd.Parameters["@schoolID"].SourceColumn = "SchoolID";
            dbCmd.Parameters["@yearID"].SourceColumn = "YearID";
            dbCmd.Parameters["@academicYear"].SourceColumn = "AcademicYear";
            dbCmd.Parameters["@abbrev"].SourceColumn = "Abbrev";
            dbCmd.Parameters["@isCurrent"].SourceColumn = "IsCurrent";

            ds = new DataSet();
            this.MapTo(ds);

            // Set flags for updating
            ds.AcceptChanges();
            // AcceptChanges moves the new row from Added to Unchanged and SetModified then marks
            // it Modified, so UpdateDataSet sends it only through the update command.
            ds.Tables[0].Rows[0].SetModified();

            // The insert and delete commands are null because the single row is Modified and needs
            // only the update command.
            if (transaction == null) 
                db.UpdateDataSet(ds, TABLE_NAME, (DbCommand)null, dbCmd, (DbCommand)null, UpdateBehavior.Standard);
            else 
                db.UpdateDataSet(ds, TABLE_NAME, (DbCommand)null, dbCmd, (DbCommand)null, transaction);
        }

        /// <summary>
        /// Update the instance in the database
        /// </summary>
        public void Update()
        {
            this.Update((DbTransaction)null);
        }

        [DataObjectMethod(DataObjectMethodType.Delete, false)]
        public static void Delete(string schoolID, string yearID, DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();

            string SQL_SP = "[velveria].SchoolYear_DELETE";
            // The key values are matched positionally to the delete procedure's parameters.
            DbCommand dbCmd = db.GetStoredProcCommand(SQL_SP,new object[]{ schoolID, yearID });

            if (transaction != null) 
            {
                db.ExecuteNonQuery(dbCmd, transaction);
            }
            else 
            {
                db.ExecuteNonQuery(dbCmd);
            }
        }

        [DataObjectMethod(DataObjectMethodType.Delete, true)]
        public static void Delete(string schoolID, string yearID)
        {
            SchoolYear.Delete(schoolID, yearID, (DbTransaction)null);
        }

        public void Delete(DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();

            string SQL_SP = "[velveria].SchoolYear_DELETE";
            // Uses this instance's keys, so they must be set before the call.
            DbCommand dbCmd = db.GetStoredProcCommand(SQL_SP,new object[]{ this.SchoolID, this.YearID});

            if (transaction != null) 
            {
                db.ExecuteNonQuery(dbCmd, transaction);
            }
            else 
            {
                db.ExecuteNonQuery(dbCmd);
            }
        }

        public void Delete()
        {
            this.Delete((DbTransaction)null);
        }

        #endregion

        #region Search methods

        /// <summary>
        /// Sends all five criteria to the search procedure and maps every returned row, giving an
        /// empty array when the result table has no rows.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static SchoolYear[] Search(string  schoolID, string  yearID, string  academicYear, string  abbrev, bool?  isCurrent)
        {
            DataSet ds;
            Database db = DatabaseFactory.CreateDatabase();

            string SQL_SP = "[velveria].SchoolYear_SEARCH";
            DbCommand dbCmd = db.GetStoredProcCommand(SQL_SP, new object[]{ schoolID, yearID, academicYear, abbrev, isCurrent });

            ds = db.ExecuteDataSet(dbCmd);

            // Renamed so that MapFrom(DataSet) finds the table under TABLE_NAME.
            ds.Tables[0].TableName = TABLE_NAME;
            return SchoolYear.MapFrom(ds);
        }

        public static SchoolYear[] Search(SchoolYear searchObject)
        {
            return SchoolYear.Search(searchObject.SchoolID, searchObject.YearID, searchObject.AcademicYear, searchObject.Abbrev, searchObject.IsCurrent);
        }

        [DataObjectMethod(DataObjectMethodType.Select, true)]
        public static SchoolYear[] Search()
        {
            // Passes null for every criterion; what the procedure matches for nulls is decided
            // inside it.
            return SchoolYear.Search(null, null, null, null, null);
        }

        #endregion
        
        /// <summary>
        /// Used as the DataSet table name by the mapping methods and as the source table name for
        /// UpdateDataSet, so both sides must agree on it.
        /// </summary>
        private static readonly string TABLE_NAME = "[velveria].[SchoolYear]";
    }
}
