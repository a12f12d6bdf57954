using System;
using System.Data;
using System.ComponentModel;
using System.Data.Common;
using Microsoft.Practices.EnterpriseLibrary.Data;
using System.Collections.Generic;
namespace VelveRia.Classes.Data.School {
	/// <summary>
	/// Object model for table [myfinance].[ExpenseTypes]
	/// </summary>
	[Serializable()]
	[DataObject()]
	public class ExpenseTypes {
		static readonly private string TABLE_NAME = "[myfinance].[ExpenseTypes]";
		/// <summary>
		/// Property for ExpenseTypeID
		/// </summary>
		private string _expenseTypeID;

		public string ExpenseTypeID {
			get { return _expenseTypeID; }
			set { _expenseTypeID = value; }
		}

		/// <summary>
		/// Property for SchoolID
		/// </summary>
		private string _schoolID;

		public string SchoolID {
			get { return _schoolID; }
			set { _schoolID = value; }
		}

		/// <summary>
		/// Property for ExpenseType
		/// </summary>
		private string _expenseType;

		public string ExpenseType {
			get { return _expenseType; }
			set { _expenseType = value; }
		}

		/// <summary>
		/// Builds a one-row DataSet from the properties, with columns named to match the
		/// SourceColumn mappings in Update(DbTransaction). A null property becomes DBNull.Value.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			if (ds == null) {
			    ds = new System.Data.DataSet();
			}
			if (ds.Tables["TABLE_NAME"] == null) {
			    ds.Tables.Add(TABLE_NAME);
			}
			// These names must match the SourceColumn values in Update(DbTransaction).
			ds.Tables[TABLE_NAME].Columns.Add("ExpenseTypeID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("ExpenseType", typeof(string));
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
			if (this.ExpenseTypeID != null) {
			    dr["ExpenseTypeID"] = ExpenseTypeID;
			}
			else {
			    dr["ExpenseTypeID"] = DBNull.Value;
			}
			if (this.SchoolID != null) {
			    dr["SchoolID"] = SchoolID;
			}
			else {
			    dr["SchoolID"] = DBNull.Value;
			}
			if (this.ExpenseType != null) {
			    dr["ExpenseType"] = ExpenseType;
			}
			else {
			    dr["ExpenseType"] = DBNull.Value;
			}
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}
		
		/// <summary>
		/// Copies one row into this instance, turning DBNull into null. Every column is read as a
		/// string.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
			if (dr["ExpenseTypeID"] == DBNull.Value) {
			    this.ExpenseTypeID = null;
			}
			else {
			    this.ExpenseTypeID = Convert.ToString(dr["ExpenseTypeID"]);
			}
			if (dr["SchoolID"] == DBNull.Value) {
			    this.SchoolID = null;
			}
			else {
			    this.SchoolID = Convert.ToString(dr["SchoolID"]);
			}
			if (dr["ExpenseType"] == DBNull.Value) {
			    this.ExpenseType = null;
			}
			else {
			    this.ExpenseType = Convert.ToString(dr["ExpenseType"]);
			}
		}
		
		/// <summary>
		/// Maps each row of the table named TABLE_NAME. Callers rename the result table first. An
		/// empty table gives an empty array.
		/// </summary>
		public static ExpenseTypes[] MapFrom(DataSet ds) {
			List<ExpenseTypes> list = new System.Collections.Generic.List<ExpenseTypes>();
			if (ds == null) {
			    throw new ApplicationException("Cannot map to dataset null.");
			}
			if (ds.Tables[TABLE_NAME].Rows.Count == 0) {
			    return list.ToArray();
			}
			if (ds.Tables[TABLE_NAME] == null) {
			    throw new ApplicationException("Cannot find table [myfinance].[ExpenseTypes] in DataSet.");
			}
			if (ds.Tables[TABLE_NAME].Rows.Count < 1) {
			    throw new ApplicationException("Table [myfinance].[ExpenseTypes] is empty.");
			}
			foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows) {
			    ExpenseTypes obj = new ExpenseTypes();
			    obj.MapFrom(dr);
			    list.Add(obj);
			}
			return list.ToArray();
		}

		/// <summary>
		/// The Get method receives the key values and returns the requested ExpenseTypes ([myfinance].[ExpenseTypes])
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static ExpenseTypes Get(string expenseTypeID, string schoolID) {
			// The key is the pair expenseTypeID plus schoolID. Only the first returned row is
			// mapped, and ApplicationException is thrown when none come back.
			ExpenseTypes obj = new ExpenseTypes();
			Database database = DatabaseFactory.CreateDatabase();
			String sqlCommand = "[myfinance].ExpenseTypes_SELECT";
			// The two key values bind by position. expenseTypeID must come before schoolID to
			// follow the procedure's order.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand
				, expenseTypeID
				, schoolID
				);
			
			DataSet dataSet = database.ExecuteDataSet(dbCommand);
   			if (dataSet == null || dataSet.Tables[0].Rows.Count == 0)
				throw new ApplicationException("Could not get ExpenseTypes ID:" + expenseTypeID.ToString() +  schoolID.ToString() +  " from Database.");
			// The table is renamed to match TABLE_NAME, the same step Search performs.
			dataSet.Tables[0].TableName = TABLE_NAME;
			obj.MapFrom(dataSet.Tables[0].Rows[0]);
			return obj;
		} // Get DbCommand
		
		/// <summary>
		/// The Insert method passes the given
		///  values to the database.
		/// </summary>
		public void Insert(string expenseTypeID, string schoolID, string expenseType
			, DbTransaction transaction) {

			Database database = DatabaseFactory.CreateDatabase();;
			String sqlCommand;
			sqlCommand = "[myfinance].ExpenseTypes_INSERT";
			// Positional binding: the argument order must follow the ExpenseTypes_INSERT parameter
			// list.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand
				, expenseTypeID
				, schoolID
				, expenseType
				);
			
			if (transaction == null) {
			    // The scalar result is discarded.
			    database.ExecuteScalar(dbCommand);
			}
			else {
			    database.ExecuteScalar(dbCommand
				, transaction
				);
			}
			
		} // Insert DbCommand

		/// <summary>
		/// The Insert method passes the given
		///  values to the database.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string expenseTypeID, string schoolID, string expenseType) {
		   Insert(expenseTypeID, schoolID, expenseType
				, null);
 		} // Insert DbCommand

		/// <summary>
		/// The Insert method inserts the values of the properties
		/// of the calling instance into the database.
		/// </summary>
		public void Insert(DbTransaction transaction) {
		   	// Inserts the current property values as the new row.
		   	Insert(ExpenseTypeID, SchoolID, ExpenseType
				, transaction);
		} // Insert DbCommand

		/// <summary>
		/// The Insert method inserts the values of the properties
		/// of the calling instance into the database.
		/// </summary>
		public void Insert() {
		   	Insert(null);
		} // Insert()
		
		/// <summary>
		/// The Update method connects to the database and
		///  modifies an existing row using the values
		///  passed as parameters.
		/// </summary>
		public static void Update(string expenseTypeID, string schoolID, string expenseType
			, DbTransaction transaction) {
			Database database = DatabaseFactory.CreateDatabase();
			String sqlCommand = "[myfinance].ExpenseTypes_UPDATE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
			// Parameters are looked up by name after discovery, so each "@name" below must exist
			// in the procedure.
			database.DiscoverParameters(dbCommand);
			// Populate the command's parameters
			dbCommand.Parameters["@expenseTypeID"].Value = expenseTypeID;
			dbCommand.Parameters["@schoolID"].Value = schoolID;
			dbCommand.Parameters["@expenseType"].Value = (object)expenseType ?? DBNull.Value;
			if (transaction == null) {
			    database.ExecuteNonQuery(dbCommand);
			}
			else {
			    database.ExecuteNonQuery(dbCommand, transaction);
			}
		} // Update(DbTransaction)

		/// <summary>
		/// The Update method connects to the database and
		///  modifies an existing row using the values
		///  passed as parameters.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string expenseTypeID, string schoolID, string expenseType) {
			Update(expenseTypeID, schoolID, expenseType
				, null);
		} // Update()

		/// <summary>
		/// Update the object passed as an argument
		/// </summary>
		public static void Update(ExpenseTypes expenseTypes) {
			// A null expenseTypes throws NullReferenceException before any database call.
			expenseTypes.Update();
		} // Update(ExpenseTypes expenseTypes)
		
		public static void Update(ExpenseTypes expenseTypes
			, DbTransaction transaction) {
			expenseTypes.Update(transaction);
		} // Update(ExpenseTypes expenseTypes)		

		/// <summary>
		/// The Update method connects to the database and
		///  modifies an existing row using the properties
		///  of the calling instance.
		/// </summary>
		public void Update(DbTransaction transaction) {
			// Create an instance of the Database object
			// logical Database name comes from configuration
			Database database = DatabaseFactory.CreateDatabase();
			String sqlCommand = "[myfinance].ExpenseTypes_UPDATE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
			// Discovery supplies the named parameters, which SourceColumn then binds to the
			// DataTable columns from MapTo.
			database.DiscoverParameters(dbCommand);
			// Populate the parameters collection from the object
			// being persisted.
			dbCommand.Parameters["@expenseTypeID"].SourceColumn = "ExpenseTypeID";
			dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
			dbCommand.Parameters["@expenseType"].SourceColumn = "ExpenseType";
			// Insert corresponding row in DataTable and mark as changed.
			DataSet ds = new DataSet();
			MapTo(ds);
			// AcceptChanges followed by SetModified moves the row from Added to Modified. This
			// makes UpdateDataSet run only the update command, since the insert and delete
			// commands are null.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();
			// persist the data.
			if (transaction == null) {
			    // With one row, UpdateBehavior.Standard means any failure surfaces as an exception
			    // from this call.
			    database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
			}
			else {
			    database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
			}			
		} // Update(DbTransaction)

		/// <summary>
		/// The Update method connects to the database and
		///  modifies an existing row using the properties
		///  of the calling instance.
		/// </summary>
		public void Update() {
			// The cast selects this overload over the static Update(ExpenseTypes), which a bare
			// null would make ambiguous.
			Update((DbTransaction)null);
		} // Update()

		/// <summary>
		/// The Delete method requires the row's key values be passed
		/// as parameters. The stored procedure [myfinance].ExpenseTypes_DELETE
		/// deletes the ExpenseTypes row whose key values
		/// are passed as parameters.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string expenseTypeID, string schoolID
			, DbTransaction transaction) {
			Database database = DatabaseFactory.CreateDatabase();
			
			// Retrieve the delete command
			String sqlCommand = "[myfinance].ExpenseTypes_DELETE";
			// Both key parts are needed to identify a row. They bind by position in the
			// procedure's order.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand
				, expenseTypeID
				, schoolID
				);
			
			if (transaction != null) {
				database.ExecuteNonQuery(dbCommand, transaction);
			}
			else {
				database.ExecuteNonQuery(dbCommand);
			}
		} // Delete DbCommand

		/// <summary>
		/// The Delete method requires the row's key values be passed
		/// as parameters. The stored procedure [myfinance].ExpenseTypes_DELETE
		/// deletes the ExpenseTypes row whose key values
		/// are passed as parameters.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Delete, true)]
		public static void Delete(string expenseTypeID, string schoolID
			) {
		   	Delete(expenseTypeID, schoolID
				, null);
 		} // Delete DbCommand

		/// <summary>
		/// This method deletes the row represented by its calling instance.
		/// </summary>
		public void Delete(DbTransaction transaction) {
			Database database = DatabaseFactory.CreateDatabase();
			
			// Retrieve the Delete command
			String sqlCommand = "[myfinance].ExpenseTypes_DELETE";
			// Deletes by the instance's key pair; ExpenseType itself is not sent.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand
				, this.ExpenseTypeID
				, this.SchoolID
				);
			
			if (transaction != null) {
				database.ExecuteNonQuery(dbCommand, transaction);
			}
			else {
				database.ExecuteNonQuery(dbCommand);
			}
		} // DeletedbCommand

		/// <summary>
		/// This method deletes the row represented by its calling instance.
		/// </summary>
		public void Delete() {
			this.Delete(null);
		} // Delete()

		/// <summary>
		/// Search is a method that will take in as parameters
		/// those values on which you want to do a LIKE comparison
		///  against, and pass it to the [myfinance].ExpenseTypes_SEARCH
		/// search procedure. It returns the matching records
		/// as an array of ExpenseTypes objects.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static ExpenseTypes[] Search(string expenseTypeID, string schoolID, string expenseType) {
			// Create an instance of the Database object
			// logical Database name comes from the configuration
			Database database = DatabaseFactory.CreateDatabase();;
			// Retrieve the SELECT command, which is
			// the stored procedure ExpenseTypes_SEARCH
			String sqlCommand = "[myfinance].ExpenseTypes_SEARCH";
			// Arguments bind by position in the order the ExpenseTypes_SEARCH procedure declares
			// them.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand
				, expenseTypeID
				, schoolID
				, expenseType
				);
			
			DataSet dataSet;
			dataSet = database.ExecuteDataSet(dbCommand);
			// Map the rows to typed objects
			dataSet.Tables[0].TableName = TABLE_NAME;
			return MapFrom(dataSet);
		} // Search DbCommand

		public static ExpenseTypes[] Search(ExpenseTypes searchObject) {
			return Search(searchObject.ExpenseTypeID, searchObject.SchoolID, searchObject.ExpenseType);
		} // Search(ExpenseTypes searchObject)

		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static ExpenseTypes[] Search() {
			// All criteria are null, so the result is whatever the procedure returns for all-null
			// arguments.
			return Search(null, null, null);
		} // Search() no parameters
	} // class ExpenseTypes
} // namespace VelveRia.Classes.Data.School
