/*
 * Maps one row of the [velveria].[StdIDFormat] table to and from an object that holds a school ID,
 * an ID format string, an ID length and a generate flag, and runs that table's stored procedures.
 * Get and Search run the SELECT or SEARCH procedure and pass the returned rows to MapFrom. Insert
 * and Delete pass values to their procedures by position. The static Update fills discovered
 * parameters by name, while the instance Update pushes a one-row DataSet built by MapTo through a
 * data adapter. Overloads without a transaction pass null, so the command runs outside any
 * transaction.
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
    /// DataObject and the DataObjectMethod attributes below let design-time data source tools list
    /// this class and pick its default select, insert, update and delete methods.
    /// </summary>
    [Serializable()]
    [DataObject]
    public class StdIDFormat
    {
        private string _schoolID;

        public string SchoolID
        {
            get { return _schoolID; }
            set { _schoolID = value; }
        }
        private string _idFormat;

        public string IDFormat
        {
            get { return _idFormat; }
            set { _idFormat = value; }
        }
        /// <summary>
        /// IDLength and GenID are nullable so a database NULL comes back as null and goes back out
        /// as DBNull.Value.
        /// </summary>
        private int? _idLength;

        public int? IDLength
        {
            get { return _idLength; }
            set { _idLength = value; }
        }
        private bool? _genID;

        public bool? GenID
        {
            get { return _genID; }
            set { _genID = value; }
        }
        #region Constructors
        #endregion //Constructors

        /// <summary>
        /// Builds one table with four columns and one row of the current property values, writing
        /// null as DBNull.Value. Update(DbTransaction) binds its SourceColumn settings to these
        /// column names, so renaming a column here needs the same change there.
        /// </summary>
        protected void MapTo(DataSet ds)
        {
            if (ds == null)
                ds = new DataSet();
            if (ds.Tables["TABLE_NAME"] == null)
                ds.Tables.Add(TABLE_NAME);

            ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(String));
            ds.Tables[TABLE_NAME].Columns.Add("IDFormat", typeof(String));
            ds.Tables[TABLE_NAME].Columns.Add("IDLength", typeof(Int32));
            // Lower-case genID, unlike the property name, is the key that MapFrom reads and that
            // the update's SourceColumn names.
            ds.Tables[TABLE_NAME].Columns.Add("genID", typeof(Boolean));

            DataRow dr = ds.Tables[TABLE_NAME].NewRow();
            if (SchoolID == null)
                dr["SchoolID"] = DBNull.Value;
            else
                dr["SchoolID"] = SchoolID;
            if (IDFormat == null)
                dr["IDFormat"] = DBNull.Value;
            else
                dr["IDFormat"] = IDFormat;
            if (IDLength == null)
                dr["IDLength"] = DBNull.Value;
            else
                dr["IDLength"] = IDLength;
            if (GenID == null)
                dr["genID"] = DBNull.Value;
            else
                dr["genID"] = GenID;

            // Rows.Add leaves the row in the Added state until AcceptChanges is called.
            ds.Tables[TABLE_NAME].Rows.Add(dr);
        }

        /// <summary>
        /// Reads the four columns by name, so a result missing any of them throws
        /// ArgumentException. DBNull becomes null and anything else goes through Convert. For
        /// example, a stored 8 gives IDLength 8 and a bit value 1 gives GenID true.
        /// </summary>
        protected void MapFrom(DataRow dr)
        {
            SchoolID = dr["SchoolID"] == DBNull.Value ? SchoolID = null : Convert.ToString(dr["SchoolID"]);
            IDFormat = dr["IDFormat"] == DBNull.Value ? IDFormat = null : Convert.ToString(dr["IDFormat"]);
            IDLength = dr["IDLength"] == DBNull.Value ? IDLength = null : (Int32?)Convert.ToInt32(dr["IDLength"]);
            GenID = dr["genID"] == DBNull.Value ? GenID = null : (Boolean?)Convert.ToBoolean(dr["genID"]);

        }

        /// <summary>
        /// Returns one new object per row of the table named TABLE_NAME, in row order. Callers must
        /// rename the result table first, as Search does. A null DataSet throws
        /// ApplicationException, and zero rows give an empty array.
        /// </summary>
        public static StdIDFormat[] MapFrom(DataSet ds)
        {
            List<StdIDFormat> list = new List<StdIDFormat>();
            if (ds == null)
                throw new System.ApplicationException("Cannot map to dataset null.");
            if (ds.Tables[TABLE_NAME].Rows.Count == 0)
                return list.ToArray(); //no need to populate list empty hash table
            if (ds.Tables[TABLE_NAME] == null)
                throw new ApplicationException("Cannot find table [velveria].[StdIDFormat] in DataSet.");
            if (ds.Tables[TABLE_NAME].Rows.Count < 1)
                throw new ApplicationException("Table [velveria].[StdIDFormat] is empty.");

            StdIDFormat stdIDFormat;
            foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
            {
                stdIDFormat = new StdIDFormat();
                stdIDFormat.MapFrom(dr);
                list.Add(stdIDFormat);
            }

            return list.ToArray();
        }

        #region Get
        /// <summary>
        /// Retorna un objeto StdIDFormat según su Id.
        /// </summary>
        /// <param name="schoolID"></param>
        /// <returns>stdIDFormat</returns>
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static StdIDFormat Get(string schoolID)
        {
            DataSet ds;
            // CreateDatabase with no name uses the default database from configuration, on each
            // call.
            Database db = DatabaseFactory.CreateDatabase();

            String spName = "[velveria].StdIDFormat_SELECT";

            // The values are matched to the procedure's parameters by position, so the argument
            // order must follow the procedure's parameter order.
            DbCommand dbCommand = db.GetStoredProcCommand(spName, schoolID);
            ds = db.ExecuteDataSet(dbCommand);
            // An empty result throws ApplicationException rather than returning null.
            if (ds == null || ds.Tables[0].Rows.Count == 0)
                throw new System.ApplicationException("Could not get StdIDFormat ID:" + schoolID.ToString() + " from Database.");

            ds.Tables[0].TableName = TABLE_NAME;
            StdIDFormat stdIDFormat = new StdIDFormat();
            // Only the first row is mapped, so any extra rows the procedure returns are ignored.
            stdIDFormat.MapFrom(ds.Tables[0].Rows[0]);

            return stdIDFormat;
        }
        #endregion Get

        #region Insert
        /// <summary>
        /// Inserta un objeto StdIDFormat en la base de datos.
        /// </summary>
        public void Insert(string schoolID, string idFormat, int? idLength, bool? genID, DbTransaction transaction)
        {
            // Uses only its arguments, not the object's properties. ExecuteScalar's return value
            // is discarded.
            Database db = DatabaseFactory.CreateDatabase();
            String spName = "[velveria].StdIDFormat_INSERT";

            DbCommand dbCommand = db.GetStoredProcCommand(spName, schoolID, idFormat, idLength, genID);
            // With a transaction, the command joins it, and the caller decides on commit or
            // rollback.
            if (transaction == null)
                db.ExecuteScalar(dbCommand);
            else
                db.ExecuteScalar(dbCommand, transaction);
        }

        /// <summary>
        /// The true flag marks this overload as the default insert for data source designers.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Insert, true)]
        public void Insert(string schoolID, string idFormat, int? idLength, bool? genID)
        {
            Insert(schoolID, idFormat, idLength, genID, (DbTransaction)null);
        }

        public void Insert(DbTransaction transaction)
        {
            // Sends the object's current property values.
            Insert(SchoolID, IDFormat, IDLength, GenID, transaction);
        }

        public void Insert()
        {
            Insert((DbTransaction)null);
        }
        #endregion Insert

        #region Update
        /// <summary>
        /// Unlike Insert, this overload discovers the procedure's parameters and sets them by name.
        /// Every name below must exist on the procedure, or the lookup fails before anything runs.
        /// </summary>
        public static void Update(string schoolID, string idFormat, int? idLength, bool? genID, DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();

            String spName = "[velveria].StdIDFormat_UPDATE";
            DbCommand dbCommand = db.GetStoredProcCommand(spName);

            db.DiscoverParameters(dbCommand);
            // The object cast lets ?? pair a string or a boxed nullable with DBNull.Value. A null
            // int? or bool? boxes to null, so it also becomes DBNull.Value.
            dbCommand.Parameters["@schoolID"].Value = (object)schoolID ?? DBNull.Value;
            dbCommand.Parameters["@idFormat"].Value = (object)idFormat ?? DBNull.Value;
            dbCommand.Parameters["@idLength"].Value = (object)idLength ?? DBNull.Value;
            dbCommand.Parameters["@genID"].Value = (object)genID ?? DBNull.Value;

            if (transaction == null)
                db.ExecuteNonQuery(dbCommand);
            else
                db.ExecuteNonQuery(dbCommand, transaction);
        }

        [DataObjectMethod(DataObjectMethodType.Update, true)]
        public static void Update(string schoolID, string idFormat, int? idLength, bool? genID)
        {
            Update(schoolID, idFormat, idLength, genID, (DbTransaction)null);
        }

        public static void Update(StdIDFormat stdIDFormat)
        {
            // A null argument raises NullReferenceException here.
            stdIDFormat.Update();
        }

        public static void Update(StdIDFormat stdIDFormat, DbTransaction transaction)
        {
            stdIDFormat.Update(transaction);
        }

        /// <summary>
        /// Pushes the object's values through UpdateDataSet instead of setting parameter values
        /// directly. Each parameter takes its value from the row column named in SourceColumn.
        /// </summary>
        public void Update(DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();
            String spName = "[velveria].StdIDFormat_UPDATE";
            DbCommand dbCommand = db.GetStoredProcCommand(spName);
            db.DiscoverParameters(dbCommand);
            // These names must equal the column names MapTo creates, including the lower-case
            // genID.
            dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
            dbCommand.Parameters["@idFormat"].SourceColumn = "IDFormat";
            dbCommand.Parameters["@idLength"].SourceColumn = "IDLength";
            dbCommand.Parameters["@genID"].SourceColumn = "genID";


            // The DataSet is new, so the table MapTo adds is Tables[0].
            DataSet ds = new DataSet();
            MapTo(ds);
            // AcceptChanges moves the new row from Added to Unchanged. SetModified is only allowed
            // on an Unchanged row, and a Modified row makes the adapter run just the update
            // command, since insert and delete are passed as null.
            ds.AcceptChanges();
            ds.Tables[0].Rows[0].SetModified();
            // Standard behavior is the non-transactional form. The transaction overload takes the
            // caller's transaction instead.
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
        /// Elimina un objeto StdIDFormat según su Id.
        /// </summary>
        /// <param name="schoolID"></param>
        [DataObjectMethod(DataObjectMethodType.Delete, false)]
        public static void Delete(string schoolID, DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();

            String spName = "[velveria].StdIDFormat_DELETE";

            // The key is passed by position as the procedure's only value.
            DbCommand dbCommand = db.GetStoredProcCommand(spName, schoolID);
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
        public static void Delete(string schoolID)
        {
            Delete(schoolID, (DbTransaction)null);
        }

        /// <summary>
        /// Elimina un objeto StdIDFormat segun su id
        /// </summary>
        /// <param name="transaction"></param>
        public void Delete(DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();

            String spName = "[velveria].StdIDFormat_DELETE";

            // Deletes by the object's current SchoolID; the other properties are not sent.
            DbCommand dbCommand = db.GetStoredProcCommand(spName,
                SchoolID);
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
        public static StdIDFormat[] Search(string schoolID, string idFormat, int? idLength, bool? genID)
        {
            Database db = DatabaseFactory.CreateDatabase();

            String spName = "[velveria].StdIDFormat_SEARCH";

            // The four criteria go to the search procedure by position.
            DbCommand dbCommand = db.GetStoredProcCommand(spName, schoolID, idFormat, idLength, genID);
            DataSet ds = db.ExecuteDataSet(dbCommand);
            // Renaming the first result table lets MapFrom(DataSet) find it under TABLE_NAME.
            ds.Tables[0].TableName = TABLE_NAME;

            return MapFrom(ds);
        }

        public static StdIDFormat[] Search(StdIDFormat searchObject)
        {
            return Search(searchObject.SchoolID, searchObject.IDFormat, searchObject.IDLength, searchObject.GenID);
        }

        [DataObjectMethod(DataObjectMethodType.Select, true)]
        public static StdIDFormat[] Search()
        {
            // Passes null for every criterion.
            return Search((string)null, (string)null, default(int?), default(bool?));
        }
        #endregion Select

        /// <summary>
        /// Used only as the DataSet table name in memory. The procedure names above are separate
        /// strings.
        /// </summary>
        private static readonly String TABLE_NAME = "[velveria].[StdIDFormat]";
    }
}
