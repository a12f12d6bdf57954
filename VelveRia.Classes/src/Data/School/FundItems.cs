/*
 * Maps rows of the fund items table to objects and back, and runs every database operation through
 * a stored procedure on the default Enterprise Library database. Get and Search run the SELECT and
 * SEARCH procedures into a DataSet, and MapFrom turns the rows into instances. Insert and Delete
 * pass their values by position. Update either sets discovered parameters by name, or builds a
 * one-row DataSet with MapTo and pushes it through UpdateDataSet. Each write has an overload
 * taking a DbTransaction, and the shorter overloads pass null for it.
 */
using System.ComponentModel;
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
	/// <summary>
	/// Represents a record of [velveria].FundItems
	/// </summary>
	[Serializable]
	[DataObject]
	public class FundItems
	{
		#region GLOBALS
		/// <summary>
		/// This one name is used in three places: as the DataTable name MapTo creates, as the name
		/// Search gives its result table, and as the table UpdateDataSet reads, so all three stay
		/// in step.
		/// </summary>
		private static readonly string TABLE_NAME = "[velveria].[FundItems]";
		#endregion

		#region PROPERTIES
		private string _feesItemID;
		public string FeesItemID {
			get { return _feesItemID; }
			set { _feesItemID = value; }
		}

		private string _schoolID;
		public string SchoolID {
			get { return _schoolID; }
			set { _schoolID = value; }
		}

		private string _itemName;
		public string ItemName {
			get { return _itemName; }
			set { _itemName = value; }
		}

		private string _descr;
		public string Descr {
			get { return _descr; }
			set { _descr = value; }
		}

		private string _priority;
		public string Priority {
			get { return _priority; }
			set { _priority = value; }
		}

		#endregion

		#region MAPPING METHODS
		/// <summary>
		/// Builds five string columns and adds a single row from the current properties, storing a
		/// null property as DBNull. Update(DbTransaction) calls it on a new DataSet each time, so
		/// the columns are always added to an empty table.
		/// </summary>
		protected void MapTo(DataSet ds) {
			if (ds == null)
				ds = new DataSet();

			if (ds.Tables["TABLE_NAME"] == null)
				ds.Tables.Add(FundItems.TABLE_NAME);
			ds.Tables[FundItems.TABLE_NAME].Columns.Add("FeesItemID", typeof(string));
			ds.Tables[FundItems.TABLE_NAME].Columns.Add("SchoolID", typeof(string));
			ds.Tables[FundItems.TABLE_NAME].Columns.Add("ItemName", typeof(string));
			ds.Tables[FundItems.TABLE_NAME].Columns.Add("Descr", typeof(string));
			ds.Tables[FundItems.TABLE_NAME].Columns.Add("Priority", typeof(string));

			DataRow dr = ds.Tables[FundItems.TABLE_NAME].NewRow();
			if (this.FeesItemID == null)
				dr["FeesItemID"] = DBNull.Value;
			else dr["FeesItemID"] = this.FeesItemID;
			if (this.SchoolID == null)
				dr["SchoolID"] = DBNull.Value;
			else dr["SchoolID"] = this.SchoolID;
			if (this.ItemName == null)
				dr["ItemName"] = DBNull.Value;
			else dr["ItemName"] = this.ItemName;
			if (this.Descr == null)
				dr["Descr"] = DBNull.Value;
			else dr["Descr"] = this.Descr;
			if (this.Priority == null)
				dr["Priority"] = DBNull.Value;
			else dr["Priority"] = this.Priority;

			ds.Tables[FundItems.TABLE_NAME].Rows.Add(dr);
		}

		/// <summary>
		/// Reads each column by name, so the row must hold all five; the DataRow indexer throws
		/// ArgumentException for a missing column. DBNull becomes null, and any other value goes
		/// through Convert.ToString.
		/// </summary>
		protected void MapFrom(DataRow dr) {
			this.FeesItemID = ((dr["FeesItemID"] == System.DBNull.Value)?null:System.Convert.ToString(dr["FeesItemID"]));
			this.SchoolID = ((dr["SchoolID"] == System.DBNull.Value)?null:System.Convert.ToString(dr["SchoolID"]));
			this.ItemName = ((dr["ItemName"] == System.DBNull.Value)?null:System.Convert.ToString(dr["ItemName"]));
			this.Descr = ((dr["Descr"] == System.DBNull.Value)?null:System.Convert.ToString(dr["Descr"]));
			this.Priority = ((dr["Priority"] == System.DBNull.Value)?null:System.Convert.ToString(dr["Priority"]));
		}

		/// <summary>
		/// Looks the table up by TABLE_NAME, which Search sets by renaming its first result table.
		/// It returns an empty array for a table with no rows, and otherwise one instance per row
		/// in row order.
		/// </summary>
		public static FundItems[] MapFrom(DataSet ds) {
			List<FundItems> recordList = new List<FundItems>();

			if (ds == null)
				throw new ApplicationException("Cannot map to dataset null.");

			if (ds.Tables[FundItems.TABLE_NAME].Rows.Count == 0)
				return recordList.ToArray();

			if (ds.Tables[FundItems.TABLE_NAME] == null)
				throw new ApplicationException ("Cannot find table " + FundItems.TABLE_NAME + " in DataSet.");

			if (ds.Tables[FundItems.TABLE_NAME].Rows.Count < 1)
				throw new ApplicationException ("Table " + FundItems.TABLE_NAME + " is empty.");

			foreach (DataRow dr in ds.Tables[FundItems.TABLE_NAME].Rows) {
				FundItems record = new FundItems();
				record.MapFrom(dr);
				recordList.Add(record);
			}
			return recordList.ToArray();
		}
		#endregion

		#region Constructors
		/// <summary>
		///  Constructor
		/// </summary>
		public FundItems() {}
		#endregion

		#region GET METHODS
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static FundItems Get(System.String feesItemID, System.String schoolID) {
			//Construct DataSet
			FundItems record = new FundItems();
			// With no name given, CreateDatabase uses the default database from configuration. A
			// new Database object is made for each call.
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].FundItems_SELECT";
			// Enterprise Library discovers the procedure's parameters and assigns these values by
			// position, so their order must match the procedure's parameter order.
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand,feesItemID,schoolID);

			DataSet ds = db.ExecuteDataSet(dbCommand);
			// Throws ApplicationException when the procedure returns no row. When it returns
			// several rows, only the first is mapped, at the line below.
			if (ds == null || ds.Tables[0].Rows.Count == 0)
				throw (new ApplicationException("Could not get FundItems ID:" + feesItemID.ToString() + schoolID.ToString() + " from Database."));

			ds.Tables[0].TableName = TABLE_NAME;
			record.MapFrom(ds.Tables[0].Rows[0]);
			return record;
		}
		#endregion

		#region INSERT METHODS
		/// <summary>
		/// Sends the values given as arguments and ignores this instance's fields.
		/// Insert(DbTransaction) is the overload that sends the fields.
		/// </summary>
		public void Insert(System.String feesItemID, System.String schoolID, System.String itemName, System.String descr, System.String priority, DbTransaction transaction) {
            //Prepare Stored Procedure
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].FundItems_INSERT";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand,feesItemID,schoolID,itemName,descr,priority);
            // With no transaction, the library opens and closes its own connection. With one, the
            // command runs on that transaction's connection, and the caller commits or rolls back.
            if (transaction == null) db.ExecuteScalar(dbCommand);
            else db.ExecuteScalar(dbCommand, transaction);
		}

		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(System.String feesItemID, System.String schoolID, System.String itemName, System.String descr, System.String priority) {
			Insert(feesItemID, schoolID, itemName, descr, priority, null);
		}

		public void Insert(DbTransaction transaction) {
			// Passes the properties in the same positional order the full overload hands to the
			// procedure.
			Insert(this.FeesItemID, this.SchoolID, this.ItemName, this.Descr, this.Priority, transaction);
		}

		public void Insert() {
			Insert(null);
		}

		#endregion


		#region UPDATE METHODS
		/// <summary>
		/// Parameters are discovered from the procedure and then set by name, so each name here
		/// must match a procedure parameter. Values are assigned as given and a null is turned
		/// into DBNull here, as the instance Update does through MapTo, which does that
		/// conversion.
		/// </summary>
		public static void Update(System.String feesItemID, System.String schoolID, System.String itemName, System.String descr, System.String priority, DbTransaction transaction) {
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].FundItems_UPDATE";
			// No values are passed here, so DiscoverParameters must fill the collection before the
			// parameters can be looked up by name.
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand);
			db.DiscoverParameters(dbCommand);

			dbCommand.Parameters["@feesItemID"].Value = (object)feesItemID ?? DBNull.Value;
			dbCommand.Parameters["@schoolID"].Value = (object)schoolID ?? DBNull.Value;
			dbCommand.Parameters["@itemName"].Value = (object)itemName ?? DBNull.Value;
			dbCommand.Parameters["@descr"].Value = (object)descr ?? DBNull.Value;
			dbCommand.Parameters["@priority"].Value = (object)priority ?? DBNull.Value;

            if (transaction == null) db.ExecuteNonQuery(dbCommand);
            else db.ExecuteNonQuery(dbCommand, transaction);
		}

		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(System.String feesItemID, System.String schoolID, System.String itemName, System.String descr, System.String priority) {
			Update(feesItemID, schoolID, itemName, descr, priority, null);
		}

		/// <summary>
		/// Both static wrappers call the instance Update, so a null argument throws
		/// NullReferenceException.
		/// </summary>
		public static void Update(FundItems fundItems) {
			fundItems.Update();
		}

		public static void Update(FundItems fundItems, DbTransaction transaction) {
			fundItems.Update(transaction);
		}

		/// <summary>
		/// Binds each discovered parameter to a column through SourceColumn, then lets the data
		/// adapter copy the values from the row MapTo built.
		/// </summary>
		public void Update(DbTransaction transaction) {
			//Construct DataSetCommand
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].FundItems_UPDATE";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand);
			db.DiscoverParameters(dbCommand);
			// These column names must equal the ones MapTo creates, or the adapter has no column
			// to copy into the parameter.
			dbCommand.Parameters["@feesItemID"].SourceColumn = "FeesItemID";
			dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
			dbCommand.Parameters["@itemName"].SourceColumn = "ItemName";
			dbCommand.Parameters["@descr"].SourceColumn = "Descr";
			dbCommand.Parameters["@priority"].SourceColumn = "Priority";

			//Construct DataSet
			DataSet ds = new DataSet();
			this.MapTo(ds);

			// MapTo adds the row in the Added state. AcceptChanges makes it Unchanged and
			// SetModified makes it Modified, so UpdateDataSet sends it to the update command. The
			// insert and delete commands are null, so an Added row would have no command to run.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();
			// UpdateBehavior is given only in the branch without a transaction. The other branch
			// runs within the caller's transaction.
			if (transaction == null) db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
			else db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
		}

		public void Update() {
			Update((DbTransaction)null);
		}

		#endregion


		#region DELETE METHODS
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(System.String feesItemID, System.String schoolID, DbTransaction transaction) {
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].FundItems_DELETE";
			// The two key values go to the DELETE procedure by position, in the same order Get
			// uses.
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, feesItemID, schoolID);

			if (transaction != null) {
				db.ExecuteNonQuery(dbCommand, transaction);
			} else {
				db.ExecuteNonQuery(dbCommand);
			}
		}

		[DataObjectMethod(DataObjectMethodType.Delete, true)]
		public static void Delete(System.String feesItemID, System.String schoolID) {
			Delete(feesItemID, schoolID, null);
		}

		/// <summary>
		/// Deletes by this instance's current FeesItemID and SchoolID with the same procedure, and
		/// ignores the other fields.
		/// </summary>
		public void Delete(DbTransaction transaction) {
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].FundItems_DELETE";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, this.FeesItemID, this.SchoolID);

			if (transaction != null) {
				db.ExecuteNonQuery(dbCommand, transaction);
			} else {
				db.ExecuteNonQuery(dbCommand);
			}
		}

		public void Delete() {
			Delete(null);
		}

		#endregion

		#region SEARCH METHODS
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static FundItems[] Search(System.String feesItemID, System.String schoolID, System.String itemName, System.String descr, System.String priority) {
			//Construct DataSet
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].FundItems_SEARCH";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand,feesItemID,schoolID,itemName,descr,priority);

			DataSet ds = db.ExecuteDataSet(dbCommand);
			// Renames the first result table so MapFrom(DataSet) can find it under TABLE_NAME.
			ds.Tables[0].TableName = TABLE_NAME;
			return MapFrom(ds);
		}

		public static FundItems[] Search(FundItems searchObject) {
			// Every property of the search object is passed as a filter, null ones included.
			return Search(searchObject.FeesItemID, searchObject.SchoolID, searchObject.ItemName, searchObject.Descr, searchObject.Priority);
		}

		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static FundItems[] Search() {
			return Search(null, null, null, null, null);
		}
		#endregion
	}
}
