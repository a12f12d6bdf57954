/*
 * Maps one library copy record, keyed by barcode, between object properties, ADO.NET DataRows and
 * the [iLibrary] BiblioCopy stored procedures through Enterprise Library's Database. Reads go from
 * Get or Search to ExecuteDataSet, then the result table is renamed to TABLE_NAME and MapFrom
 * turns each row into a new instance. Writes take either explicit arguments or the instance's own
 * properties. The overloads without a transaction pass null to the versions that take a
 * DbTransaction, where null means the command runs on its own. Update on an instance instead goes
 * through MapTo and a DataSet update, so it depends on MapTo's column names matching the
 * SourceColumn bindings.
 */
using System;
using System.Data;
using System.Data.Common;
using System.Data.SqlClient;
using System.ComponentModel;
using System.Collections.Generic;
using Microsoft.Practices.EnterpriseLibrary.Data;
using VelveRia.Classes.Data;

namespace VelveRia.Classes.Data.Library {
	/// <summary>
	/// DataObject marks the class, and the DataObjectMethod attributes below mark its methods, so
	/// design-time data source tools can offer them as select, insert, update and delete methods.
	/// </summary>
	[Serializable()]
	[DataObject()]
	public class BiblioCopy {
		/// <summary>
		/// Every value field is a string or a Nullable&lt;T&gt;, so null can stand for a database
		/// NULL; MapTo and MapFrom translate null to and from DBNull.Value.
		/// </summary>
		string _barcodeNm;
		string _bibID;
		int? _copyID;
		DateTime? _createDate;
		string _copyDesc;
		string _statusCode;
		DateTime? _statusBeginDate;
		DateTime? _dueBackDate;
		string _memberID;
		int? _renewalCount;

		/// <summary>
		/// 條碼號碼
		/// </summary>
		public string BarcodeNm {
			get { return _barcodeNm; }
			set { _barcodeNm = value; }
		}

		/// <summary>
		/// 書目檔號碼
		/// </summary>
		public string BibID {
			get { return _bibID; }
			set { _bibID = value; }
		}

		/// <summary>
		/// 冊次
		/// </summary>
		public int? CopyID {
			get { return _copyID; }
			set { _copyID = value; }
		}

		/// <summary>
		/// 建檔日期
		/// </summary>
		public DateTime? CreateDate {
			get { return _createDate; }
			set { _createDate = value; }
		}

		/// <summary>
		/// 典藏地
		/// </summary>
		public string CopyDesc {
			get { return _copyDesc; }
			set { _copyDesc = value; }
		}

		public string StatusCode {
			get { return _statusCode; }
			set { _statusCode = value; }
		}

		public DateTime? StatusBeginDate {
			get { return _statusBeginDate; }
			set { _statusBeginDate = value; }
		}

		public DateTime? DueBackDate {
			get { return _dueBackDate; }
			set { _dueBackDate = value; }
		}

		public string MemberID {
			get { return _memberID; }
			set { _memberID = value; }
		}

		public int? RenewalCount {
			get { return _renewalCount; }
			set { _renewalCount = value; }
		}

		/// <summary>
		/// Appends this instance as one new row to the TABLE_NAME table, first adding the ten typed
		/// columns whose names the SourceColumn bindings in Update(DbTransaction) rely on.
		/// Columns.Add throws DuplicateNameException if a column already exists, so pass a DataSet
		/// that does not yet hold these columns, as Update does with a fresh one.
		/// </summary>
		protected void MapTo(DataSet ds) {
			DataRow dr;
			if(ds == null) {
				ds = new DataSet();
			}
			if(ds.Tables["TABLE_NAME"] == null) {
				ds.Tables.Add(TABLE_NAME);
			}
			ds.Tables[TABLE_NAME].Columns.Add("BarcodeNm", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("BibID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("CopyID", typeof(int));
			ds.Tables[TABLE_NAME].Columns.Add("CreateDate", typeof(DateTime));
			ds.Tables[TABLE_NAME].Columns.Add("CopyDesc", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("StatusCode", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("StatusBeginDate", typeof(DateTime));
			ds.Tables[TABLE_NAME].Columns.Add("DueBackDate", typeof(DateTime));
			ds.Tables[TABLE_NAME].Columns.Add("MemberID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("RenewalCount", typeof(int));
			dr = ds.Tables[TABLE_NAME].NewRow();
			// Null properties are written as DBNull.Value, the marker a DataRow uses for a missing
			// value.
			if(BarcodeNm == null) {
				dr["BarcodeNm"] = DBNull.Value;
			} else {
				dr["BarcodeNm"] = BarcodeNm;
			}
			if(BibID == null) {
				dr["BibID"] = DBNull.Value;
			} else {
				dr["BibID"] = BibID;
			}
			if(CopyID == null) {
				dr["CopyID"] = DBNull.Value;
			} else {
				dr["CopyID"] = CopyID;
			}
			if(CreateDate == null) {
				dr["CreateDate"] = DBNull.Value;
			} else {
				dr["CreateDate"] = CreateDate;
			}
			if(CopyDesc == null) {
				dr["CopyDesc"] = DBNull.Value;
			} else {
				dr["CopyDesc"] = CopyDesc;
			}
			if(StatusCode == null) {
				dr["StatusCode"] = DBNull.Value;
			} else {
				dr["StatusCode"] = StatusCode;
			}
			if(StatusBeginDate == null) {
				dr["StatusBeginDate"] = DBNull.Value;
			} else {
				dr["StatusBeginDate"] = StatusBeginDate;
			}
			if(DueBackDate == null) {
				dr["DueBackDate"] = DBNull.Value;
			} else {
				dr["DueBackDate"] = DueBackDate;
			}
			if(MemberID == null) {
				dr["MemberID"] = DBNull.Value;
			} else {
				dr["MemberID"] = MemberID;
			}
			if(RenewalCount == null) {
				dr["RenewalCount"] = DBNull.Value;
			} else {
				dr["RenewalCount"] = RenewalCount;
			}
			// The row enters the table in Added state; Update(DbTransaction) depends on this when
			// it calls AcceptChanges.
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}

		/// <summary>
		/// Overwrites every property from the row, so the row must carry all ten columns by these
		/// names or the indexer throws ArgumentException. DBNull becomes null and other values go
		/// through Convert, so a CopyID stored as decimal 3 or string "3" reads back as 3.
		/// </summary>
		protected void MapFrom(DataRow dr) {
			if(dr["BarcodeNm"] == System.DBNull.Value) {
				BarcodeNm = null;
			} else {
				BarcodeNm = System.Convert.ToString(dr["BarcodeNm"]);
			}
			if(dr["BibID"] == System.DBNull.Value) {
				BibID = null;
			} else {
				BibID = System.Convert.ToString(dr["BibID"]);
			}
			if(dr["CopyID"] == System.DBNull.Value) {
				CopyID = null;
			} else {
				CopyID = System.Convert.ToInt32(dr["CopyID"]);
			}
			if(dr["CreateDate"] == System.DBNull.Value) {
				CreateDate = null;
			} else {
				CreateDate = System.Convert.ToDateTime(dr["CreateDate"]);
			}
			if(dr["CopyDesc"] == System.DBNull.Value) {
				CopyDesc = null;
			} else {
				CopyDesc = System.Convert.ToString(dr["CopyDesc"]);
			}
			if(dr["StatusCode"] == System.DBNull.Value) {
				StatusCode = null;
			} else {
				StatusCode = System.Convert.ToString(dr["StatusCode"]);
			}
			if(dr["StatusBeginDate"] == System.DBNull.Value) {
				StatusBeginDate = null;
			} else {
				StatusBeginDate = System.Convert.ToDateTime(dr["StatusBeginDate"]);
			}
			if(dr["DueBackDate"] == System.DBNull.Value) {
				DueBackDate = null;
			} else {
				DueBackDate = System.Convert.ToDateTime(dr["DueBackDate"]);
			}
			if(dr["MemberID"] == System.DBNull.Value) {
				MemberID = null;
			} else {
				MemberID = System.Convert.ToString(dr["MemberID"]);
			}
			if(dr["RenewalCount"] == System.DBNull.Value) {
				RenewalCount = null;
			} else {
				RenewalCount = System.Convert.ToInt32(dr["RenewalCount"]);
			}
		}

		/// <summary>
		/// Builds one new BiblioCopy per row of the TABLE_NAME table, in row order. A null DataSet
		/// throws ApplicationException, and a table with zero rows gives an empty array, so a
		/// search matching nothing yields BiblioCopy[0] rather than an exception.
		/// </summary>
		public static BiblioCopy[] MapFrom(DataSet ds) {
			List<BiblioCopy> list = new List<BiblioCopy>();
			DataRow dr;
			BiblioCopy biblioCopy;
			if(ds == null) {
				throw new ApplicationException("Cannot map to dataset null.");
			}
			if(ds.Tables[TABLE_NAME].Rows.Count == 0) {
				return list.ToArray();
			}
			if(ds.Tables[TABLE_NAME] == null) {
				throw new ApplicationException("Cannot find table [iLibrary].[BiblioCopy] in DataSet.");
			}
			if(ds.Tables[TABLE_NAME].Rows.Count < 1) {
				throw new ApplicationException("Table [iLibrary].[BiblioCopy] is empty.");
			}
			foreach(DataRow searchObjectRow in ds.Tables[TABLE_NAME].Rows) {
				dr = searchObjectRow as DataRow;
				biblioCopy = new BiblioCopy();
				biblioCopy.MapFrom(dr);
				list.Add(biblioCopy);
			}
			return list.ToArray();
		}

		/// <summary>
		/// Loads one copy by barcode, passed as the procedure's only positional value. Zero rows
		/// throws ApplicationException, and if several rows come back only the first is mapped.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static BiblioCopy Get(string barcodeNm) {
			BiblioCopy biblioCopy = new BiblioCopy();
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[iLibrary].BiblioCopy_SELECT";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, barcodeNm);
			DataSet ds = db.ExecuteDataSet(dbCommand);
			if(ds == null || ds.Tables[0].Rows.Count == 0) {
				throw new ApplicationException("Could not get BiblioCopy ID:" + barcodeNm.ToString() + " from Database.");
			}
			ds.Tables[0].TableName = TABLE_NAME;
			biblioCopy.MapFrom(ds.Tables[0].Rows[0]);
			return biblioCopy;
		}

		/// <summary>
		/// Runs BiblioCopy_INSERT with the given values. A null transaction runs the command on its
		/// own connection; otherwise the command joins the caller's transaction. The ExecuteScalar
		/// result is discarded, so nothing the procedure returns is kept on this instance.
		/// </summary>
		public void Insert(string barcodeNm, string bibID, int? copyID, DateTime? createDate, string copyDesc, string statusCode, DateTime? statusBeginDate, DateTime? dueBackDate, string memberID, int? renewalCount, DbTransaction transaction) {
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[iLibrary].BiblioCopy_INSERT";
			// GetStoredProcCommand with values discovers the procedure's parameters and assigns
			// the values by position, so this argument order must follow the procedure's parameter
			// order.
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, barcodeNm, bibID, copyID, createDate, copyDesc, statusCode, statusBeginDate, dueBackDate, memberID, renewalCount);
			if(transaction == null) {
				db.ExecuteScalar(dbCommand);
			} else {
				db.ExecuteScalar(dbCommand, transaction);
			}
		}

		/// <summary>
		/// Inserts a record into the database.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string barcodeNm, string bibID, int? copyID, DateTime? createDate, string copyDesc, string statusCode, DateTime? statusBeginDate, DateTime? dueBackDate, string memberID, int? renewalCount) {
			Insert(barcodeNm, bibID, copyID, createDate, copyDesc, statusCode, statusBeginDate, dueBackDate, memberID, renewalCount, null);
		}

		/// <summary>
		/// Inserts the current property values, so set BarcodeNm and the rest before calling.
		/// </summary>
		public void Insert(DbTransaction transaction) {
			Insert(BarcodeNm, BibID, CopyID, CreateDate, CopyDesc, StatusCode, StatusBeginDate, DueBackDate, MemberID, RenewalCount, transaction);
		}

		public void Insert() {
			Insert(null);
		}

		/// <summary>
		/// Unlike Insert, binds values by parameter name after DiscoverParameters, so each name
		/// below must match a procedure parameter exactly or the Parameters indexer throws.
		/// </summary>
		public static void Update(string barcodeNm, string bibID, int? copyID, DateTime? createDate, string copyDesc, string statusCode, DateTime? statusBeginDate, DateTime? dueBackDate, string memberID, int? renewalCount, DbTransaction transaction) {
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[iLibrary].BiblioCopy_UPDATE";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand);
			db.DiscoverParameters(dbCommand);
			// The cast to object lets ?? work. A null string, or an int? without a value, boxes to
			// null and is replaced by DBNull.Value, which ADO.NET sends as SQL NULL. For example,
			// renewalCount null gives DBNull, while renewalCount 2 gives a boxed 2.
			dbCommand.Parameters["@barcodeNm"].Value = (object)barcodeNm ?? DBNull.Value;
			dbCommand.Parameters["@bibID"].Value = (object)bibID ?? DBNull.Value;
			dbCommand.Parameters["@copyID"].Value = (object)copyID ?? DBNull.Value;
			dbCommand.Parameters["@createDate"].Value = (object)createDate ?? DBNull.Value;
			dbCommand.Parameters["@copyDesc"].Value = (object)copyDesc ?? DBNull.Value;
			dbCommand.Parameters["@statusCode"].Value = (object)statusCode ?? DBNull.Value;
			dbCommand.Parameters["@statusBeginDate"].Value = (object)statusBeginDate ?? DBNull.Value;
			dbCommand.Parameters["@dueBackDate"].Value = (object)dueBackDate ?? DBNull.Value;
			dbCommand.Parameters["@memberID"].Value = (object)memberID ?? DBNull.Value;
			dbCommand.Parameters["@renewalCount"].Value = (object)renewalCount ?? DBNull.Value;
			if(transaction == null) {
				db.ExecuteNonQuery(dbCommand);
			} else {
				db.ExecuteNonQuery(dbCommand, transaction);
			}
		}

		/// <summary>
		/// Updates a record in the database.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string barcodeNm, string bibID, int? copyID, DateTime? createDate, string copyDesc, string statusCode, DateTime? statusBeginDate, DateTime? dueBackDate, string memberID, int? renewalCount) {
			Update(barcodeNm, bibID, copyID, createDate, copyDesc, statusCode, statusBeginDate, dueBackDate, memberID, renewalCount, null);
		}

		/// <summary>
		/// Delegates to the instance Update path; a null biblioCopy throws NullReferenceException
		/// here.
		/// </summary>
		public static void Update(BiblioCopy biblioCopy) {
			biblioCopy.Update();
		}

		public static void Update(BiblioCopy biblioCopy, DbTransaction transaction) {
			biblioCopy.Update(transaction);
		}

		/// <summary>
		/// Sends this instance through a DataSet update rather than setting parameter values. Each
		/// parameter is bound by SourceColumn to a column that MapTo creates, and the adapter
		/// copies the row's values into the parameters.
		/// </summary>
		public void Update(DbTransaction transaction) {
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[iLibrary].BiblioCopy_UPDATE";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand);
			db.DiscoverParameters(dbCommand);
			dbCommand.Parameters["@barcodeNm"].SourceColumn = "BarcodeNm";
			dbCommand.Parameters["@bibID"].SourceColumn = "BibID";
			dbCommand.Parameters["@copyID"].SourceColumn = "CopyID";
			dbCommand.Parameters["@createDate"].SourceColumn = "CreateDate";
			dbCommand.Parameters["@copyDesc"].SourceColumn = "CopyDesc";
			dbCommand.Parameters["@statusCode"].SourceColumn = "StatusCode";
			dbCommand.Parameters["@statusBeginDate"].SourceColumn = "StatusBeginDate";
			dbCommand.Parameters["@dueBackDate"].SourceColumn = "DueBackDate";
			dbCommand.Parameters["@memberID"].SourceColumn = "MemberID";
			dbCommand.Parameters["@renewalCount"].SourceColumn = "RenewalCount";
			// MapTo adds the row in Added state. AcceptChanges makes it Unchanged, which
			// SetModified requires because it throws on an Added row. The row then counts as
			// Modified, so UpdateDataSet runs dbCommand as its update command. Without these two
			// calls, the Added row would be routed to the insert command, which is null here.
			DataSet ds = new DataSet();
			this.MapTo(ds);
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();
			if(transaction == null) {
				// This table name matches TABLE_NAME, the table MapTo filled. The null insert and
				// delete commands go unused because the only row is Modified.
				db.UpdateDataSet(ds, "[iLibrary].[BiblioCopy]", null, dbCommand, null, UpdateBehavior.Standard);
			} else {
				db.UpdateDataSet(ds, "[iLibrary].[BiblioCopy]", null, dbCommand, null, transaction);
			}
		}

		public void Update() {
			Update((DbTransaction)null);
		}

		/// <summary>
		/// Deletes a record from the database.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string barcodeNm, DbTransaction transaction) {
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[iLibrary].BiblioCopy_DELETE";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, barcodeNm);
			if(transaction != null) {
				db.ExecuteNonQuery(dbCommand, transaction);
			} else {
				db.ExecuteNonQuery(dbCommand);
			}
		}

		/// <summary>
		/// Deletes a record from the database.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Delete, true)]
		public static void Delete(string barcodeNm) {
			Delete(barcodeNm, null);
		}

		/// <summary>
		/// Deletes a record from the database.
		/// </summary>
		public void Delete(DbTransaction transaction) {
			// Deletes the row whose barcode equals this instance's BarcodeNm. The other properties
			// are ignored and the instance itself is left unchanged.
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[iLibrary].BiblioCopy_DELETE";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, BarcodeNm);
			if(transaction != null) {
				db.ExecuteNonQuery(dbCommand, transaction);
			} else {
				db.ExecuteNonQuery(dbCommand);
			}
		}

		/// <summary>
		/// Deletes a record from the database.
		/// </summary>
		public void Delete() {
			Delete((DbTransaction)null);
		}

		/// <summary>
		/// Passes all ten values positionally as criteria to BiblioCopy_SEARCH, which decides what
		/// each null means. The first result table is renamed to TABLE_NAME because
		/// MapFrom(DataSet) looks the table up by that name, not by index.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static BiblioCopy[] Search(string barcodeNm, string bibID, int? copyID, DateTime? createDate, string copyDesc, string statusCode, DateTime? statusBeginDate, DateTime? dueBackDate, string memberID, int? renewalCount) {
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[iLibrary].BiblioCopy_SEARCH";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, barcodeNm, bibID, copyID, createDate, copyDesc, statusCode, statusBeginDate, dueBackDate, memberID, renewalCount);
			DataSet ds = db.ExecuteDataSet(dbCommand);
			ds.Tables[0].TableName = TABLE_NAME;
			return MapFrom(ds);
		}

		/// <summary>
		/// Uses the properties of searchObject as the criteria, so a new BiblioCopy with only BibID
		/// set searches with that one value plus nine nulls.
		/// </summary>
		public static BiblioCopy[] Search(BiblioCopy searchObject) {
			return Search(searchObject.BarcodeNm, searchObject.BibID, searchObject.CopyID, searchObject.CreateDate, searchObject.CopyDesc, searchObject.StatusCode, searchObject.StatusBeginDate, searchObject.DueBackDate, searchObject.MemberID, searchObject.RenewalCount);
		}

		/// <summary>
		/// Passes null for every criterion.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static BiblioCopy[] Search() {
			return Search(null, null, null, null, null, null, null, null, null, null);
		}

		/// <summary>
		/// Name of the table inside DataSets built or read here. Search renames its result table to
		/// this name so that MapFrom(DataSet) can find it.
		/// </summary>
		private readonly static string TABLE_NAME = "[iLibrary].[BiblioCopy]";
	}
}
