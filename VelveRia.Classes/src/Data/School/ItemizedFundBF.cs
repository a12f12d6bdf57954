/*
 * Maps one row of the [myfinance].[ItemizedFundBF] table to an object with five nullable fields,
 * and moves it to and from the database through the ItemizedFundBF_SELECT, _INSERT, _UPDATE,
 * _DELETE and _SEARCH stored procedures on the Enterprise Library default database. Reads come
 * back as a DataSet whose first table is renamed to TABLE_NAME and is then turned into instances
 * by MapFrom. The instance Update goes the other way: it builds a one-row DataSet with MapTo and
 * sends it through UpdateDataSet. Each write method has an overload that takes a DbTransaction,
 * and the overloads without one pass null, so the command runs on its own. Get and Delete identify
 * a record by the student, school and fees item IDs together.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using System.ComponentModel;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{    
    /// <summary>
    /// The DataObject and DataObjectMethod attributes let design-time tools such as
    /// ObjectDataSource list this class and its Select, Insert, Update and Delete methods; a true
    /// flag marks the default method of each kind.
    /// </summary>
    [DataObject]
    [Serializable]
    public class ItemizedFundBF
    {

        /// <summary>
        /// This one name is used for the DataTable that MapTo builds and for the first result table
        /// after each read, so MapFrom(DataSet) and UpdateDataSet can find the table by it.
        /// </summary>
        private static readonly string TABLE_NAME = "[myfinance].[ItemizedFundBF]";

		#region properties and constructor

        // fields

		private string _studentID;
		private string _schoolID;
		private string _feesItemID;
		private string _itemDesc;
		/// <summary>
		/// Null means no amount; MapTo and MapFrom translate it to and from DBNull.
		/// </summary>
		private double? _amount;

		public string StudentID 
		{
			get { return _studentID; }
			set { _studentID = value; }
		}

		public string SchoolID 
		{
			get { return _schoolID; }
			set { _schoolID = value; }
		}

		public string FeesItemID 
		{
			get { return _feesItemID; }
			set { _feesItemID = value; }
		}

		public string ItemDesc 
		{
			get { return _itemDesc; }
			set { _itemDesc = value; }
		}

		public double? Amount 
		{
			get { return _amount; }
			set { _amount = value; }
		}

        // mappers

        // method to map this (ItemizedFundBF) instance to a DataSet
        protected void MapTo(DataSet ds)
        {
            // if (ds == null) create a new dataset
            if (ds == null)
                ds = new DataSet();

            // if the DataTable is not there, create it and 
            // set the columnnames
            if (ds.Tables[TABLE_NAME] == null)
            {
                // These column names must equal the SourceColumn names set in
                // Update(DbTransaction), because UpdateDataSet copies each row value into the
                // parameter whose SourceColumn matches.
                ds.Tables.Add(TABLE_NAME);
                ds.Tables[TABLE_NAME].Columns.Add("StudentID", typeof(string));
                ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
                ds.Tables[TABLE_NAME].Columns.Add("FeesItemID", typeof(string));
                ds.Tables[TABLE_NAME].Columns.Add("ItemDesc", typeof(string));
                // The column is typed double, and a double? that has a value is boxed as a plain
                // double when it is assigned below, so the types match.
                ds.Tables[TABLE_NAME].Columns.Add("Amount", typeof(double));
            }

            // create the DataRow based on the current instance
            DataRow dr = ds.Tables[TABLE_NAME].NewRow();

            // A null property is stored as DBNull.Value, the value a DataRow uses for a missing
            // field, so MapFrom reads it back as null; the same pattern repeats for every column.
            if (StudentID == null) dr["StudentID"] = DBNull.Value;
            else dr["StudentID"] = StudentID;

            if (SchoolID == null) dr["SchoolID"] = DBNull.Value;
            else dr["SchoolID"] = SchoolID;

            if (FeesItemID == null) dr["FeesItemID"] = DBNull.Value;
            else dr["FeesItemID"] = FeesItemID;

            if (ItemDesc == null) dr["ItemDesc"] = DBNull.Value;
            else dr["ItemDesc"] = ItemDesc;

            if (Amount == null) dr["Amount"] = DBNull.Value;
            else dr["Amount"] = Amount;

            // add the row
            ds.Tables[TABLE_NAME].Rows.Add(dr);
        }

        // method to map a DataRow onto this instance
        protected void MapFrom(DataRow dr)
        {
            // Each column is read by the name MapTo writes, so the row must carry all five
            // columns, or the indexer throws. DBNull maps back to null and other values go through
            // Convert, so a stored decimal amount of 12.50 becomes the double 12.5.
            if (dr["StudentID"] == DBNull.Value)
                StudentID = null;
            else
                StudentID = Convert.ToString(dr["StudentID"]);

            if (dr["SchoolID"] == DBNull.Value)
                SchoolID = null;
            else
                SchoolID = Convert.ToString(dr["SchoolID"]);

            if (dr["FeesItemID"] == DBNull.Value)
                FeesItemID = null;
            else
                FeesItemID = Convert.ToString(dr["FeesItemID"]);

            if (dr["ItemDesc"] == DBNull.Value)
                ItemDesc = null;
            else
                ItemDesc = Convert.ToString(dr["ItemDesc"]);

            if (dr["Amount"] == DBNull.Value)
                Amount = null;
            else
                Amount = Convert.ToDouble(dr["Amount"]);
        }

        /// <summary>
        /// Turns every row of the table named TABLE_NAME into a new instance, in row order; readers
        /// such as Search rename their first result table to TABLE_NAME before calling.
        /// </summary>
        public static ItemizedFundBF[] MapFrom(DataSet ds)
        {
            List<ItemizedFundBF> ItemizedFundBFs = new List<ItemizedFundBF>();

            // A null DataSet is rejected with an ApplicationException rather than being treated as
            // empty.
            if (ds == null)
                throw new ApplicationException("Cannot map to dataset null.");

            // An empty table gives an empty array rather than an exception.
            if (ds.Tables[TABLE_NAME].Rows.Count == 0)
                return ItemizedFundBFs.ToArray();

            if (ds.Tables[TABLE_NAME] == null)
                throw new ApplicationException("Cannot find table " + TABLE_NAME + " in DataSet.");

            if (ds.Tables[TABLE_NAME].Rows.Count < 1)
                throw new ApplicationException("Table " + TABLE_NAME + " is empty.");

            // Each row is mapped into a fresh object through the instance MapFrom, so no two array
            // elements share state.
            foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
            {
                ItemizedFundBF itemizedFundBF = new ItemizedFundBF();
                itemizedFundBF.MapFrom(dr);
                ItemizedFundBFs.Add(itemizedFundBF);
            }
            return ItemizedFundBFs.ToArray();
        }

		#endregion

        #region Get

        /// <summary>
        /// This is a non-default Select; the parameterless Search is the default.
        /// </summary>
        [System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Select, false)]
        public static ItemizedFundBF Get(string studentID, string schoolID, string feesItemID)
{ 
            ItemizedFundBF itemizedFundBF = new ItemizedFundBF();
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[myfinance].ItemizedFundBF_SELECT";
            // GetStoredProcCommand with values fills the procedure's parameters by position, so
            // the three keys must follow the order the procedure declares.
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, studentID, schoolID, feesItemID);

            DataSet ds = database.ExecuteDataSet(dbCommand);

            // A missing record is reported by throwing ApplicationException rather than by
            // returning null, so callers must catch the exception to treat the record as absent.
            if (ds == null || ds.Tables[0].Rows.Count == 0)
                throw new ApplicationException("Could not get ItemizedFundBF ID:" + studentID.ToString() + schoolID.ToString() + feesItemID.ToString() + " from Database.");

            // The result table is renamed to match the other reads, and only the first row is
            // mapped, so any extra rows from the procedure are ignored.
            ds.Tables[0].TableName = TABLE_NAME;

            itemizedFundBF.MapFrom(ds.Tables[0].Rows[0]);
            return itemizedFundBF;
        }

        #endregion

        #region Insert
        /// <summary>
        /// Runs ItemizedFundBF_INSERT with the five values by position. ExecuteScalar's result is
        /// discarded, so nothing the insert produces is read back.
        /// </summary>
        public void Insert(string studentID, string schoolID, string feesItemID, string itemDesc, double? amount, DbTransaction transaction)
        {

            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[myfinance].ItemizedFundBF_INSERT";
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, studentID, schoolID, feesItemID, itemDesc, amount);

            // With a transaction, the command runs on that transaction's connection; without one,
            // the library opens and closes a connection for this call alone.
            if (transaction == null)
                database.ExecuteScalar(dbCommand);
            else
                database.ExecuteScalar(dbCommand, transaction);

        }

        /// <summary>
        /// This is the default Insert for data-source controls; it runs without a transaction.
        /// </summary>
        [System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Insert, true)]
        public void Insert(string studentID, string schoolID, string feesItemID, string itemDesc, double? amount)
        {
            Insert(studentID, schoolID, feesItemID, itemDesc, amount, null);
        }

        /// <summary>
        /// Inserts this ItemizedFundBF into database
        /// </summary>
        /// <param name="transaction"></param>
        public void Insert(DbTransaction transaction)
        {
            // Sends this object's current property values, so all five should be set before the
            // call.
            Insert(StudentID, SchoolID, FeesItemID, ItemDesc, Amount, transaction);
        }

        /// <summary>
        /// Inserts this ItemizedFundBF into database
        /// </summary>
        public void Insert()
        {
            Insert(null);
        }

        #endregion

        #region Update
        public static void Update(string studentID, string schoolID, string feesItemID, string itemDesc, double? amount, DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[myfinance].ItemizedFundBF_UPDATE";
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
            database.DiscoverParameters(dbCommand);
            dbCommand.Parameters["@studentID"].Value = studentID;
            dbCommand.Parameters["@schoolID"].Value = schoolID;
            dbCommand.Parameters["@feesItemID"].Value = feesItemID;
            // A null description or amount is sent as DBNull, so the column is written as SQL
            // NULL; the key parameters are assigned as given.
            dbCommand.Parameters["@itemDesc"].Value = (object)itemDesc ?? DBNull.Value;
            dbCommand.Parameters["@amount"].Value = (object)amount ?? DBNull.Value;
            if (transaction == null)
                database.ExecuteNonQuery(dbCommand);
            else
                database.ExecuteNonQuery(dbCommand, transaction);
        }

        [System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Update, true)]
        public static void Update(string studentID, string schoolID, string feesItemID, string itemDesc, double? amount)
        {
            Update(studentID, schoolID, feesItemID, itemDesc, amount, null);
        }

        /// <summary>
        /// Updates ItemizedFundBF into database
        /// </summary>
        public static void Update(ItemizedFundBF itemizedFundBF)
        {
            // Delegates to the instance Update, which sends the object's property values.
            itemizedFundBF.Update();
        }

        /// <summary>
        /// Updates ItemizedFundBF into database transactionaly
        /// </summary>
        public static void Update(ItemizedFundBF itemizedFundBF, DbTransaction transaction)
        {
            itemizedFundBF.Update(transaction);
        }

        /// <summary>
        /// Updates ItemizedFundBF into database transactionaly
        /// </summary>
        public void Update(DbTransaction transaction)
        {
            // The instance update binds each parameter to a DataTable column through SourceColumn
            // and lets UpdateDataSet fill the parameters from the row that MapTo builds.
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[myfinance].ItemizedFundBF_UPDATE";
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
            database.DiscoverParameters(dbCommand);
            dbCommand.Parameters["@studentID"].SourceColumn = "StudentID";
            dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
            dbCommand.Parameters["@feesItemID"].SourceColumn = "FeesItemID";
            dbCommand.Parameters["@itemDesc"].SourceColumn = "ItemDesc";
            dbCommand.Parameters["@amount"].SourceColumn = "Amount";
    
            // MapTo adds the row in the Added state. AcceptChanges turns it Unchanged and
            // SetModified marks it Modified, so the adapter runs only the update command for it;
            // an Added row would need the insert command, which is null here.
            DataSet ds = new DataSet();
            MapTo(ds);
            ds.AcceptChanges();
            ds.Tables[0].Rows[0].SetModified();

            // The insert and delete commands are passed as null because the only row sent is the
            // modified one.
            if (transaction == null)
                database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
            else
                database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
        }

        /// <summary>
        /// Updates ItemizedFundBF into database
        /// </summary>
        public void Update()
        {
            // The cast selects this DbTransaction overload; a bare null would also fit the static
            // Update(ItemizedFundBF) and would not compile as ambiguous.
            Update((DbTransaction)null);
        }

        #endregion

        #region Delete

        /// <summary>
        /// This overload, which takes a transaction, is marked non-default; the three-key overload
        /// without a transaction is the default Delete.
        /// </summary>
        [System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Delete, false)]
        public static void Delete(string studentID, string schoolID, string feesItemID, DbTransaction transaction)
{ 
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[myfinance].ItemizedFundBF_DELETE";
            // The keys are passed by position, in the order the DELETE procedure declares them.
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, studentID, schoolID, feesItemID);

            if (transaction != null)
            {
                database.ExecuteNonQuery(dbCommand, transaction);
            }
            else
            {
                database.ExecuteNonQuery(dbCommand);
            }
        }

        [System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Delete, true)]
        public static void Delete(string studentID, string schoolID, string feesItemID)
        {
            Delete(studentID, schoolID, feesItemID, null);
        }

        /// <summary>
        /// Deletes this ItemizedFundBF from database transactionaly
        /// </summary>
        public void Delete(DbTransaction transaction)
        {
            // Runs the same procedure as the static Delete, taking the keys from this object's
            // properties; ItemDesc and Amount play no part.
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[myfinance].ItemizedFundBF_DELETE";
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, StudentID, SchoolID, FeesItemID);

            if (transaction != null)
            {
                database.ExecuteNonQuery(dbCommand, transaction);
            }
            else
            {
                database.ExecuteNonQuery(dbCommand);
            }
        }

        /// <summary>
        /// Deletes this ItemizedFundBF from database
        /// </summary>
        public void Delete()
        {
            Delete(null);
        }

        #endregion

        #region Search

        [System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Select, false)]
        public static ItemizedFundBF[] Search(string studentID, string schoolID, string feesItemID, string itemDesc, double? amount)
        {
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[myfinance].ItemizedFundBF_SEARCH";
            // Passes all five values by position to ItemizedFundBF_SEARCH; the procedure decides
            // how null values filter the results.
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, studentID, schoolID, feesItemID, itemDesc, amount);
            DataSet ds = database.ExecuteDataSet(dbCommand);
            // The result table is renamed so that MapFrom(DataSet) finds it by TABLE_NAME; an
            // empty result gives an empty array.
            ds.Tables[0].TableName = TABLE_NAME;
            return MapFrom(ds);
        }

        public static ItemizedFundBF[] Search(ItemizedFundBF searchObject)
        {
            // Uses the searchObject's properties as the search values, nulls included.
            return Search(searchObject.StudentID, searchObject.SchoolID, searchObject.FeesItemID, searchObject.ItemDesc, searchObject.Amount);
        }

        [System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Select, true)]
        public static ItemizedFundBF[] Search()
        {
            // Passes all arguments as null; this is the default Select for data-source controls.
            return Search(null, null, null, null, null);
        }

        #endregion
    }
}
