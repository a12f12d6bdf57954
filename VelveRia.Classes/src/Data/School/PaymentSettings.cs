/*
 * Moves one set of payment settings per school (a school ID and three optional yes/no flags)
 * between objects and a database reached through the Enterprise Library data block. Reads run a
 * select or search stored procedure into a DataSet, and MapFrom turns its rows into objects.
 * Insert and delete pass values to their procedures by position. The static Update sets named
 * parameters found by DiscoverParameters, while the instance Update builds a one-row DataSet with
 * MapTo and sends it through UpdateDataSet. Each write path ends in a method that takes a
 * DbTransaction and runs without a transaction when it is null.
 */
using System;
using System.Data;
using System.ComponentModel;
using System.Collections.Generic;
using Microsoft.Practices.EnterpriseLibrary.Data;
using System.Data.Common;

namespace VelveRia.Classes.Data.School
{
	/// <summary>
	/// DataObject and the DataObjectMethod attributes below let designer-driven data binding list
	/// these methods and see which overload of each kind is the default.
	/// </summary>
	[Serializable]
	[DataObject]
	public class PaymentSettings
	{
		/// <summary>
		/// MapTo builds its DataTable under this name. Search renames its first result table to it,
		/// so MapFrom(DataSet) and UpdateDataSet can find the table by this key.
		/// </summary>
		private static readonly string TABLE_NAME = "[myfinance].[PaymentSettings]";
		
		private string _schoolID;
		/// <summary>
		/// A null flag means no value; MapTo and the static Update write it as DBNull.
		/// </summary>
		private System.Nullable<bool> _allowBackDate;
		private System.Nullable<bool> _allowFutureDate;
		private System.Nullable<bool> _itemized;
		
		#region Properties
		public string SchoolID { get { return _schoolID; } set { _schoolID = value; } }
		public System.Nullable<bool> AllowBackDate { get { return _allowBackDate; } set { _allowBackDate = value; } }
		public System.Nullable<bool> AllowFutureDate { get { return _allowFutureDate; } set { _allowFutureDate = value; } }
		public System.Nullable<bool> Itemized { get { return _itemized; } set { _itemized = value; } }
		#endregion
		
		#region MAPPING
		/// <summary>
		/// Adds the four columns and appends one row of the current property values, turning null
		/// strings and empty nullables into DBNull. The instance Update relies on this row being
		/// Rows[0] of Tables[0] in a new DataSet.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			if (ds == null)
				ds = new DataSet();
			if (ds.Tables["TABLE_NAME"] == null)
				ds.Tables.Add(TABLE_NAME);
			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("AllowBackDate", typeof(bool));
			ds.Tables[TABLE_NAME].Columns.Add("AllowFutureDate", typeof(bool));
			ds.Tables[TABLE_NAME].Columns.Add("Itemized", typeof(bool));
			
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
			
			if (SchoolID == null)
				dr["SchoolID"] = DBNull.Value;
			else dr["SchoolID"] = SchoolID;
			if (!AllowBackDate.HasValue)
				dr["AllowBackDate"] = DBNull.Value;
			else dr["AllowBackDate"] = AllowBackDate;
			if (!AllowFutureDate.HasValue)
				dr["AllowFutureDate"] = DBNull.Value;
			else dr["AllowFutureDate"] = AllowFutureDate;
			if (!Itemized.HasValue)
				dr["Itemized"] = DBNull.Value;
			else dr["Itemized"] = Itemized;
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}
		
		/// <summary>
		/// Reads columns by name, so the row must carry all four. DBNull becomes null and any other
		/// value is converted, e.g. a bit column holding 1 gives AllowBackDate = true.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
			SchoolID = dr["SchoolID"] == DBNull.Value ? (string)null : Convert.ToString(dr["SchoolID"]);
			AllowBackDate = dr["AllowBackDate"] == DBNull.Value ? (System.Nullable<bool>)null : Convert.ToBoolean(dr["AllowBackDate"]);
			AllowFutureDate = dr["AllowFutureDate"] == DBNull.Value ? (System.Nullable<bool>)null : Convert.ToBoolean(dr["AllowFutureDate"]);
			Itemized = dr["Itemized"] == DBNull.Value ? (System.Nullable<bool>)null : Convert.ToBoolean(dr["Itemized"]);
		}
		
		/// <summary>
		/// Turns each row of the TABLE_NAME table into a new object in row order. A table with zero
		/// rows gives an empty array rather than an exception, and a null DataSet throws
		/// ApplicationException.
		/// </summary>
		public static PaymentSettings[] MapFrom(DataSet ds)
		{
			List<PaymentSettings> list = new List<PaymentSettings>();
			
			if (ds == null)
				throw new ApplicationException("Cannot map to dataset null.");
			
			if (ds.Tables[TABLE_NAME].Rows.Count == 0)
				return list.ToArray();
			
			if (ds.Tables[TABLE_NAME] == null)
				throw new ApplicationException("Cannot find table [myfinance].[PaymentSettings] in DataSet.");
			
			if (!(ds.Tables[TABLE_NAME].Rows.Count >= 1))
				throw new ApplicationException("Table [myfinance].[PaymentSettings] is empty.");
				
			foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
				PaymentSettings p = new PaymentSettings();
				p.MapFrom(dr);
				list.Add(p);
			}
			
			return list.ToArray();
		}
		#endregion
		
		#region SELECT
		/// <summary>
		/// Runs the select procedure with the school ID as its only argument and maps just the
		/// first row. When no row comes back it throws ApplicationException instead of returning
		/// null.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static PaymentSettings Get(string schoolID)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].PaymentSettings_SELECT";
			
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, new object[] { schoolID });
			DataSet ds = db.ExecuteDataSet(dbCommand);
			
			if (ds == null || ds.Tables[0].Rows.Count == 0)
				throw new ApplicationException("Could not get PaymentSettings ID:" + schoolID.ToString() + " from Database.");
			
			ds.Tables[0].TableName = TABLE_NAME;
			
			PaymentSettings p = new PaymentSettings();
			p.MapFrom(ds.Tables[0].Rows[0]);
			return p;
		}
		#endregion
		
		#region INSERT
		/// <summary>
		/// The four values go by position, so their order must match the insert procedure's
		/// parameters; the scalar the procedure returns is discarded.
		/// </summary>
		public void Insert(string schoolID, System.Nullable<bool> allowBackDate, System.Nullable<bool> allowFutureDate, System.Nullable<bool> itemized, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].PaymentSettings_INSERT";
			
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, new object[] { schoolID, allowBackDate, allowFutureDate, itemized });
			if (transaction == null) db.ExecuteScalar(dbCommand);
			else db.ExecuteScalar(dbCommand, transaction);
		}
		
		/// <summary>
		/// Default insert for data binding; it uses only its arguments and ignores this instance's
		/// properties.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string schoolID, System.Nullable<bool> allowBackDate, System.Nullable<bool> allowFutureDate, System.Nullable<bool> itemized)
		{
			Insert(schoolID, allowBackDate, allowFutureDate, itemized, null);
		}
		
		/// <summary>
		/// Sends the current property values, so the properties must be set before this call.
		/// </summary>
		public void Insert(DbTransaction transaction)
		{
			Insert(SchoolID, AllowBackDate, AllowFutureDate, Itemized, transaction);
		}
		
		public void Insert()
		{
			Insert(null);
		}
		#endregion
		
		#region UPDATE
		public static void Update(string schoolID, System.Nullable<bool> allowBackDate, System.Nullable<bool> allowFutureDate, System.Nullable<bool> itemized, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].PaymentSettings_UPDATE";
			
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand);
			
			db.DiscoverParameters(dbCommand);
			
			dbCommand.Parameters["@schoolID"].Value = schoolID;
			// Casting to object boxes the nullable, so an empty value becomes a null reference
			// that ?? replaces with DBNull; false stays false.
			dbCommand.Parameters["@allowBackDate"].Value = (object)allowBackDate ?? DBNull.Value;
			dbCommand.Parameters["@allowFutureDate"].Value = (object)allowFutureDate ?? DBNull.Value;
			dbCommand.Parameters["@itemized"].Value = (object)itemized ?? DBNull.Value;
			
			if (transaction == null) db.ExecuteNonQuery(dbCommand);
			else db.ExecuteNonQuery(dbCommand, transaction);
		}
		
		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string schoolID, System.Nullable<bool> allowBackDate, System.Nullable<bool> allowFutureDate, System.Nullable<bool> itemized)
		{
			Update(schoolID, allowBackDate, allowFutureDate, itemized, null);
		}
		
		public static void Update(PaymentSettings paymentSettings)
		{
			paymentSettings.Update();
		}
		
		public static void Update(PaymentSettings paymentSettings, DbTransaction transaction)
		{
			paymentSettings.Update(transaction);
		}
		
		/// <summary>
		/// Binds each discovered parameter to the column of the same name, then builds a one-row
		/// DataSet from the properties. AcceptChanges marks the row Unchanged and SetModified then
		/// flags it Modified, so UpdateDataSet sends it through the update command. Without that
		/// pair the row would stay Added and would need the insert command, which is passed as
		/// null.
		/// </summary>
		public void Update(DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].PaymentSettings_UPDATE";
			
			DbCommand dc = db.GetStoredProcCommand(sqlCommand);
			
			db.DiscoverParameters(dc);
			
			dc.Parameters["@schoolID"].SourceColumn = "SchoolID";
			dc.Parameters["@allowBackDate"].SourceColumn = "AllowBackDate";
			dc.Parameters["@allowFutureDate"].SourceColumn = "AllowFutureDate";
			dc.Parameters["@itemized"].SourceColumn = "Itemized";
			
			DataSet ds = new DataSet();
			MapTo(ds);
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();
			// UpdateBehavior.Standard is used only when there is no transaction; otherwise the row
			// is written inside the caller's transaction.
			if (transaction == null) db.UpdateDataSet(ds, TABLE_NAME, null, dc, null, UpdateBehavior.Standard);
			else db.UpdateDataSet(ds, TABLE_NAME, null, dc, null, transaction);
		}
		
		public void Update()
		{
			// The cast selects Update(DbTransaction); a bare null would be ambiguous with the
			// static Update(PaymentSettings).
			Update((DbTransaction)null);
		}
		#endregion
		
		#region DELETE
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string schoolID, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].PaymentSettings_DELETE";
			
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, new object[] { schoolID });
			if (transaction != null) db.ExecuteNonQuery(dbCommand, transaction);
			else db.ExecuteNonQuery(dbCommand);
		}
		
		[DataObjectMethod(DataObjectMethodType.Delete, true)]
		public static void Delete(string schoolID)
		{
			Delete(schoolID, null);
		}
		
		/// <summary>
		/// Deletes by this instance's SchoolID; the other properties play no part.
		/// </summary>
		public void Delete(DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].PaymentSettings_DELETE";
			
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, new object[] { SchoolID });
			if (transaction != null) db.ExecuteNonQuery(dbCommand, transaction);
			else db.ExecuteNonQuery(dbCommand);
		}
		
		public void Delete()
		{
			// The cast selects Delete(DbTransaction); a bare null would be ambiguous with the
			// static Delete(string).
			Delete((DbTransaction)null);
		}
		#endregion
		
		#region SEARCH
		/// <summary>
		/// The four filters go to the search procedure by position, and that procedure decides what
		/// a null filter means. The renamed first table is what MapFrom(DataSet) looks up.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static PaymentSettings[] Search(string schoolID, System.Nullable<bool> allowBackDate, System.Nullable<bool> allowFutureDate, System.Nullable<bool> itemized)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].PaymentSettings_SEARCH";
			
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, new object[] { schoolID, allowBackDate, allowFutureDate, itemized });
			DataSet ds = db.ExecuteDataSet(dbCommand);
			ds.Tables[0].TableName = TABLE_NAME;
			
			return MapFrom(ds);
		}
		
		/// <summary>
		/// Uses the properties of searchObject as filters, so a new instance with no properties set
		/// gives the same call as Search().
		/// </summary>
		public static PaymentSettings[] Search(PaymentSettings searchObject)
		{
			return Search(searchObject.SchoolID, searchObject.AllowBackDate, searchObject.AllowFutureDate, searchObject.Itemized);
		}
		
		/// <summary>
		/// Default select for data binding; it passes null for every filter.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static PaymentSettings[] Search()
		{
			return Search(null, null, null, null);
		}
		#endregion
	}
}
