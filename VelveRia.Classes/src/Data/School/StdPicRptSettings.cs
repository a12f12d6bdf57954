/*
 * Maps one row of the [velveria].[StdPicRptSettings] table, keyed by setting ID, SchoolD and
 * report name, with a nullable flag for showing a picture. Get runs the SELECT procedure with the
 * three key parts and maps the first row, while Search runs the SEARCH procedure and maps every
 * row through MapFrom after renaming the result table. Insert and Delete pass values to their
 * procedures by position. The static Update sets discovered parameters by name, and the instance
 * Update sends a one-row DataSet built by MapTo through a data adapter. Transaction-less overloads
 * pass a null transaction.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using System.ComponentModel;
using Microsoft.Practices.EnterpriseLibrary.Data;

using VelveRia.Classes;
using VelveRia.Classes.Data;

namespace VelveRia.Classes.Data.School
{
    /// <summary>
    /// DataObject and the DataObjectMethod attributes let design-time data source tools offer this
    /// class and its default methods.
    /// </summary>
    [Serializable()]
    [DataObject]
    public class StdPicRptSettings
    {
        private string _settingID;

        public string SettingID
        {
            get { return _settingID; }
            set { _settingID = value; }
        }
        private string _schoolD;

        public string SchoolD
        {
            get { return _schoolD; }
            set { _schoolD = value; }
        }
        private string _reportName;

        public string ReportName
        {
            get { return _reportName; }
            set { _reportName = value; }
        }
        /// <summary>
        /// ShowPic is nullable so a database NULL round-trips as null rather than false.
        /// </summary>
        private bool? _showPic;

        public bool? ShowPic
        {
            get { return _showPic; }
            set { _showPic = value; }
        }
        #region Constructors
        #endregion //Constructors

        /// <summary>
        /// Creates the four columns and one row of current property values, writing null as
        /// DBNull.Value. The column names are what Update(DbTransaction) binds through
        /// SourceColumn, so they must change together.
        /// </summary>
        protected void MapTo(DataSet ds)
        {
            if (ds == null)
                ds = new DataSet();
            if (ds.Tables["TABLE_NAME"] == null)
                ds.Tables.Add(TABLE_NAME);

            ds.Tables[TABLE_NAME].Columns.Add("SettingID", typeof(String));
            ds.Tables[TABLE_NAME].Columns.Add("SchoolD", typeof(String));
            ds.Tables[TABLE_NAME].Columns.Add("ReportName", typeof(String));
            ds.Tables[TABLE_NAME].Columns.Add("ShowPic", typeof(Boolean));

            DataRow dr = ds.Tables[TABLE_NAME].NewRow();
            if (SettingID == null)
                dr["SettingID"] = DBNull.Value;
            else
                dr["SettingID"] = SettingID;
            if (SchoolD == null)
                dr["SchoolD"] = DBNull.Value;
            else
                dr["SchoolD"] = SchoolD;
            if (ReportName == null)
                dr["ReportName"] = DBNull.Value;
            else
                dr["ReportName"] = ReportName;
            if (ShowPic == null)
                dr["ShowPic"] = DBNull.Value;
            else
                dr["ShowPic"] = ShowPic;

            // The added row stays in the Added state until AcceptChanges.
            ds.Tables[TABLE_NAME].Rows.Add(dr);
        }

        /// <summary>
        /// Reads the columns by name, so a result lacking one throws ArgumentException. DBNull maps
        /// to null; other values go through Convert, so a bit 0 gives ShowPic false.
        /// </summary>
        protected void MapFrom(DataRow dr)
        {
            SettingID = dr["SettingID"] == DBNull.Value ? SettingID = null : Convert.ToString(dr["SettingID"]);
            SchoolD = dr["SchoolD"] == DBNull.Value ? SchoolD = null : Convert.ToString(dr["SchoolD"]);
            ReportName = dr["ReportName"] == DBNull.Value ? ReportName = null : Convert.ToString(dr["ReportName"]);
            ShowPic = dr["ShowPic"] == DBNull.Value ? ShowPic = null : (Boolean?)Convert.ToBoolean(dr["ShowPic"]);

        }

        /// <summary>
        /// Turns every row of the TABLE_NAME table into a new object, keeping row order. A null
        /// DataSet throws ApplicationException and zero rows give an empty array. Callers must have
        /// named the table TABLE_NAME first.
        /// </summary>
        public static StdPicRptSettings[] MapFrom(DataSet ds)
        {
            List<StdPicRptSettings> list = new List<StdPicRptSettings>();
            if (ds == null)
                throw new System.ApplicationException("Cannot map to dataset null.");
            if (ds.Tables[TABLE_NAME].Rows.Count == 0)
                return list.ToArray(); //no need to populate list empty hash table
            if (ds.Tables[TABLE_NAME] == null)
                throw new ApplicationException("Cannot find table [velveria].[StdPicRptSettings] in DataSet.");
            if (ds.Tables[TABLE_NAME].Rows.Count < 1)
                throw new ApplicationException("Table [velveria].[StdPicRptSettings] is empty.");

            StdPicRptSettings stdPicRptSettings;
            // Each row gets its own object, so the array shares no instances.
            foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
            {
                stdPicRptSettings = new StdPicRptSettings();
                stdPicRptSettings.MapFrom(dr);
                list.Add(stdPicRptSettings);
            }

            return list.ToArray();
        }

        #region Get
        /// <summary>
        /// Retorna un objeto StdPicRptSettings según su Id.
        /// </summary>
        /// <param name="settingID"></param>
        /// <param name="schoolD"></param>
        /// <param name="reportName"></param>
        /// <returns>stdPicRptSettings</returns>
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static StdPicRptSettings Get(string settingID, string schoolD, string reportName)
        {
            DataSet ds;
            // The default configured database is created on every call.
            Database db = DatabaseFactory.CreateDatabase();

            String spName = "[velveria].StdPicRptSettings_SELECT";

            // The three key parts are matched to the procedure's parameters by position, in this
            // order.
            DbCommand dbCommand = db.GetStoredProcCommand(spName, settingID, schoolD, reportName);
            ds = db.ExecuteDataSet(dbCommand);
            // No matching row throws ApplicationException instead of returning null.
            if (ds == null || ds.Tables[0].Rows.Count == 0)
                throw new System.ApplicationException("Could not get StdPicRptSettings ID:" + settingID.ToString() + schoolD.ToString() + reportName.ToString() + " from Database.");

            ds.Tables[0].TableName = TABLE_NAME;
            StdPicRptSettings stdPicRptSettings = new StdPicRptSettings();
            // Only the first returned row is mapped.
            stdPicRptSettings.MapFrom(ds.Tables[0].Rows[0]);

            return stdPicRptSettings;
        }
        #endregion Get

        #region Insert
        /// <summary>
        /// Inserta un objeto StdPicRptSettings en la base de datos.
        /// </summary>
        public void Insert(string settingID, string schoolD, string reportName, bool? showPic, DbTransaction transaction)
        {
            // Works only from its arguments; the instance's properties are not read.
            // ExecuteScalar's result is dropped.
            Database db = DatabaseFactory.CreateDatabase();
            String spName = "[velveria].StdPicRptSettings_INSERT";

            // Argument order must follow the insert procedure's parameter order, since values are
            // assigned by position.
            DbCommand dbCommand = db.GetStoredProcCommand(spName, settingID, schoolD, reportName, showPic);
            // A supplied transaction is joined, and committing it stays with the caller.
            if (transaction == null)
                db.ExecuteScalar(dbCommand);
            else
                db.ExecuteScalar(dbCommand, transaction);
        }

        /// <summary>
        /// Marked as the default insert for designers.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Insert, true)]
        public void Insert(string settingID, string schoolD, string reportName, bool? showPic)
        {
            Insert(settingID, schoolD, reportName, showPic, (DbTransaction)null);
        }

        public void Insert(DbTransaction transaction)
        {
            // Sends the object's current property values.
            Insert(SettingID, SchoolD, ReportName, ShowPic, transaction);
        }

        public void Insert()
        {
            Insert((DbTransaction)null);
        }
        #endregion Insert

        #region Update
        /// <summary>
        /// Discovers the update procedure's parameters and sets them by name, so these four names
        /// must exist on the procedure or the lookup fails before execution.
        /// </summary>
        public static void Update(string settingID, string schoolD, string reportName, bool? showPic, DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();

            String spName = "[velveria].StdPicRptSettings_UPDATE";
            DbCommand dbCommand = db.GetStoredProcCommand(spName);

            db.DiscoverParameters(dbCommand);
            // Casting to object lets ?? substitute DBNull.Value. A null bool? boxes to null and so
            // also becomes DBNull.Value.
            dbCommand.Parameters["@settingID"].Value = (object)settingID ?? DBNull.Value;
            dbCommand.Parameters["@schoolD"].Value = (object)schoolD ?? DBNull.Value;
            dbCommand.Parameters["@reportName"].Value = (object)reportName ?? DBNull.Value;
            dbCommand.Parameters["@showPic"].Value = (object)showPic ?? DBNull.Value;

            if (transaction == null)
                db.ExecuteNonQuery(dbCommand);
            else
                db.ExecuteNonQuery(dbCommand, transaction);
        }

        [DataObjectMethod(DataObjectMethodType.Update, true)]
        public static void Update(string settingID, string schoolD, string reportName, bool? showPic)
        {
            Update(settingID, schoolD, reportName, showPic, (DbTransaction)null);
        }

        public static void Update(StdPicRptSettings stdPicRptSettings)
        {
            // A null argument throws NullReferenceException when the instance method is called.
            stdPicRptSettings.Update();
        }

        public static void Update(StdPicRptSettings stdPicRptSettings, DbTransaction transaction)
        {
            stdPicRptSettings.Update(transaction);
        }

        /// <summary>
        /// Sends the object's values through UpdateDataSet; each parameter reads its value from the
        /// row column named by SourceColumn.
        /// </summary>
        public void Update(DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();
            String spName = "[velveria].StdPicRptSettings_UPDATE";
            DbCommand dbCommand = db.GetStoredProcCommand(spName);
            db.DiscoverParameters(dbCommand);
            // These column names must match the ones MapTo adds, character for character,
            // including SchoolD.
            dbCommand.Parameters["@settingID"].SourceColumn = "SettingID";
            dbCommand.Parameters["@schoolD"].SourceColumn = "SchoolD";
            dbCommand.Parameters["@reportName"].SourceColumn = "ReportName";
            dbCommand.Parameters["@showPic"].SourceColumn = "ShowPic";


            // A fresh DataSet means MapTo's table is the only one, at index 0.
            DataSet ds = new DataSet();
            MapTo(ds);
            // AcceptChanges turns the Added row into Unchanged, which SetModified requires. As a
            // Modified row it makes the adapter run only the update command, because insert and
            // delete are null.
            ds.AcceptChanges();
            ds.Tables[0].Rows[0].SetModified();
            // Standard update behavior is used without a transaction; otherwise the caller's
            // transaction is passed.
            if (transaction == null)
                db.UpdateDataSet(ds, TABLE_NAME, (DbCommand)null, dbCommand, (DbCommand)null,
                    UpdateBehavior.Standard);
            else
                db.UpdateDataSet(ds, TABLE_NAME, (DbCommand)null, dbCommand, (DbCommand)null, transaction);
        }

        public void Update()
        {
            Update((DbTransaction)null);
        }

        #endregion Updates

        #region Delete
        /// <summary>
        /// Elimina un objeto StdPicRptSettings según su Id.
        /// </summary>
        /// <param name="settingID"></param>
        [DataObjectMethod(DataObjectMethodType.Delete, false)]
        public static void Delete(string settingID, string schoolD, string reportName, DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();

            String spName = "[velveria].StdPicRptSettings_DELETE";

            // Deletes by the three key parts, passed by position.
            DbCommand dbCommand = db.GetStoredProcCommand(spName, settingID, schoolD, reportName);
            if (transaction != null)
            {
                db.ExecuteNonQuery(dbCommand, transaction);
            }
            else
            {

                db.ExecuteNonQuery(dbCommand);
            }
        }

        [DataObjectMethod(DataObjectMethodType.Delete, true)]
        public static void Delete(string settingID, string schoolD, string reportName)
        {
            Delete(settingID, schoolD, reportName, (DbTransaction)null);
        }

        /// <summary>
        /// Elimina un objeto StdPicRptSettings segun su id
        /// </summary>
        /// <param name="transaction"></param>
        public void Delete(DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();

            String spName = "[velveria].StdPicRptSettings_DELETE";

            // Deletes the row matching the object's current three key properties; ShowPic is not
            // sent.
            DbCommand dbCommand = db.GetStoredProcCommand(spName,
                SettingID, SchoolD, ReportName);
            if (transaction != null)
            {
                db.ExecuteNonQuery(dbCommand, transaction);
            }
            else
            {

                db.ExecuteNonQuery(dbCommand);
            }
        }

        public void Delete()
        {
            Delete((DbTransaction)null);
        }
        #endregion Delete

        #region Select
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static StdPicRptSettings[] Search(string settingID, string schoolD, string reportName, bool? showPic)
        {
            Database db = DatabaseFactory.CreateDatabase();

            String spName = "[velveria].StdPicRptSettings_SEARCH";

            // The four criteria go to the search procedure by position.
            DbCommand dbCommand = db.GetStoredProcCommand(spName, settingID, schoolD, reportName, showPic);
            DataSet ds = db.ExecuteDataSet(dbCommand);
            // The rename lets MapFrom(DataSet) look the table up by TABLE_NAME.
            ds.Tables[0].TableName = TABLE_NAME;

            return MapFrom(ds);
        }

        public static StdPicRptSettings[] Search(StdPicRptSettings searchObject)
        {
            // Searches with all four of the given object's properties as criteria.
            return Search(searchObject.SettingID, searchObject.SchoolD, searchObject.ReportName, searchObject.ShowPic);
        }

        [DataObjectMethod(DataObjectMethodType.Select, true)]
        public static StdPicRptSettings[] Search()
        {
            // Passes null for every criterion.
            return Search((string)null, (string)null, (string)null, default(bool?));
        }
        #endregion Select

        /// <summary>
        /// Only the in-memory DataSet table name. The procedures are named by their own strings
        /// above.
        /// </summary>
        private static readonly String TABLE_NAME = "[velveria].[StdPicRptSettings]";
    }
}
