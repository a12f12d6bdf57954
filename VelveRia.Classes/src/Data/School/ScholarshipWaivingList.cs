using System;
using System.Data;
using System.Data.Common;
using System.Collections.Generic;
using System.ComponentModel;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
	/// <summary>
	/// An object representation of the 'velveria.ScholarshipWaivingList' table.
	/// </summary>
	[Serializable, DataObject]
	public class ScholarshipWaivingList
	{
		#region class specifications
		/// <summary>
		/// Table name given to every DataSet this class fills or writes. MapFrom(DataSet) and the
		/// instance Update look the table up by this exact string.
		/// </summary>
		private static readonly string TABLE_NAME = "[velveria].[ScholarshipWaivingList]";

		#endregion class specifications
		#region constructors
		public ScholarshipWaivingList()
		{ }
		#endregion constructors
		#region public properties
		private string _waivingID;
		public string WaivingID {
			get { return _waivingID; }
			set { _waivingID = value; }
		}
		private string _schoolID;
		public string SchoolID {
			get { return _schoolID; }
			set { _schoolID = value; }
		}
		private string _scholarshipID;
		public string ScholarshipID {
			get { return _scholarshipID; }
			set { _scholarshipID = value; }
		}
		private string _feesItemID;
		public string FeesItemID {
			get { return _feesItemID; }
			set { _feesItemID = value; }
		}
		/// <summary>
		/// Nullable, so that a missing percentage round-trips as DBNull rather than zero.
		/// </summary>
		private decimal? _percentage;
		public decimal? Percentage {
			get { return _percentage; }
			set { _percentage = value; }
		}
		#endregion public properties
		#region public static methods
		/// <summary>
		/// Gets an object from the database based on its primary key(s).
		/// </summary>
		/// <returns>ScholarshipWaivingList object</returns>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static ScholarshipWaivingList Get(string waivingID, string schoolID) {
			// create instance of valid ScholarshipWaivingList
			ScholarshipWaivingList result = new ScholarshipWaivingList();

			// create instance of Database
			Database database = DatabaseFactory.CreateDatabase();
			string commandString = "[velveria].ScholarshipWaivingList_SELECT";

			// invoke the overload of GetStoredProcCommand that accepts a params array
			DbCommand dbCommand = database.GetStoredProcCommand(commandString, waivingID, schoolID);

			// create a new data set
			DataSet ds = database.ExecuteDataSet(dbCommand);
			// A missing key fails here with an ApplicationException rather than returning null.
			// Callers that probe for existence must catch it.
			if (ds == null || ds.Tables[0].Rows.Count == 0)
				throw (new ApplicationException("Could not get ScholarshipWaivingList ID:" + waivingID.ToString() + schoolID.ToString() + " from Database."));

			ds.Tables[0].TableName = TABLE_NAME;

			// map the first row to valid instance
			result.MapFrom(ds.Tables[0].Rows[0]);
			return result;
		}
		/// <summary>
		/// Inserts a new record into the database.
		/// </summary>
		/// <param name="transaction">can be null</param>
		public void Insert(string waivingID, string schoolID, string scholarshipID, string feesItemID, decimal? percentage, DbTransaction transaction) {
			Database database = DatabaseFactory.CreateDatabase();
			string commandString = "[velveria].ScholarshipWaivingList_INSERT";

			// The values bind by position, so this argument order must match the INSERT
			// procedure's parameter order exactly.
			DbCommand dbCommand = database.GetStoredProcCommand(commandString, waivingID, schoolID, scholarshipID, feesItemID, percentage);

			// run the command without getting results back
			if (transaction == null)
				database.ExecuteScalar(dbCommand);
			else
				database.ExecuteScalar(dbCommand, transaction);
		}
		/// <summary>
		/// Inserts a new record into the database.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string waivingID, string schoolID, string scholarshipID, string feesItemID, decimal? percentage) {
			// Passing a null transaction runs the insert on its own connection, outside any
			// transaction.
			Insert(waivingID, schoolID, scholarshipID, feesItemID, percentage, null);
		}
		/// <summary>
		/// Inserts a new record into the database.
		/// </summary>
		public void Insert(DbTransaction transaction) {
			Insert(WaivingID, SchoolID, ScholarshipID, FeesItemID, Percentage, transaction);
		}
		/// <summary>
		/// Inserts a new record into the database.
		/// </summary>
		public void Insert() {
			Insert(null);
		}

		/// <summary>
		/// Updates an object in the database based on its primary key(s).
		/// </summary>
		/// <param name="transaction">can be null</param>
		public static void Update(string waivingID, string schoolID, string scholarshipID, string feesItemID, decimal? percentage, DbTransaction transaction) {
			Database database = DatabaseFactory.CreateDatabase();
			string commandString = "[velveria].ScholarshipWaivingList_UPDATE";

			// This overload sets parameters by name after discovery. Each name below must match a
			// parameter of the UPDATE procedure, or the indexer fails.
			DbCommand dbCommand = database.GetStoredProcCommand(commandString);

			// let's derive the parameters
			database.DiscoverParameters(dbCommand);

			// map the object properties to the parameters
			dbCommand.Parameters["@waivingID"].Value = (object)waivingID ?? DBNull.Value;
			dbCommand.Parameters["@schoolID"].Value = (object)schoolID ?? DBNull.Value;
			dbCommand.Parameters["@scholarshipID"].Value = (object)scholarshipID ?? DBNull.Value;
			dbCommand.Parameters["@feesItemID"].Value = (object)feesItemID ?? DBNull.Value;
			dbCommand.Parameters["@percentage"].Value = (object)percentage ?? DBNull.Value;

			// execute the command
			if (transaction == null)
				database.ExecuteNonQuery(dbCommand);
			else
				database.ExecuteNonQuery(dbCommand, transaction);

		}
		/// <summary>
		/// Updates an object in the database based on its primary key(s).
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string waivingID, string schoolID, string scholarshipID, string feesItemID, decimal? percentage) {
			Update(waivingID, schoolID, scholarshipID, feesItemID, percentage, null);
		}
		/// <summary>
		/// Updates an object in the database based on its primary key(s).
		/// </summary>
		public static void Update(ScholarshipWaivingList scholarshipWaivingList) {
			scholarshipWaivingList.Update();
		}
		/// <summary>
		/// Updates an object in the database based on its primary key(s).
		/// </summary>
		public static void Update(ScholarshipWaivingList scholarshipWaivingList, DbTransaction transaction) {
			scholarshipWaivingList.Update(transaction);
		}
		/// <summary>
		/// Updates an object in the database based on its primary key(s).
		/// </summary>
		public void Update(DbTransaction transaction) {
			Database database = DatabaseFactory.CreateDatabase();
			string commandString = "[velveria].ScholarshipWaivingList_UPDATE";

			DbCommand dbCommand = database.GetStoredProcCommand(commandString);

			// let's derive the parameters
			database.DiscoverParameters(dbCommand);

			// map the object properties to the parameters
			dbCommand.Parameters["@waivingID"].SourceColumn = "WaivingID";
			dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
			dbCommand.Parameters["@scholarshipID"].SourceColumn = "ScholarshipID";
			dbCommand.Parameters["@feesItemID"].SourceColumn = "FeesItemID";
			dbCommand.Parameters["@percentage"].SourceColumn = "Percentage";

			// execute the command
			DataSet ds = new DataSet();
			// Builds a one-row table named TABLE_NAME from the current property values.
			MapTo(ds);
			// AcceptChanges turns the added row into Unchanged, which SetModified requires. The
			// Modified state routes the row through the update command rather than an insert.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();
			// The table name passed here must equal the one MapTo used, or no rows are found to
			// update.
			if (transaction == null)
				database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
			else
				database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
		}
		/// <summary>
		/// Updates an object in the database based on its primary key(s).
		/// </summary>
		public void Update() {
			Update((DbTransaction)null);
		}
		
		/// <summary>
		/// Deletes an object from the database based on its primary key(s).
		/// </summary>
		/// <param name="transaction">can be null</param>
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string waivingID, string schoolID, DbTransaction transaction) {
			// create instance of Database
			Database database = DatabaseFactory.CreateDatabase();
			string commandString = "[velveria].ScholarshipWaivingList_DELETE";

			// invoke the overload of GetStoredProcCommand that accepts a params array
            DbCommand dbCommand = database.GetStoredProcCommand(commandString, waivingID, schoolID);

			// execute the command
			if (transaction != null)
				database.ExecuteNonQuery(dbCommand, transaction);
			else
				database.ExecuteNonQuery(dbCommand);
		}
		/// <summary>
		/// Deletes an object from the database based on its primary key(s).
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Delete, true)]
		public static void Delete(string waivingID, string schoolID) {
			// Null transaction means the delete runs outside any transaction.
			Delete(waivingID, schoolID, null);
		}
		/// <summary>
		/// Deletes an object from the database based on the objects primary key.
		/// </summary>
		public void Delete(DbTransaction transaction) {
			// create instance of Database
			Database database = DatabaseFactory.CreateDatabase();
			string commandString = "[velveria].ScholarshipWaivingList_DELETE";

			// invoke the overload of GetStoredProcCommand that accepts a params array
			DbCommand dbCommand = database.GetStoredProcCommand(commandString, WaivingID, SchoolID);

			// execute the command
			if (transaction != null) 
				database.ExecuteNonQuery(dbCommand, transaction);
			else
				database.ExecuteNonQuery(dbCommand);
		}
		/// <summary>
		/// Deletes an object from the database based on the objects primary key.
		/// </summary>
		public void Delete() {
			Delete(null);
		}

		/// <summary>
		/// Searches the database for ScholarshipWaivingList objects.
		/// </summary>
		/// <returns>List of ScholarshipWaivingList</returns>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static ScholarshipWaivingList[] Search(string waivingID, string schoolID, string scholarshipID, string feesItemID, decimal? percentage) {
			// create instance of Database
			Database database = DatabaseFactory.CreateDatabase();
			string commandString = "[velveria].ScholarshipWaivingList_SEARCH";

			// invoke the overload of GetStoredProcCommand that accepts a params array
			DbCommand dbCommand = database.GetStoredProcCommand(commandString, waivingID, schoolID, scholarshipID, feesItemID, percentage);

			// create a new data set
			DataSet ds = database.ExecuteDataSet(dbCommand);
			// MapFrom(DataSet) finds rows only under TABLE_NAME, so the result table is renamed
			// first.
			ds.Tables[0].TableName = TABLE_NAME;

			return MapFrom(ds);
		}
		/// <summary>
		/// Searches the database for ScholarshipWaivingList objects.
		/// </summary>
		/// <param name="searchObject">Object to use as search criteria.</param>
		/// <returns>List of ScholarshipWaivingList</returns>
		public static ScholarshipWaivingList[] Search(ScholarshipWaivingList searchObject) {
			return Search(searchObject.WaivingID, searchObject.SchoolID, searchObject.ScholarshipID, searchObject.FeesItemID, searchObject.Percentage);
		}
		/// <summary>
		/// Loads all ScholarshipWaivingLists.
		/// </summary>
		/// <returns>List of ScholarshipWaivingList</returns>
		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static ScholarshipWaivingList[] Search() {
			// Every criterion is passed as null. This is the overload marked as the default select
			// for data-bound controls.
			return Search(null, null, null, null, null);
		}

		#endregion public static methods
		#region private methods
		/// <summary>
		/// Writes this ScholarshipWaivingList object as a row into the given DataSet.
		/// </summary>
		/// <param name="ds">dataset to receive the objects data</param>
		protected void MapTo(DataSet ds) {
			// if the dataset that has been passed in is null
			// create new one
			if (ds == null)
				ds = new DataSet();
			// if the dataset doesn't contain a table called TABLE_NAME
			// add a new table
			if (ds.Tables["TABLE_NAME"] == null)
				ds.Tables.Add(TABLE_NAME);
			// create the columns, add these to the datatable
			ds.Tables[TABLE_NAME].Columns.Add("WaivingID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("ScholarshipID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("FeesItemID", typeof(string));
			// The decimal column keeps the percentage's precision. For example, 12.5 stays 12.5
			// rather than being rounded.
			ds.Tables[TABLE_NAME].Columns.Add("Percentage", typeof(decimal));

			// The columns above are added to the table on every call, so this method expects a
			// DataSet that does not yet hold them.
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
			if (WaivingID == null)
				dr["WaivingID"] = DBNull.Value;
			else
				dr["WaivingID"] = WaivingID;
			if (SchoolID == null)
				dr["SchoolID"] = DBNull.Value;
			else
				dr["SchoolID"] = SchoolID;
			if (ScholarshipID == null)
				dr["ScholarshipID"] = DBNull.Value;
			else
				dr["ScholarshipID"] = ScholarshipID;
			if (FeesItemID == null)
				dr["FeesItemID"] = DBNull.Value;
			else
				dr["FeesItemID"] = FeesItemID;
			if (Percentage == null)
				dr["Percentage"] = DBNull.Value;
			else
				dr["Percentage"] = Percentage;

			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}
		/// <summary>
		/// Maps properties from a DataRow.
		/// </summary>
		/// <param name="dr">datarow holding the objects data</param>
		protected void MapFrom(DataRow dr) {
			// map each column to the appropriate property

			if (dr["WaivingID"] == DBNull.Value)
				WaivingID = null;
			else
				WaivingID = Convert.ToString(dr["WaivingID"]);
			if (dr["SchoolID"] == DBNull.Value)
				SchoolID = null;
			else
				SchoolID = Convert.ToString(dr["SchoolID"]);
			if (dr["ScholarshipID"] == DBNull.Value)
				ScholarshipID = null;
			else
				ScholarshipID = Convert.ToString(dr["ScholarshipID"]);
			if (dr["FeesItemID"] == DBNull.Value)
				FeesItemID = null;
			else
				FeesItemID = Convert.ToString(dr["FeesItemID"]);
			if (dr["Percentage"] == DBNull.Value)
				Percentage = null;
			else
				Percentage = Convert.ToDecimal(dr["Percentage"]);
		}
		/// <summary>
		/// Creates and array of ScholarshipWaivingList objects from the given dataset.
		/// </summary>
		/// <param name="ds">dataset holding the objects data</param>
		public static ScholarshipWaivingList[] MapFrom(DataSet ds) {
			List<ScholarshipWaivingList> results = new List<ScholarshipWaivingList>();
			if (ds == null)
				throw new ApplicationException("Cannot map to dataset null.");
			// An empty result gives an empty array, never null, so callers can loop without a
			// check.
			if (ds.Tables[TABLE_NAME].Rows.Count == 0)
				return results.ToArray();
			if (ds.Tables[TABLE_NAME] == null)
				throw new ApplicationException("Cannot find table [velveria].[ScholarshipWaivingList] in DataSet.");
			if (ds.Tables[TABLE_NAME].Rows.Count < 1)
				throw new ApplicationException("Table [velveria].[ScholarshipWaivingList] is empty.");
			// Each row becomes a new object in result-set order.
			foreach (DataRow row in ds.Tables[TABLE_NAME].Rows) {
				ScholarshipWaivingList scholarshipwaivinglists = new ScholarshipWaivingList();
				scholarshipwaivinglists.MapFrom(row);
				results.Add(scholarshipwaivinglists);
			}
			return results.ToArray();
		}
		#endregion private methods
    }
}
