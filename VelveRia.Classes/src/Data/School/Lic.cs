using System;
using System.Data;
using System.ComponentModel;
using System.Data.Common;
using Microsoft.Practices.EnterpriseLibrary.Data;
using System.Collections.Generic;
namespace VelveRia.Classes.Data.School {
	/// <summary>
	/// Object model for table [velveria].[Lic]
	/// </summary>
	[Serializable()]
	[DataObject()]
	public class Lic {
		static readonly private string TABLE_NAME = "[velveria].[Lic]";
		/// <summary>
		/// Property for Id
		/// </summary>
		private int? _id;

		public int? Id {
			get { return _id; }
			set { _id = value; }
		}

		/// <summary>
		/// Property for RegName
		/// </summary>
		private string _regName;

		public string RegName {
			get { return _regName; }
			set { _regName = value; }
		}

		/// <summary>
		/// Property for LicType
		/// </summary>
		private string _licType;

		public string LicType {
			get { return _licType; }
			set { _licType = value; }
		}

		/// <summary>
		/// Property for TimeType
		/// </summary>
		private string _timeType;

		public string TimeType {
			get { return _timeType; }
			set { _timeType = value; }
		}

		/// <summary>
		/// Property for Time
		/// </summary>
		private int? _time;

		public int? Time {
			get { return _time; }
			set { _time = value; }
		}

		/// <summary>
		/// Property for TImpData
		/// </summary>
		private string _tImpData;

		public string TImpData {
			get { return _tImpData; }
			set { _tImpData = value; }
		}

		/// <summary>
		/// Property for FSetData
		/// </summary>
		private string _fSetData;

		public string FSetData {
			get { return _fSetData; }
			set { _fSetData = value; }
		}

		/// <summary>
		/// Builds a one-row DataSet from the properties, with columns named to match the
		/// SourceColumn mappings in Update(DbTransaction). Each null property is stored as
		/// DBNull.Value so the row carries a database null.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			if (ds == null) {
			    ds = new System.Data.DataSet();
			}
			if (ds.Tables["TABLE_NAME"] == null) {
			    ds.Tables.Add(TABLE_NAME);
			}
			// The column names must match the SourceColumn values set in Update(DbTransaction); a
			// renamed column leaves its procedure parameter unbound.
			ds.Tables[TABLE_NAME].Columns.Add("ID", typeof(int));
			ds.Tables[TABLE_NAME].Columns.Add("RegName", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("LicType", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("timeType", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("time", typeof(int));
			ds.Tables[TABLE_NAME].Columns.Add("tImpData", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("fSetData", typeof(string));
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
			if (this.Id.HasValue) {
			    dr["ID"] = Id;
			}
			else {
			    dr["ID"] = DBNull.Value;
			}
			if (this.RegName != null) {
			    dr["RegName"] = RegName;
			}
			else {
			    dr["RegName"] = DBNull.Value;
			}
			if (this.LicType != null) {
			    dr["LicType"] = LicType;
			}
			else {
			    dr["LicType"] = DBNull.Value;
			}
			if (this.TimeType != null) {
			    dr["timeType"] = TimeType;
			}
			else {
			    dr["timeType"] = DBNull.Value;
			}
			if (this.Time.HasValue) {
			    dr["time"] = Time;
			}
			else {
			    dr["time"] = DBNull.Value;
			}
			if (this.TImpData != null) {
			    dr["tImpData"] = TImpData;
			}
			else {
			    dr["tImpData"] = DBNull.Value;
			}
			if (this.FSetData != null) {
			    dr["fSetData"] = FSetData;
			}
			else {
			    dr["fSetData"] = DBNull.Value;
			}
			// The row is added in the Added state; Update(DbTransaction) relies on this being the
			// only row, because it reads Tables[0].Rows[0].
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}
		
		/// <summary>
		/// Copies one row into this instance. DBNull becomes null. Convert.ToInt32 throws for a
		/// value that cannot convert to an int or lies outside the int range.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
			if (dr["ID"] == DBNull.Value) {
			    this.Id = null;
			}
			else {
			    this.Id = Convert.ToInt32(dr["ID"]);
			}
			if (dr["RegName"] == DBNull.Value) {
			    this.RegName = null;
			}
			else {
			    this.RegName = Convert.ToString(dr["RegName"]);
			}
			if (dr["LicType"] == DBNull.Value) {
			    this.LicType = null;
			}
			else {
			    this.LicType = Convert.ToString(dr["LicType"]);
			}
			if (dr["timeType"] == DBNull.Value) {
			    this.TimeType = null;
			}
			else {
			    this.TimeType = Convert.ToString(dr["timeType"]);
			}
			if (dr["time"] == DBNull.Value) {
			    this.Time = null;
			}
			else {
			    this.Time = Convert.ToInt32(dr["time"]);
			}
			if (dr["tImpData"] == DBNull.Value) {
			    this.TImpData = null;
			}
			else {
			    this.TImpData = Convert.ToString(dr["tImpData"]);
			}
			if (dr["fSetData"] == DBNull.Value) {
			    this.FSetData = null;
			}
			else {
			    this.FSetData = Convert.ToString(dr["fSetData"]);
			}
		}
		
		/// <summary>
		/// Maps every row of the table named TABLE_NAME into a new Lic. Callers must rename the
		/// result table to TABLE_NAME first, as Search does. No rows yields an empty array rather
		/// than an exception.
		/// </summary>
		public static Lic[] MapFrom(DataSet ds) {
			List<Lic> list = new System.Collections.Generic.List<Lic>();
			if (ds == null) {
			    throw new ApplicationException("Cannot map to dataset null.");
			}
			if (ds.Tables[TABLE_NAME].Rows.Count == 0) {
			    return list.ToArray();
			}
			if (ds.Tables[TABLE_NAME] == null) {
			    throw new ApplicationException("Cannot find table [velveria].[Lic] in DataSet.");
			}
			if (ds.Tables[TABLE_NAME].Rows.Count < 1) {
			    throw new ApplicationException("Table [velveria].[Lic] is empty.");
			}
			foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows) {
			    Lic obj = new Lic();
			    obj.MapFrom(dr);
			    list.Add(obj);
			}
			return list.ToArray();
		}

		/// <summary>
		/// The Get method receives an Int parameter and returns the requested Lic ([velveria].[Lic])
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static Lic Get(int id) {
			// Get returns only the first row the procedure yields. It throws ApplicationException
			// when the procedure yields no rows.
			Lic obj = new Lic();
			Database database = DatabaseFactory.CreateDatabase();
			String sqlCommand = "[velveria].Lic_SELECT";
			// The values bind by position to the procedure's parameters. Their order must follow
			// the procedure's parameter list.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand
				, id
				);
			
			DataSet dataSet = database.ExecuteDataSet(dbCommand);
   			if (dataSet == null || dataSet.Tables[0].Rows.Count == 0)
				throw new ApplicationException("Could not get Lic ID:" + id.ToString() +  " from Database.");
			// The table is renamed to match TABLE_NAME, the same step Search performs before
			// mapping.
			dataSet.Tables[0].TableName = TABLE_NAME;
			obj.MapFrom(dataSet.Tables[0].Rows[0]);
			return obj;
		} // Get DbCommand
		
		/// <summary>
		/// The Insert method passes the given
		///  values to the database.
		/// </summary>
		public void Insert(int? id, string regName, string licType, string timeType, int? time, string tImpData, string fSetData
			, DbTransaction transaction) {

			Database database = DatabaseFactory.CreateDatabase();;
			String sqlCommand;
			sqlCommand = "[velveria].Lic_INSERT";
			// Positional binding again: the arguments must stay in the order the Lic_INSERT
			// procedure declares its parameters.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand
				, id
				, regName
				, licType
				, timeType
				, time
				, tImpData
				, fSetData
				);
			
			if (transaction == null) {
			    // The scalar result is not read, so the procedure's return value, if any, is
			    // dropped.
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
		public void Insert(int? id, string regName, string licType, string timeType, int? time, string tImpData, string fSetData) {
		   // A null transaction makes the insert run on its own connection, outside any
		   // transaction.
		   Insert(id, regName, licType, timeType, time, tImpData, fSetData
				, null);
 		} // Insert DbCommand

		/// <summary>
		/// The Insert method inserts the values of the properties
		/// of the calling instance into the database.
		/// </summary>
		public void Insert(DbTransaction transaction) {
		   	// Inserts the current property values, Id included, exactly as they are set on the
		   	// instance.
		   	Insert(Id, RegName, LicType, TimeType, Time, TImpData, FSetData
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
		public static void Update(int? id, string regName, string licType, string timeType, int? time, string tImpData, string fSetData
			, DbTransaction transaction) {
			Database database = DatabaseFactory.CreateDatabase();
			String sqlCommand = "[velveria].Lic_UPDATE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
			// Parameters are discovered by name from the procedure, so each "@name" lookup below
			// throws if the procedure lacks that parameter.
			database.DiscoverParameters(dbCommand);
			// Populate the command's parameters
			dbCommand.Parameters["@id"].Value = id;
			dbCommand.Parameters["@regName"].Value = regName;
			dbCommand.Parameters["@licType"].Value = licType;
			dbCommand.Parameters["@timeType"].Value = timeType;
			dbCommand.Parameters["@time"].Value = time;
			dbCommand.Parameters["@tImpData"].Value = tImpData;
			dbCommand.Parameters["@fSetData"].Value = fSetData;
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
		public static void Update(int? id, string regName, string licType, string timeType, int? time, string tImpData, string fSetData) {
			Update(id, regName, licType, timeType, time, tImpData, fSetData
				, null);
		} // Update()

		/// <summary>
		/// Update the object passed as an argument
		/// </summary>
		public static void Update(Lic lic) {
			// A null lic throws NullReferenceException here, before any database call.
			lic.Update();
		} // Update(Lic lic)
		
		public static void Update(Lic lic
			, DbTransaction transaction) {
			lic.Update(transaction);
		} // Update(Lic lic)		

		/// <summary>
		/// The Update method connects to the database and
		///  modifies an existing row using the properties
		///  of the calling instance.
		/// </summary>
		public void Update(DbTransaction transaction) {
			// Create an instance of the Database object
			// logical Database name comes from configuration
			Database database = DatabaseFactory.CreateDatabase();
			String sqlCommand = "[velveria].Lic_UPDATE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
			// Discovery gives the named parameters; SourceColumn then binds each one to a column
			// of the DataTable built by MapTo.
			database.DiscoverParameters(dbCommand);
			// Populate the parameters collection from the object
			// being persisted.
			dbCommand.Parameters["@id"].SourceColumn = "ID";
			dbCommand.Parameters["@regName"].SourceColumn = "RegName";
			dbCommand.Parameters["@licType"].SourceColumn = "LicType";
			dbCommand.Parameters["@timeType"].SourceColumn = "timeType";
			dbCommand.Parameters["@time"].SourceColumn = "time";
			dbCommand.Parameters["@tImpData"].SourceColumn = "tImpData";
			dbCommand.Parameters["@fSetData"].SourceColumn = "fSetData";
			// Insert corresponding row in DataTable and mark as changed.
			DataSet ds = new DataSet();
			// MapTo adds the row in the Added state.
			MapTo(ds);
			// AcceptChanges marks the row Unchanged. SetModified then marks it Modified, so
			// UpdateDataSet sends it through the update command. The insert and delete commands
			// passed are null, so only the update command runs.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();
			// persist the data.
			if (transaction == null) {
			    // UpdateBehavior.Standard stops at the first failing row. With one row, that means
			    // the call throws on failure.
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
			// The cast picks this overload over the static Update(Lic); a bare null would be
			// ambiguous.
			Update((DbTransaction)null);
		} // Update()

		/// <summary>
		/// The Delete method requires the row's key values be passed
		/// as parameters. The stored procedure [velveria].Lic_DELETE
		/// deletes the Lic row whose key values
		/// are passed as parameters.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(int? id
			, DbTransaction transaction) {
			Database database = DatabaseFactory.CreateDatabase();
			
			// Retrieve the delete command
			String sqlCommand = "[velveria].Lic_DELETE";
			// The id binds by position as the procedure's only argument. A null id is passed
			// through unchanged.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand
				, id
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
		/// as parameters. The stored procedure [velveria].Lic_DELETE
		/// deletes the Lic row whose key values
		/// are passed as parameters.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Delete, true)]
		public static void Delete(int? id
			) {
		   	Delete(id
				, null);
 		} // Delete DbCommand

		/// <summary>
		/// This method deletes the row represented by its calling instance.
		/// </summary>
		public void Delete(DbTransaction transaction) {
			Database database = DatabaseFactory.CreateDatabase();
			
			// Retrieve the Delete command
			String sqlCommand = "[velveria].Lic_DELETE";
			// Deletes by the current Id only; the other properties play no part.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand
				, this.Id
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
		///  against, and pass it to the [velveria].Lic_SEARCH
		/// search procedure. It returns the matching records
		/// as an array of Lic objects.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static Lic[] Search(int? id, string regName, string licType, string timeType, int? time, string tImpData, string fSetData) {
			// Create an instance of the Database object
			// logical Database name comes from the configuration
			Database database = DatabaseFactory.CreateDatabase();;
			// Retrieve the SELECT command, which is
			// the stored procedure Lic_SEARCH
			String sqlCommand = "[velveria].Lic_SEARCH";
			// Arguments bind by position in the order the Lic_SEARCH procedure declares them. The
			// matching rules live in the procedure.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand
				, id
				, regName
				, licType
				, timeType
				, time
				, tImpData
				, fSetData
				);
			
			DataSet dataSet;
			dataSet = database.ExecuteDataSet(dbCommand);
			// Map the rows to typed objects
			dataSet.Tables[0].TableName = TABLE_NAME;
			return MapFrom(dataSet);
		} // Search DbCommand

		public static Lic[] Search(Lic searchObject) {
			// A null searchObject throws NullReferenceException.
			return Search(searchObject.Id, searchObject.RegName, searchObject.LicType, searchObject.TimeType, searchObject.Time, searchObject.TImpData, searchObject.FSetData);
		} // Search(Lic searchObject)

		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static Lic[] Search() {
			// Every criterion is passed as null, so the result is whatever the procedure returns
			// for all-null arguments.
			return Search(null, null, null, null, null, null, null);
		} // Search() no parameters
	} // class Lic
} // namespace VelveRia.Classes.Data.School
