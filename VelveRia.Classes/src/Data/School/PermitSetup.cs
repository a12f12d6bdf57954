/*
 * Maps one row of the PermitSetup table (school ID, percentage, expiry) to and from an object and
 * runs its select, insert, update, delete and search stored procedures through the Enterprise
 * Library Database. Reads turn each returned DataRow into an object via the protected MapFrom,
 * with DBNull becoming null. Insert, Delete and Search pass values to the procedures by position,
 * and the static Update binds them by discovered parameter name. The instance Update instead
 * builds a one-row DataSet with MapTo and pushes it through UpdateDataSet. Each operation that
 * writes has an overload taking a DbTransaction; passing null runs it without one.
 */
using System;
using System.Data;
using System.Data.Common;
using System.Data.SqlClient;
using System.Collections.Generic;
using System.ComponentModel;

using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School {
	[Serializable]
	[DataObject]
	public class PermitSetup {

		#region Static Variables
		/// <summary>
		/// Name given to the in-memory DataTable, so that MapTo, UpdateDataSet and the static
		/// MapFrom all look up the same table.
		/// </summary>
		private readonly static string TABLE_NAME = "[velveria].[PermitSetup]";
		#endregion

		#region Private Variables
		private string _schoolID;
		private decimal? _percentage;
		private DateTime? _expiry;
		#endregion

		#region Properties
		public string SchoolID {
			get {
				return this._schoolID;
			}
			set	{
				this._schoolID = value;
			}
		}
		public decimal? Percentage {
			get {
				return this._percentage;
			}
			set	{
				this._percentage = value;
			}
		}
		public DateTime? Expiry {
			get {
				return this._expiry;
			}
			set	{
				this._expiry = value;
			}
		}
		#endregion
		
		#region Mapping Methods
		/// <summary>
		/// Adds the three columns and one row holding this object's values to the table, turning
		/// null properties into DBNull; for example a null Percentage is stored as DBNull.Value.
		/// </summary>
		protected void MapTo(DataSet ds) {
			if(ds == null) {
				ds = new DataSet();
			}
			
			if(ds.Tables["TABLE_NAME"] == null) { 
				ds.Tables.Add(TABLE_NAME);
			}
			
			//columns
			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(System.String));
			ds.Tables[TABLE_NAME].Columns.Add("Percentage", typeof(System.Decimal));
			ds.Tables[TABLE_NAME].Columns.Add("Expiry", typeof(System.DateTime));
			
			//create new row
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();

			//map values
			if (this.SchoolID == null) dr["SchoolID"] = System.DBNull.Value; else dr["SchoolID"] = this.SchoolID;
			if (this.Percentage == null) dr["Percentage"] = System.DBNull.Value; else dr["Percentage"] = this.Percentage;
			if (this.Expiry == null) dr["Expiry"] = System.DBNull.Value; else dr["Expiry"] = this.Expiry;

			//add new row to table
			ds.Tables[TABLE_NAME].Rows.Add(dr);
			
		}
		
		protected void MapFrom(DataRow dr) {
			// A DBNull column gives a null property; any other value is converted to the
			// property's type.
			this.SchoolID = (dr["SchoolID"] == System.DBNull.Value) ? SchoolID = null : Convert.ToString(dr["SchoolID"]);
			this.Percentage = (dr["Percentage"] == System.DBNull.Value) ? Percentage = null : (Decimal?) Convert.ToDecimal(dr["Percentage"]);
			this.Expiry = (dr["Expiry"] == System.DBNull.Value) ? Expiry = null : (DateTime?) Convert.ToDateTime(dr["Expiry"]);
		}
		
		/// <summary>
		/// Builds one PermitSetup per row of the table named by TABLE_NAME, in row order; a table
		/// with no rows gives an empty array.
		/// </summary>
		public static PermitSetup[] MapFrom(DataSet ds) {
			List<PermitSetup> items = new List<PermitSetup>();
			if(ds == null) {
				throw new ApplicationException("Cannot map to dataset null.");
			}
			if(ds.Tables[TABLE_NAME].Rows.Count == 0) {
				return items.ToArray();
			}
			else {
				if(ds.Tables[TABLE_NAME] == null) {
					throw new ApplicationException("Cannot find table [velveria].[PermitSetup] in DataSet.");
				}
				if(ds.Tables[TABLE_NAME].Rows.Count < 1) {
					throw new ApplicationException("Table [velveria].[PermitSetup] is empty.");
				}
				foreach(DataRow dr in ds.Tables[TABLE_NAME].Rows) {
					PermitSetup item = new PermitSetup();
					item.MapFrom(dr);
					items.Add(item);
				}
				return items.ToArray();
			}
		}
		#endregion

		#region Get Methods
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static PermitSetup Get(string schoolID)
		{
			// Only the first returned row is mapped; any further rows are ignored.
			PermitSetup _permitSetup = new PermitSetup();
			// --Generated stored procedures require the Microsoft Enterprise Library.
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].PermitSetup_SELECT";
			// Enterprise Library matches the passed values to the procedure's parameters by
			// position.
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, schoolID);
			DataSet ds = db.ExecuteDataSet(dbCommand);
			// A missing DataSet or an empty result throws ApplicationException, so callers never
			// get back an empty object.
			if(!(ds == null || ds.Tables[0].Rows.Count == 0)) {
				ds.Tables[0].TableName = TABLE_NAME;
				_permitSetup.MapFrom(ds.Tables[0].Rows[0]);
			}
			else {
				throw new ApplicationException("Could not get PermitSetup ID:" + schoolID.ToString() + " from Database.");
			}

			return _permitSetup;
		}
		#endregion
	
		#region Insert Methods

		public void Insert(string schoolID, decimal? percentage, DateTime? expiry, DbTransaction transaction) {
			// --Generated stored procedures require the Microsoft Enterprise Library.
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].PermitSetup_INSERT";
			// The values must stay in the procedure's parameter order: school ID, percentage,
			// expiry.
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand
				,schoolID
				,percentage
				,expiry);
			if(transaction == null) {
				// The scalar result is not used; the call is only made to run the insert.
				db.ExecuteScalar(dbCommand);
			}
			else {
				db.ExecuteScalar(dbCommand, transaction);
			}

			return;
		}

		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string schoolID, decimal? percentage, DateTime? expiry) {
			// Runs outside any transaction.
			this.Insert(schoolID, percentage, expiry, null);
		}

		public void Insert(DbTransaction transaction) {
			// Inserts the values currently held in this object's properties.
			this.Insert(SchoolID, Percentage, Expiry, transaction);
		}

		public void Insert() {
			this.Insert(null);
		}

		#endregion
			
		#region Update Methods

		public static void Update(string schoolID, decimal? percentage, DateTime? expiry, DbTransaction transaction) {
			// --Generated stored procedures require the Microsoft Enterprise Library.
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].PermitSetup_UPDATE";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand);

			// Fills the command's parameter collection from the procedure's definition so that the
			// values below can be set by name.
			db.DiscoverParameters(dbCommand);

			// Null arguments are sent as DBNull.Value, since a null parameter Value would not be
			// passed as SQL NULL.
			dbCommand.Parameters["@schoolID"].Value = (object)schoolID ?? DBNull.Value;
			dbCommand.Parameters["@percentage"].Value = (object)percentage ?? DBNull.Value;
			dbCommand.Parameters["@expiry"].Value = (object)expiry ?? DBNull.Value;

			if (transaction == null) {
				db.ExecuteNonQuery(dbCommand);
			}
			else {
				db.ExecuteNonQuery(dbCommand, transaction);
			}
		}

		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string schoolID, decimal? percentage, DateTime? expiry) {
			PermitSetup.Update(schoolID, percentage, expiry, null);
		}

		public static void Update(PermitSetup permitSetup) {
			permitSetup.Update();
		}

		public static void Update(PermitSetup permitSetup, DbTransaction transaction) {
			permitSetup.Update(transaction);
		}

		public void Update(DbTransaction transaction) {
			// --Generated stored procedures require the Microsoft Enterprise Library.
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].PermitSetup_UPDATE";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand);
			
			db.DiscoverParameters(dbCommand);

			// SourceColumn binds each parameter to the matching DataTable column, so UpdateDataSet
			// takes the values from the row that MapTo builds.
			dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
			dbCommand.Parameters["@percentage"].SourceColumn = "Percentage";          //@percentage is of type Decimal
			dbCommand.Parameters["@expiry"].SourceColumn = "Expiry";          //@expiry is of type DateTime

			DataSet ds = new DataSet();
			this.MapTo(ds);
			// AcceptChanges marks the new row Unchanged, and SetModified then marks it Modified.
			// UpdateDataSet therefore sends it to the update command; a row left as Added would go
			// to the insert command, which is null here.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();
			if(transaction == null) {
				// Only the update command is supplied; the insert and delete commands are null.
				db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, Microsoft.Practices.EnterpriseLibrary.Data.UpdateBehavior.Standard);
			}
			else {
				db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
			}
		}

		public void Update() {
			this.Update(null);
		}

		#endregion

		#region Delete Methods			
		[DataObjectMethod(DataObjectMethodType.Delete)]
		public static void Delete(string schoolID, DbTransaction transaction) {
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].PermitSetup_DELETE";
			// The school ID is matched to the procedure's parameter by position.
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, schoolID);
			if(transaction != null) {
				db.ExecuteNonQuery(dbCommand, transaction);
			}
			else {
				db.ExecuteNonQuery(dbCommand);
			}
		}

		[DataObjectMethod(DataObjectMethodType.Delete, true)]
		public static void Delete(string schoolID) {
			Delete(schoolID, null);
		}

		public void Delete(DbTransaction transaction) {
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].PermitSetup_DELETE";
			// Deletes using this object's current SchoolID.
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, SchoolID);
			if(transaction != null) {
				db.ExecuteNonQuery(dbCommand, transaction);
			}
			else {
				db.ExecuteNonQuery(dbCommand);
			}
		}
		public void Delete() {
			this.Delete(null);
		}
		#endregion
		
		#region Search Methods	
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static PermitSetup[] Search(string schoolID, decimal? percentage, DateTime? expiry)
		{
				// --Generated stored procedures require the Microsoft Enterprise Library.
				Database db = DatabaseFactory.CreateDatabase();
				string sqlCommand = "[velveria].PermitSetup_SEARCH";
				// All three filter values are passed through as given, including nulls; how the
				// procedure treats them is decided in the database.
				DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, schoolID, percentage, expiry);
				DataSet ds = db.ExecuteDataSet(dbCommand);
				// Renames the first result table so that MapFrom(DataSet) can find it by
				// TABLE_NAME.
				ds.Tables[0].TableName = TABLE_NAME;
				return PermitSetup.MapFrom(ds);
		}
		public static PermitSetup[] Search(PermitSetup searchObject)
		{
			// Searches using the property values of searchObject as the filters.
			return PermitSetup.Search(searchObject.SchoolID, searchObject.Percentage, searchObject.Expiry);
		}
		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static PermitSetup[] Search() {
			// Calls the search procedure with all three filters null.
			return PermitSetup.Search(null, null, null);
		}
		#endregion
	}
}
