using System;
using System.Data;
using System.Data.Common;
using System.ComponentModel;
using System.Collections.Generic;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
    /// <summary>
    /// Tranlates values of columns in table: [myfinance].[FeesExpenseMatch].
    /// </summary>
    [Serializable, DataObject()]
    public class FeesExpenseMatch
    {
        #region Constants
        /// <summary>
        /// Name given to the in-memory table. Get and Search rename their result table to this, so
        /// MapFrom(DataSet) and UpdateDataSet can find it by this name.
        /// </summary>
        private static readonly string TABLE_NAME = "[myfinance].[FeesExpenseMatch]";
        #endregion


        #region Declarations
        /// <summary>
        /// Together with ExpenseType, this is the key passed to the SELECT and DELETE procedures.
        /// </summary>
        private string _schoolID;
        private string _expenseType;
        private string _feesItem;
        #endregion


        #region Properties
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

        public string ExpenseType
        {
            get
            {
                return _expenseType;
            }
            set
            {
                _expenseType = value;
            }
        }

        public string FeesItem
        {
            get
            {
                return _feesItem;
            }
            set
            {
                _feesItem = value;
            }
        }
        #endregion


        #region Tranlate methods
        /// <summary>
	/// Tranlates the FeesExpenseMatch object to DataSet.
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
            ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("ExpenseType", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("FeesItem", typeof(string));
		
            // These column names must match the SourceColumn values set in Update(DbTransaction).
            DataRow dr = ds.Tables[TABLE_NAME].NewRow();
            // A null property is written as DBNull.Value, because a DataRow stores missing values
            // as DBNull rather than null.
            if (SchoolID == null) { dr["SchoolID"] = DBNull.Value; } else { dr["SchoolID"] = SchoolID; }
            if (ExpenseType == null) { dr["ExpenseType"] = DBNull.Value; } else { dr["ExpenseType"] = ExpenseType; }
            if (FeesItem == null) { dr["FeesItem"] = DBNull.Value; } else { dr["FeesItem"] = FeesItem; }
            ds.Tables[TABLE_NAME].Rows.Add(dr);
        }

        /// <summary>
	/// Tranlates the FeesExpenseMatch object from DataRow.
	/// </summary>
        /// <param name="dr">DataRow from which to translate.</param>
        protected void MapFrom(DataRow dr)
	{
            // This reverses MapTo: DBNull becomes null, and any other value is converted to a
            // string.
            if (dr["SchoolID"] == DBNull.Value) { SchoolID = (string)null; } else { SchoolID = Convert.ToString(dr["SchoolID"]); }
            if (dr["ExpenseType"] == DBNull.Value) { ExpenseType = (string)null; } else { ExpenseType = Convert.ToString(dr["ExpenseType"]); }
            if (dr["FeesItem"] == DBNull.Value) { FeesItem = (string)null; } else { FeesItem = Convert.ToString(dr["FeesItem"]); }
        }

        /// <summary>
	/// Maps a [myfinance].[FeesExpenseMatch] dataset to array of FeesExpenseMatch objects.
	/// </summary>
	/// <param name="ds">Dataset with a table for mapping.</param>
	/// <returns>An array of FeesExpenseMatch objects.</returns>
        public static FeesExpenseMatch[] MapFrom(DataSet ds)
	{
            // The list is created before the checks, so an empty table yields an empty array
            // rather than null.
            List<FeesExpenseMatch> lst = new List<FeesExpenseMatch>();

            if (ds == null) { throw new ApplicationException("Cannot map to dataset null."); }
            else if (ds.Tables[TABLE_NAME].Rows.Count == 0) { return lst.ToArray(); }
            else if (ds.Tables[TABLE_NAME] == null) { throw new ApplicationException("Cannot find table [myfinance].[FeesExpenseMatch] in DataSet."); }
            else if (ds.Tables[TABLE_NAME].Rows.Count < 1) { throw new ApplicationException("Table [myfinance].[FeesExpenseMatch] is empty."); }

            // One object is made per row, in row order.
            foreach(DataRow dr in ds.Tables[TABLE_NAME].Rows) {
                FeesExpenseMatch feesExpenseMatch = new FeesExpenseMatch();
                feesExpenseMatch.MapFrom(dr);
                lst.Add(feesExpenseMatch);
            }

            return lst.ToArray();
        }

        /// <summary>
	/// Gets a row of the table as FeesExpenseMatch.
	/// </summary>
	/// <returns>A FeesExpenseMatch object.</returns>
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static FeesExpenseMatch Get(string schoolID, string expenseType)
	{
            // Uses the default database from configuration. Every call builds its own Database and
            // command.
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[myfinance].FeesExpenseMatch_SELECT";
            // Values are bound to the procedure's parameters by position: schoolID, then
            // expenseType.
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, schoolID, expenseType);
            DataSet ds = database.ExecuteDataSet(dbCommand);

            FeesExpenseMatch feesExpenseMatch = new FeesExpenseMatch();
            // A missing row throws instead of returning null, so callers must expect an
            // ApplicationException.
            if (ds == null || ds.Tables[0].Rows.Count == 0) { throw new ApplicationException("Could not get FeesExpenseMatch ID:" + schoolID.ToString() + expenseType.ToString() + " from Database."); }
            // Renamed to match TABLE_NAME, the name every other mapping method looks for.
            ds.Tables[0].TableName = TABLE_NAME;
            // If the procedure returns several rows, only the first is used.
            feesExpenseMatch.MapFrom(ds.Tables[0].Rows[0]);
            return feesExpenseMatch;
        }
        #endregion
        

        #region Insert methods
        /// <summary>
	/// Inserts a new row in the table.
	/// </summary>
	/// <param name="schoolID">Value for schoolID column.</param>
	/// <param name="expenseType">Value for expenseType column.</param>
	/// <param name="feesItem">Value for feesItem column.</param>
        /// <param name="transaction">Transaction or null to ignore it.</param>
        public void Insert(string schoolID, string expenseType, string feesItem, DbTransaction transaction)
	{
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[myfinance].FeesExpenseMatch_INSERT";
            // Positional values: schoolID, expenseType, feesItem, in the procedure's order.
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, schoolID, expenseType, feesItem);

            // Any scalar returned by the procedure is discarded.
            if (transaction == null) { database.ExecuteScalar(dbCommand); }
            else { database.ExecuteScalar(dbCommand, transaction); }
        }

        /// <summary>
	/// Inserts a new row in the table.
	/// </summary>
	/// <param name="schoolID">Value for schoolID column.</param>
	/// <param name="expenseType">Value for expenseType column.</param>
	/// <param name="feesItem">Value for feesItem column.</param>
        [DataObjectMethod(DataObjectMethodType.Insert, true)]
        public void Insert(string schoolID, string expenseType, string feesItem)
	{
            Insert(schoolID, expenseType, feesItem, null);
        }

        /// <summary>
	/// Inserts a new row in the table using the instance values.
	/// </summary>
        /// <param name="transaction">Transaction or null to ignore it.</param>
        public void Insert(DbTransaction transaction)
	{
            Insert(this.SchoolID, this.ExpenseType, this.FeesItem, transaction);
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
	/// <param name="schoolID">Value for schoolID column.</param>
	/// <param name="expenseType">Value for expenseType column.</param>
	/// <param name="feesItem">Value for feesItem column.</param>
        /// <param name="transaction">Transaction or null to ignore it.</param>
        public static void Update(string schoolID, string expenseType, string feesItem, DbTransaction transaction)
	{
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[myfinance].FeesExpenseMatch_UPDATE";
            // The parameters are discovered from the procedure and then set by name, so their
            // order here does not matter.
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
            database.DiscoverParameters(dbCommand);
            dbCommand.Parameters["@schoolID"].Value = schoolID;
            dbCommand.Parameters["@expenseType"].Value = expenseType;
            dbCommand.Parameters["@feesItem"].Value = (object)feesItem ?? DBNull.Value;

            if (transaction == null) { database.ExecuteNonQuery(dbCommand); }
            else { database.ExecuteNonQuery(dbCommand, transaction); }
        }

        /// <summary>
	/// Updates a row in the table.
	/// </summary>
	/// <param name="schoolID">Value for schoolID column.</param>
	/// <param name="expenseType">Value for expenseType column.</param>
	/// <param name="feesItem">Value for feesItem column.</param>
        [DataObjectMethod(DataObjectMethodType.Update, true)]
        public static void Update(string schoolID, string expenseType, string feesItem)
	{
            Update(schoolID, expenseType, feesItem, null);
        }

        /// <summary>
	/// Updates a row in the table using a class instance with existing or new values.
	/// </summary>
        public static void Update(FeesExpenseMatch feesExpenseMatch)
	{
            feesExpenseMatch.Update();
        }

        /// <summary>
	/// Updates a row in the table using a class instance with existing or new values.
	/// </summary>
        public static void Update(FeesExpenseMatch feesExpenseMatch, DbTransaction transaction)
	{
            feesExpenseMatch.Update(transaction);
        }

        /// <summary>
	/// Updates a row in the table using the instance with existing or new values.
	/// </summary>
        /// <param name="transaction">Transaction or null to ignore it.</param>
        public void Update(DbTransaction transaction)
	{
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[myfinance].FeesExpenseMatch_UPDATE";
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
            database.DiscoverParameters(dbCommand);
            // Each SourceColumn tells UpdateDataSet which DataRow column feeds the parameter. The
            // names must match those created in MapTo.
            dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
            dbCommand.Parameters["@expenseType"].SourceColumn = "ExpenseType";
            dbCommand.Parameters["@feesItem"].SourceColumn = "FeesItem";

            DataSet ds = new DataSet();
            this.MapTo(ds);		
            // After MapTo the row is in the Added state, which would route it to the null insert
            // command. AcceptChanges followed by SetModified sends it to the update command only.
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
        public static void Delete(string schoolID, string expenseType, DbTransaction transaction)
	{
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[myfinance].FeesExpenseMatch_DELETE";
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, schoolID, expenseType);

            if (transaction != null) { database.ExecuteNonQuery(dbCommand, transaction); }
            else { database.ExecuteNonQuery(dbCommand); }
        }

        /// <summary>
	/// Deletes a row from the table.
	/// </summary>
        [DataObjectMethod(DataObjectMethodType.Delete, true)]
        public static void Delete(string schoolID, string expenseType)
	{
            Delete(schoolID, expenseType, null);
        }

        /// <summary>
	/// Deletes a row from the table using the instance properties.
	/// </summary>
        /// <param name="transaction">Transaction or null to ignore it.</param>
        public void Delete(DbTransaction transaction)
	{
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[myfinance].FeesExpenseMatch_DELETE";
            // Only the two key properties are sent. FeesItem plays no part in the delete.
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, this.SchoolID, this.ExpenseType);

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
        public static FeesExpenseMatch[] Search(string schoolID, string expenseType, string feesItem)
	{
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[myfinance].FeesExpenseMatch_SEARCH";
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, schoolID, expenseType, feesItem);
            DataSet ds = database.ExecuteDataSet(dbCommand);
            // The first result table is renamed so that MapFrom(DataSet) finds it.
            ds.Tables[0].TableName = TABLE_NAME;
            return MapFrom(ds);
        }

        public static FeesExpenseMatch[] Search(FeesExpenseMatch searchObject)
	{
            return Search(searchObject.SchoolID, searchObject.ExpenseType, searchObject.FeesItem);
        }

        /// <summary>
        /// Marked as the default select method for data-bound controls. It passes null for every
        /// criterion.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, true)]
        public static FeesExpenseMatch[] Search()
	{
            return Search(null, null, null);
        }
        #endregion
    }
}
