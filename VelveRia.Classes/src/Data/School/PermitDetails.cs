/*
 * Moves student permit records between objects and a database reached through the Enterprise
 * Library data block. A permit is keyed by school ID and student ID and also holds a term, a
 * permit number, two optional dates and a type. Reads run a select or search stored procedure into
 * a DataSet, and MapFrom turns its rows into objects. Insert and delete pass values to their
 * procedures by position. The static Update sets named parameters found by DiscoverParameters,
 * while the instance Update builds a one-row DataSet with MapTo and sends it through
 * UpdateDataSet. Each write path ends in a method that takes a DbTransaction and runs without a
 * transaction when it is null.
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
	public class PermitDetails
	{
		/// <summary>
		/// MapTo builds its DataTable under this name. Get and Search rename their first result
		/// table to it, so MapFrom(DataSet) and UpdateDataSet can find the table by this key.
		/// </summary>
		private static readonly string TABLE_NAME = "[myfinance].[PermitDetails]";
		
		private string _schoolID;
		private string _termID;
		private string _studentID;
		private string _permitNo;
		/// <summary>
		/// A null date means no value; MapTo and the static Update write it as DBNull.
		/// </summary>
		private System.Nullable<DateTime> _permitDate;
		private System.Nullable<DateTime> _expiry;
		private string _type;
		
		#region Properties
		public string SchoolID { get { return _schoolID; } set { _schoolID = value; } }
		public string TermID { get { return _termID; } set { _termID = value; } }
		public string StudentID { get { return _studentID; } set { _studentID = value; } }
		public string PermitNo { get { return _permitNo; } set { _permitNo = value; } }
		public System.Nullable<DateTime> PermitDate { get { return _permitDate; } set { _permitDate = value; } }
		public System.Nullable<DateTime> Expiry { get { return _expiry; } set { _expiry = value; } }
		public string Type { get { return _type; } set { _type = value; } }
		#endregion
		
		#region MAPPING
		/// <summary>
		/// Adds the seven columns and appends one row of the current property values, turning null
		/// strings and empty dates into DBNull. The instance Update relies on this row being
		/// Rows[0] of Tables[0] in a new DataSet.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			if (ds == null)
				ds = new DataSet();
			if (ds.Tables["TABLE_NAME"] == null)
				ds.Tables.Add(TABLE_NAME);
			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("TermID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("StudentID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("PermitNo", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("PermitDate", typeof(DateTime));
			ds.Tables[TABLE_NAME].Columns.Add("Expiry", typeof(DateTime));
			ds.Tables[TABLE_NAME].Columns.Add("Type", typeof(string));
			
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
			
			if (SchoolID == null)
				dr["SchoolID"] = DBNull.Value;
			else dr["SchoolID"] = SchoolID;
			if (TermID == null)
				dr["TermID"] = DBNull.Value;
			else dr["TermID"] = TermID;
			if (StudentID == null)
				dr["StudentID"] = DBNull.Value;
			else dr["StudentID"] = StudentID;
			if (PermitNo == null)
				dr["PermitNo"] = DBNull.Value;
			else dr["PermitNo"] = PermitNo;
			if (!PermitDate.HasValue)
				dr["PermitDate"] = DBNull.Value;
			else dr["PermitDate"] = PermitDate;
			if (!Expiry.HasValue)
				dr["Expiry"] = DBNull.Value;
			else dr["Expiry"] = Expiry;
			if (Type == null)
				dr["Type"] = DBNull.Value;
			else dr["Type"] = Type;
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}
		
		/// <summary>
		/// Reads columns by name, so the row must carry all seven. DBNull becomes null and any
		/// other value goes through Convert, so a datetime column comes back as a DateTime with its
		/// time part kept.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
			SchoolID = dr["SchoolID"] == DBNull.Value ? (string)null : Convert.ToString(dr["SchoolID"]);
			TermID = dr["TermID"] == DBNull.Value ? (string)null : Convert.ToString(dr["TermID"]);
			StudentID = dr["StudentID"] == DBNull.Value ? (string)null : Convert.ToString(dr["StudentID"]);
			PermitNo = dr["PermitNo"] == DBNull.Value ? (string)null : Convert.ToString(dr["PermitNo"]);
			PermitDate = dr["PermitDate"] == DBNull.Value ? (System.Nullable<DateTime>)null : Convert.ToDateTime(dr["PermitDate"]);
			Expiry = dr["Expiry"] == DBNull.Value ? (System.Nullable<DateTime>)null : Convert.ToDateTime(dr["Expiry"]);
			Type = dr["Type"] == DBNull.Value ? (string)null : Convert.ToString(dr["Type"]);
		}
		
		/// <summary>
		/// Turns each row of the TABLE_NAME table into a new object in row order. A table with zero
		/// rows gives an empty array rather than an exception, and a null DataSet throws
		/// ApplicationException.
		/// </summary>
		public static PermitDetails[] MapFrom(DataSet ds)
		{
			List<PermitDetails> list = new List<PermitDetails>();
			
			if (ds == null)
				throw new ApplicationException("Cannot map to dataset null.");
			
			if (ds.Tables[TABLE_NAME].Rows.Count == 0)
				return list.ToArray();
			
			if (ds.Tables[TABLE_NAME] == null)
				throw new ApplicationException("Cannot find table [myfinance].[PermitDetails] in DataSet.");
			
			if (!(ds.Tables[TABLE_NAME].Rows.Count >= 1))
				throw new ApplicationException("Table [myfinance].[PermitDetails] is empty.");
				
			foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
				PermitDetails p = new PermitDetails();
				p.MapFrom(dr);
				list.Add(p);
			}
			
			return list.ToArray();
		}
		#endregion
		
		#region SELECT
		/// <summary>
		/// Runs the select procedure with school ID and student ID, in that order, and maps just
		/// the first row. When no row comes back it throws ApplicationException. The message joins
		/// the two IDs without a separator, so school "S1" and student "ST9" read as "S1ST9".
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static PermitDetails Get(string schoolID, string studentID)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].PermitDetails_SELECT";
			
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, new object[] { schoolID, studentID });
			DataSet ds = db.ExecuteDataSet(dbCommand);
			
			if (ds == null || ds.Tables[0].Rows.Count == 0)
				throw new ApplicationException("Could not get PermitDetails ID:" + schoolID.ToString() + studentID.ToString() + " from Database.");
			
			ds.Tables[0].TableName = TABLE_NAME;
			
			PermitDetails p = new PermitDetails();
			p.MapFrom(ds.Tables[0].Rows[0]);
			return p;
		}
		#endregion
		
		#region INSERT
		/// <summary>
		/// The seven values go by position, so their order must match the insert procedure's
		/// parameters; the scalar the procedure returns is discarded.
		/// </summary>
		public void Insert(string schoolID, string termID, string studentID, string permitNo, System.Nullable<DateTime> permitDate, System.Nullable<DateTime> expiry, string type, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].PermitDetails_INSERT";
			
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, new object[] { schoolID, termID, studentID, permitNo, permitDate, expiry, type });
			if (transaction == null) db.ExecuteScalar(dbCommand);
			else db.ExecuteScalar(dbCommand, transaction);
		}
		
		/// <summary>
		/// Default insert for data binding; it uses only its arguments and ignores this instance's
		/// properties.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string schoolID, string termID, string studentID, string permitNo, System.Nullable<DateTime> permitDate, System.Nullable<DateTime> expiry, string type)
		{
			Insert(schoolID, termID, studentID, permitNo, permitDate, expiry, type, null);
		}
		
		/// <summary>
		/// Sends the current property values, so the properties must be set before this call.
		/// </summary>
		public void Insert(DbTransaction transaction)
		{
			Insert(SchoolID, TermID, StudentID, PermitNo, PermitDate, Expiry, Type, transaction);
		}
		
		public void Insert()
		{
			Insert(null);
		}
		#endregion
		
		#region UPDATE
		/// <summary>
		/// Asks the database for the procedure's parameters and sets them by name, so the procedure
		/// must declare each of the seven names used below.
		/// </summary>
		public static void Update(string schoolID, string termID, string studentID, string permitNo, System.Nullable<DateTime> permitDate, System.Nullable<DateTime> expiry, string type, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].PermitDetails_UPDATE";
			
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand);
			
			db.DiscoverParameters(dbCommand);
			
			// Null strings become DBNull through the object cast and ??.
			dbCommand.Parameters["@schoolID"].Value = (object)schoolID ?? DBNull.Value;
			dbCommand.Parameters["@termID"].Value = (object)termID ?? DBNull.Value;
			dbCommand.Parameters["@studentID"].Value = (object)studentID ?? DBNull.Value;
			dbCommand.Parameters["@permitNo"].Value = (object)permitNo ?? DBNull.Value;
			// Dates unwrap through Value and box as DateTime; an empty date becomes DBNull.
			dbCommand.Parameters["@permitDate"].Value = permitDate.HasValue ? (object)permitDate.Value : DBNull.Value;
			dbCommand.Parameters["@expiry"].Value = expiry.HasValue ? (object)expiry.Value : DBNull.Value;
			dbCommand.Parameters["@type"].Value = (object)type ?? DBNull.Value;
			
			if (transaction == null) db.ExecuteNonQuery(dbCommand);
			else db.ExecuteNonQuery(dbCommand, transaction);
		}
		
		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string schoolID, string termID, string studentID, string permitNo, System.Nullable<DateTime> permitDate, System.Nullable<DateTime> expiry, string type)
		{
			Update(schoolID, termID, studentID, permitNo, permitDate, expiry, type, null);
		}
		
		public static void Update(PermitDetails permitDetails)
		{
			permitDetails.Update();
		}
		
		public static void Update(PermitDetails permitDetails, DbTransaction transaction)
		{
			permitDetails.Update(transaction);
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
			string sqlCommand = "[myfinance].PermitDetails_UPDATE";
			
			DbCommand dc = db.GetStoredProcCommand(sqlCommand);
			
			db.DiscoverParameters(dc);
			
			dc.Parameters["@schoolID"].SourceColumn = "SchoolID";
			dc.Parameters["@termID"].SourceColumn = "TermID";
			dc.Parameters["@studentID"].SourceColumn = "StudentID";
			dc.Parameters["@permitNo"].SourceColumn = "PermitNo";
			dc.Parameters["@permitDate"].SourceColumn = "PermitDate";
			dc.Parameters["@expiry"].SourceColumn = "Expiry";
			dc.Parameters["@type"].SourceColumn = "Type";
			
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
			// static Update(PermitDetails).
			Update((DbTransaction)null);
		}
		#endregion
		
		#region DELETE
		/// <summary>
		/// Removes the permit by school ID and student ID, passed to the delete procedure by
		/// position in that order.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string schoolID, string studentID, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].PermitDetails_DELETE";
			
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, new object[] { schoolID, studentID });
			if (transaction != null) db.ExecuteNonQuery(dbCommand, transaction);
			else db.ExecuteNonQuery(dbCommand);
		}
		
		[DataObjectMethod(DataObjectMethodType.Delete, true)]
		public static void Delete(string schoolID, string studentID)
		{
			Delete(schoolID, studentID, null);
		}
		
		/// <summary>
		/// Deletes by this instance's SchoolID and StudentID; the other properties play no part.
		/// </summary>
		public void Delete(DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].PermitDetails_DELETE";
			
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, new object[] { SchoolID, StudentID });
			if (transaction != null) db.ExecuteNonQuery(dbCommand, transaction);
			else db.ExecuteNonQuery(dbCommand);
		}
		
		public void Delete()
		{
			// The instance Delete(DbTransaction) is the only single-argument Delete, so null binds
			// to it without a cast.
			Delete(null);
		}
		#endregion
		
		#region SEARCH
		/// <summary>
		/// The seven filters go to the search procedure by position, and that procedure decides
		/// what a null filter means. The renamed first table is what MapFrom(DataSet) looks up.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static PermitDetails[] Search(string schoolID, string termID, string studentID, string permitNo, System.Nullable<DateTime> permitDate, System.Nullable<DateTime> expiry, string type)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].PermitDetails_SEARCH";
			
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, new object[] { schoolID, termID, studentID, permitNo, permitDate, expiry, type });
			DataSet ds = db.ExecuteDataSet(dbCommand);
			ds.Tables[0].TableName = TABLE_NAME;
			
			return MapFrom(ds);
		}
		
		/// <summary>
		/// Uses the properties of searchObject as filters, so a new instance with no properties set
		/// gives the same call as Search().
		/// </summary>
		public static PermitDetails[] Search(PermitDetails searchObject)
		{
			return Search(searchObject.SchoolID, searchObject.TermID, searchObject.StudentID, searchObject.PermitNo, searchObject.PermitDate, searchObject.Expiry, searchObject.Type);
		}
		
		/// <summary>
		/// Default select for data binding; it passes null for all seven filters.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static PermitDetails[] Search()
		{
			return Search(null, null, null, null, null, null, null);
		}
		#endregion
	}
}
