using System;
using System.Data;
using System.Data.Common;
using System.ComponentModel;
using System.Collections.Generic;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
    /// <summary>
    /// Tranlates values of columns in table: [velveria].[IDFormat].
    /// </summary>
    [Serializable, DataObject()]
    public class IDFormat
    {
        #region Constants
        /// <summary>
        /// Name given to the in-memory table. Get and Search rename their result table to this, so
        /// MapFrom(DataSet) and UpdateDataSet can find it by this name.
        /// </summary>
        private static readonly string TABLE_NAME = "[velveria].[IDFormat]";
        #endregion


        #region Declarations
        /// <summary>
        /// Together with SchoolID, this is the key passed to the SELECT and DELETE procedures.
        /// </summary>
        private string _idType;
        private string _schoolID;
        private string _idFormat;
        /// <summary>
        /// Nullable so that a NULL length from the database survives the round trip. MapTo writes
        /// null as DBNull.
        /// </summary>
        private Nullable<int> _idLength;
        #endregion


        #region Properties
        public string IDType
        {
            get
            {
                return _idType;
            }
            set
            {
                _idType = value;
            }
        }

        public string SchoolID
        {
            get
            {
                return _schoolID;
            }
            set
            {
                _schoolID = value;
            }
        }

        /// <summary>
        /// Named IDFormatProperty because C# does not allow a member to share the name of its
        /// enclosing type. The column it maps to is still "IDFormat".
        /// </summary>
        public string IDFormatProperty
        {
            get
            {
                return _idFormat;
            }
            set
            {
                _idFormat = value;
            }
        }

        public Nullable<int> IDLength
        {
            get
            {
                return _idLength;
            }
            set
            {
                _idLength = value;
            }
        }
        #endregion


        #region Tranlate methods
        /// <summary>
	/// Tranlates the IDFormat object to DataSet.
	/// </summary>
        /// <param name="ds">To which DataSet to convert.</param>
        protected void MapTo(DataSet ds)
	{
            // A DataSet created here is only local. Callers must pass their own DataSet to receive
            // the row.
            if (ds == null) { ds = new DataSet(); }

            if (ds.Tables["TABLE_NAME"] == null) { ds.Tables.Add(TABLE_NAME); }
            // Columns are added on every call, so mapping twice into the same DataSet throws a
            // DuplicateNameException.
            ds.Tables[TABLE_NAME].Columns.Add("IDType", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("IDFormat", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("IDLength", typeof(int));
		
            // These column names must match the SourceColumn values set in Update(DbTransaction),
            // or the update parameters receive no values.
            DataRow dr = ds.Tables[TABLE_NAME].NewRow();
            if (IDType == null) { dr["IDType"] = DBNull.Value; } else { dr["IDType"] = IDType; }
            if (SchoolID == null) { dr["SchoolID"] = DBNull.Value; } else { dr["SchoolID"] = SchoolID; }
            if (IDFormatProperty == null) { dr["IDFormat"] = DBNull.Value; } else { dr["IDFormat"] = IDFormatProperty; }
            // A null property is written as DBNull.Value, because a DataRow stores missing values
            // as DBNull rather than null.
            if (!IDLength.HasValue) { dr["IDLength"] = DBNull.Value; } else { dr["IDLength"] = IDLength; }
            ds.Tables[TABLE_NAME].Rows.Add(dr);
        }

        /// <summary>
	/// Tranlates the IDFormat object from DataRow.
	/// </summary>
        /// <param name="dr">DataRow from which to translate.</param>
        protected void MapFrom(DataRow dr)
	{
            // This reverses MapTo: DBNull becomes null. Convert.ToInt32 throws if IDLength holds a
            // value that cannot be converted to an integer.
            if (dr["IDType"] == DBNull.Value) { IDType = (string)null; } else { IDType = Convert.ToString(dr["IDType"]); }
            if (dr["SchoolID"] == DBNull.Value) { SchoolID = (string)null; } else { SchoolID = Convert.ToString(dr["SchoolID"]); }
            if (dr["IDFormat"] == DBNull.Value) { IDFormatProperty = (string)null; } else { IDFormatProperty = Convert.ToString(dr["IDFormat"]); }
            if (dr["IDLength"] == DBNull.Value) { IDLength = null; } else { IDLength = Convert.ToInt32(dr["IDLength"]); }
        }

        /// <summary>
	/// Maps a [velveria].[IDFormat] dataset to array of IDFormat objects.
	/// </summary>
	/// <param name="ds">Dataset with a table for mapping.</param>
	/// <returns>An array of IDFormat objects.</returns>
        public static IDFormat[] MapFrom(DataSet ds)
	{
            // The list is created before the checks, so an empty table yields an empty array
            // rather than null.
            List<IDFormat> lst = new List<IDFormat>();

            if (ds == null) { throw new ApplicationException("Cannot map to dataset null."); }
            else if (ds.Tables[TABLE_NAME].Rows.Count == 0) { return lst.ToArray(); }
            else if (ds.Tables[TABLE_NAME] == null) { throw new ApplicationException("Cannot find table [velveria].[IDFormat] in DataSet."); }
            else if (ds.Tables[TABLE_NAME].Rows.Count < 1) { throw new ApplicationException("Table [velveria].[IDFormat] is empty."); }

            // One object is made per row, in row order.
            foreach(DataRow dr in ds.Tables[TABLE_NAME].Rows) {
                IDFormat iDFormat = new IDFormat();
                iDFormat.MapFrom(dr);
                lst.Add(iDFormat);
            }

            return lst.ToArray();
        }

        /// <summary>
	/// Gets a row of the table as IDFormat.
	/// </summary>
	/// <returns>A IDFormat object.</returns>
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static IDFormat Get(string idType, string schoolID)
	{
            // Uses the default database from configuration. Every call builds its own Database and
            // command.
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].IDFormat_SELECT";
            // Values are bound to the procedure's parameters by position, so their order must
            // follow the procedure's signature.
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, idType, schoolID);
            DataSet ds = database.ExecuteDataSet(dbCommand);

            IDFormat iDFormat = new IDFormat();
            // A missing row throws instead of returning null, so callers must expect an
            // ApplicationException.
            if (ds == null || ds.Tables[0].Rows.Count == 0) { throw new ApplicationException("Could not get IDFormat ID:" + idType.ToString() + schoolID.ToString() + " from Database."); }
            // Renamed to match TABLE_NAME, the name every other mapping method looks for.
            ds.Tables[0].TableName = TABLE_NAME;
            // If the procedure returns several rows, only the first is used.
            iDFormat.MapFrom(ds.Tables[0].Rows[0]);
            return iDFormat;
        }
        #endregion
        

        #region Insert methods
        /// <summary>
	/// Inserts a new row in the table.
	/// </summary>
	/// <param name="idType">Value for idType column.</param>
	/// <param name="schoolID">Value for schoolID column.</param>
	/// <param name="idFormat">Value for idFormat column.</param>
	/// <param name="idLength">Value for idLength column.</param>
        /// <param name="transaction">Transaction or null to ignore it.</param>
        public void Insert(string idType, string schoolID, string idFormat, Nullable<int> idLength, DbTransaction transaction)
	{
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].IDFormat_INSERT";
            // Positional values: idType, schoolID, idFormat, idLength, in the procedure's order.
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, idType, schoolID, idFormat, idLength);

            // Any scalar returned by the procedure is discarded.
            if (transaction == null) { database.ExecuteScalar(dbCommand); }
            else { database.ExecuteScalar(dbCommand, transaction); }
        }

        /// <summary>
	/// Inserts a new row in the table.
	/// </summary>
	/// <param name="idType">Value for idType column.</param>
	/// <param name="schoolID">Value for schoolID column.</param>
	/// <param name="idFormat">Value for idFormat column.</param>
	/// <param name="idLength">Value for idLength column.</param>
        [DataObjectMethod(DataObjectMethodType.Insert, true)]
        public void Insert(string idType, string schoolID, string idFormat, Nullable<int> idLength)
	{
            Insert(idType, schoolID, idFormat, idLength, null);
        }

        /// <summary>
	/// Inserts a new row in the table using the instance values.
	/// </summary>
        /// <param name="transaction">Transaction or null to ignore it.</param>
        public void Insert(DbTransaction transaction)
	{
            Insert(this.IDType, this.SchoolID, this.IDFormatProperty, this.IDLength, transaction);
        }

        /// <summary>
	/// Inserts a new row in the table using the instance values.
	/// </summary>
        public void Insert()
	{
            Insert(null);
        }
        #endregion
        

        #region Update methods
        /// <summary>
	/// Updates a row in the table.
	/// </summary>
	/// <param name="idType">Value for idType column.</param>
	/// <param name="schoolID">Value for schoolID column.</param>
	/// <param name="idFormat">Value for idFormat column.</param>
	/// <param name="idLength">Value for idLength column.</param>
        /// <param name="transaction">Transaction or null to ignore it.</param>
        public static void Update(string idType, string schoolID, string idFormat, Nullable<int> idLength, DbTransaction transaction)
	{
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].IDFormat_UPDATE";
            // The parameters are discovered from the procedure and then set by name, so their
            // order here does not matter.
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
            database.DiscoverParameters(dbCommand);
            dbCommand.Parameters["@idType"].Value = (object)idType ?? DBNull.Value;
            dbCommand.Parameters["@schoolID"].Value = (object)schoolID ?? DBNull.Value;
            dbCommand.Parameters["@idFormat"].Value = (object)idFormat ?? DBNull.Value;
            dbCommand.Parameters["@idLength"].Value = (object)idLength ?? DBNull.Value;

            if (transaction == null) { database.ExecuteNonQuery(dbCommand); }
            else { database.ExecuteNonQuery(dbCommand, transaction); }
        }

        /// <summary>
	/// Updates a row in the table.
	/// </summary>
	/// <param name="idType">Value for idType column.</param>
	/// <param name="schoolID">Value for schoolID column.</param>
	/// <param name="idFormat">Value for idFormat column.</param>
	/// <param name="idLength">Value for idLength column.</param>
        [DataObjectMethod(DataObjectMethodType.Update, true)]
        public static void Update(string idType, string schoolID, string idFormat, Nullable<int> idLength)
	{
            Update(idType, schoolID, idFormat, idLength, null);
        }

        /// <summary>
	/// Updates a row in the table using a class instance with existing or new values.
	/// </summary>
        public static void Update(IDFormat iDFormat)
	{
            iDFormat.Update();
        }

        /// <summary>
	/// Updates a row in the table using a class instance with existing or new values.
	/// </summary>
        public static void Update(IDFormat iDFormat, DbTransaction transaction)
	{
            iDFormat.Update(transaction);
        }

        /// <summary>
	/// Updates a row in the table using the instance with existing or new values.
	/// </summary>
        /// <param name="transaction">Transaction or null to ignore it.</param>
        public void Update(DbTransaction transaction)
	{
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].IDFormat_UPDATE";
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
            database.DiscoverParameters(dbCommand);
            // Each SourceColumn tells UpdateDataSet which DataRow column feeds the parameter. The
            // names must match those created in MapTo.
            dbCommand.Parameters["@idType"].SourceColumn = "IDType";
            dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
            dbCommand.Parameters["@idFormat"].SourceColumn = "IDFormat";
            dbCommand.Parameters["@idLength"].SourceColumn = "IDLength";

            DataSet ds = new DataSet();
            this.MapTo(ds);		
            // After MapTo the row is in the Added state, and Added rows would go to the insert
            // command, which is null here. AcceptChanges followed by SetModified sends the row to
            // the update command only.
            ds.AcceptChanges();
            ds.Tables[0].Rows[0].SetModified();

            // Standard behavior stops at the first failed row. The second overload runs inside the
            // given transaction.
            if (transaction == null) { database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard); }
            else { database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction); }
        }

        /// <summary>
	/// Updates a row in the table using the instance with existing or new values.
	/// </summary>
        public void Update()
	{
            Update((DbTransaction)null);
        }

        #endregion
        

        #region Delete methods
        /// <summary>
	/// Deletes a row from the table.
	/// </summary>
        /// <param name="transaction">Transaction or null to ignore it.</param>
        [DataObjectMethod(DataObjectMethodType.Delete, false)]
        public static void Delete(string idType, string schoolID, DbTransaction transaction)
	{
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].IDFormat_DELETE";
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, idType, schoolID);

            if (transaction != null) { database.ExecuteNonQuery(dbCommand, transaction); }
            else { database.ExecuteNonQuery(dbCommand); }
        }

        /// <summary>
	/// Deletes a row from the table.
	/// </summary>
        [DataObjectMethod(DataObjectMethodType.Delete, true)]
        public static void Delete(string idType, string schoolID)
	{
            Delete(idType, schoolID, null);
        }

        /// <summary>
	/// Deletes a row from the table using the instance properties.
	/// </summary>
        /// <param name="transaction">Transaction or null to ignore it.</param>
        public void Delete(DbTransaction transaction)
	{
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].IDFormat_DELETE";
            // Only the two key properties are sent. IDFormatProperty and IDLength play no part in
            // the delete.
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, this.IDType, this.SchoolID);

            if (transaction != null) { database.ExecuteNonQuery(dbCommand, transaction); }
            else { database.ExecuteNonQuery(dbCommand); }
        }

        /// <summary>
	/// Deletes a row from the table using the instance properties.
	/// </summary>
        public void Delete()
	{
            Delete(null);
        }

        #endregion


        #region Find methods
        /// <summary>
        /// Arguments go unchanged to the SEARCH procedure, and the procedure decides what a null
        /// argument matches.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static IDFormat[] Search(string idType, string schoolID, string idFormat, Nullable<int> idLength)
	{
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].IDFormat_SEARCH";
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, idType, schoolID, idFormat, idLength);
            DataSet ds = database.ExecuteDataSet(dbCommand);
            // The first result table is renamed so that MapFrom(DataSet) finds it.
            ds.Tables[0].TableName = TABLE_NAME;
            return MapFrom(ds);
        }

        public static IDFormat[] Search(IDFormat searchObject)
	{
            return Search(searchObject.IDType, searchObject.SchoolID, searchObject.IDFormatProperty, searchObject.IDLength);
        }

        /// <summary>
        /// Marked as the default select method for data-bound controls. It passes null for every
        /// criterion.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, true)]
        public static IDFormat[] Search()
	{
            return Search(null, null, null, null);
        }
        #endregion
    }
}
