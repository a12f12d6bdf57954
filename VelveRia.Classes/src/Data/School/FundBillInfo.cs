/*
 * Reads and writes FundBillInfo rows, each a school ID paired with one Info string, through its
 * select, insert, update, delete and search stored procedures. Results from ExecuteDataSet are
 * turned into objects by MapFrom, which turns DBNull into null. The instance Update rebuilds the
 * object as a one-row DataSet through MapTo, marks the row Modified, and hands it to
 * UpdateDataSet. An optional DbTransaction on each write decides whether the command joins the
 * caller's transaction.
 */
using System;
using System.Data;
using System.Data.Common;
using System.Data.SqlTypes;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
	/// <summary>
	/// SchoolID alone is the key here: Get, Delete and both Update forms identify the row by it.
	/// </summary>
	[Serializable]
	[System.ComponentModel.DataObject]
	public class FundBillInfo
	{

		#region Private Variables

		/// <summary>
		/// Table name used inside the DataSets; search results are renamed to it before mapping.
		/// </summary>
		private static readonly string TABLE_NAME = "[myfinance].[FundBillInfo]";

		private string _schoolID;
		private string _info;

		#endregion

		#region Public Properties

		public string SchoolID
		{
			set { _schoolID = value; }
			get { return _schoolID; }
		}
		public string Info
		{
			set { _info = value; }
			get { return _info; }
		}

		#endregion

		#region Construction

		public FundBillInfo()
		{
		}

		#endregion

		#region Mapping Functions

		/// <summary>
		/// Produces a two-column, one-row table from SchoolID and Info, writing DBNull for null
		/// values; the target DataSet must not already contain these columns.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			if (ds == null)
				ds = new DataSet();

			if (ds.Tables["TABLE_NAME"] == null)
				ds.Tables.Add(TABLE_NAME);

			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Info", typeof(string));

			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
			if (this.SchoolID == null)
				dr["SchoolID"] = System.DBNull.Value;
			else
				dr["SchoolID"] = this.SchoolID;

			if (this.Info == null)
				dr["Info"] = System.DBNull.Value;
			else
				dr["Info"] = this.Info;

			// The row enters the table as Added; the instance Update relies on resetting that
			// state.
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}

		/// <summary>
		/// Reads SchoolID and Info from a row that must have both columns, giving null for DBNull
		/// and Convert.ToString otherwise.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
			if (dr["SchoolID"] != System.DBNull.Value)
				this.SchoolID = Convert.ToString(dr["SchoolID"]);
			else
				this.SchoolID = null;

			if (dr["Info"] != System.DBNull.Value)
				this.Info = Convert.ToString(dr["Info"]);
			else
				this.Info = null;

		}

		/// <summary>
		/// Builds an array with one FundBillInfo per row of the named table; a null DataSet raises
		/// ApplicationException.
		/// </summary>
		public static FundBillInfo[] MapFrom(DataSet ds)
		{
			System.Collections.Generic.List<FundBillInfo> list = new System.Collections.Generic.List<FundBillInfo>();

			if (ds == null)
				throw new System.ApplicationException(@"Cannot map to dataset null.");

			// No rows means an empty array rather than an error.
			if (ds.Tables[TABLE_NAME].Rows.Count == 0)
				return list.ToArray();

			if (ds.Tables[TABLE_NAME] == null)
				throw new System.ApplicationException(@"Cannot find table [myfinance].[FundBillInfo] in DataSet.");

			if (ds.Tables[TABLE_NAME].Rows.Count < 1)
				throw new System.ApplicationException(@"Table [myfinance].[FundBillInfo] is empty.");

			foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
				FundBillInfo temp = new FundBillInfo();
				temp.MapFrom(dr);
				list.Add(temp);
			}

			return list.ToArray();
		}

		#endregion

		#region Dynamic Functions

		#region Static Functions

		/// <summary>
		/// Fetches the row for one school; no result or an empty first table raises
		/// ApplicationException, and several rows yield only the first.
		/// </summary>
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, false)]
		public static FundBillInfo Get(string schoolID)
		{
			FundBillInfo ret = new FundBillInfo();

			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = @"[myfinance].FundBillInfo_SELECT";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, schoolID);
			DataSet ds = database.ExecuteDataSet(dbCommand);

			// schoolID must be non-null here, since the message calls ToString on it.
			if (ds == null || ds.Tables[0].Rows.Count == 0)
				throw new System.ApplicationException("Could not get FundBillInfo ID:" + schoolID.ToString() + @" from Database.");

			ds.Tables[0].TableName = TABLE_NAME;
			ret.MapFrom(ds.Tables[0].Rows[0]);

			return ret;
		}

		/// <summary>
		/// Calls the insert procedure with schoolID then info by position; whatever scalar comes
		/// back is ignored.
		/// </summary>
		public void Insert(string schoolID, string info, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = @"[myfinance].FundBillInfo_INSERT";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, schoolID, info);

			// A non-null transaction makes the insert part of the caller's unit of work.
			if (transaction == null)
				database.ExecuteScalar(dbCommand);
			else
				database.ExecuteScalar(dbCommand, transaction);
		}

		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Insert, true)]
		public void Insert(string schoolID, string info)
		{
			Insert(schoolID, info, null);
		}

		#endregion

		#region Instance Functions

		/// <summary>
		/// Inserts using this object's SchoolID and Info.
		/// </summary>
		public void Insert(DbTransaction transaction)
		{
			Insert(this.SchoolID, this.Info, transaction);
		}

		public void Insert()
		{
			Insert((DbTransaction)null);
		}
		#endregion

		#region Static Functions

		public static void Update(string schoolID, string info, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = @"[myfinance].FundBillInfo_UPDATE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);

			database.DiscoverParameters(dbCommand);

			dbCommand.Parameters["@schoolID"].Value = schoolID;
			// A null info is sent as DBNull so the column is set to SQL NULL.
			dbCommand.Parameters["@info"].Value = (object)info ?? DBNull.Value;

			if (transaction == null)
				database.ExecuteNonQuery(dbCommand);
			else
				database.ExecuteNonQuery(dbCommand, transaction);

		}

		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Update, true)]
		public static void Update(string schoolID, string info)
		{
			Update(schoolID, info, null);
		}

		public static void Update(FundBillInfo fundBillInfo)
		{
			fundBillInfo.Update();
		}

		public static void Update(FundBillInfo fundBillInfo, DbTransaction transaction)
		{
			fundBillInfo.Update(transaction);
		}

		#endregion

		#region Instance Functions

		/// <summary>
		/// Sends this object through UpdateDataSet as one Modified row, with no insert or delete
		/// command.
		/// </summary>
		public void Update(DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = @"[myfinance].FundBillInfo_UPDATE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);

			database.DiscoverParameters(dbCommand);

			// The SourceColumn names link each parameter to the matching column created by MapTo.
			dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
			dbCommand.Parameters["@info"].SourceColumn = "Info";

			DataSet ds = new DataSet();
			MapTo(ds);
			// AcceptChanges clears the Added state from MapTo and SetModified then marks the row
			// Modified, so only the update command is applied to it.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();

			// Chooses between the Standard update behavior and the overload that joins the given
			// transaction.
			if (transaction == null)
				database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
			else
				database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
		}

		public void Update()
		{
			this.Update((DbTransaction)null);
		}
		#endregion

		#region Static Functions

		/// <summary>
		/// Deletes by school ID, passed as the delete procedure's only value.
		/// </summary>
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Delete, false)]
		public static void Delete(string schoolID, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = @"[myfinance].FundBillInfo_DELETE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, schoolID);

			if (transaction != null)
			{
				database.ExecuteNonQuery(dbCommand, transaction);
			}
			else
			{
				database.ExecuteNonQuery(dbCommand);
			}
		}

		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Delete, true)]
		public static void Delete(string schoolID)
		{
			Delete(schoolID, null);
		}

		#endregion

		#region Instance Functions

		/// <summary>
		/// Deletes the row whose key is this object's SchoolID; Info is not used.
		/// </summary>
		public void Delete(DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = @"[myfinance].FundBillInfo_DELETE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, this.SchoolID);

			if (transaction != null)
			{
				database.ExecuteNonQuery(dbCommand, transaction);
			}
			else
			{
				database.ExecuteNonQuery(dbCommand);
			}
		}

		public void Delete()
		{
			this.Delete((DbTransaction)null);
		}

		#endregion
		#region Search Functions

		/// <summary>
		/// Runs the search procedure with both criteria by position and maps every returned row
		/// into the result array.
		/// </summary>
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, false)]
		public static FundBillInfo[] Search(string schoolID, string info)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = @"[myfinance].FundBillInfo_SEARCH";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, schoolID, info);
			DataSet ds = database.ExecuteDataSet(dbCommand);

			// MapFrom(DataSet) looks up the table by TABLE_NAME, so the first result table is
			// renamed first.
			ds.Tables[0].TableName = TABLE_NAME;

			return MapFrom(ds);
		}

		/// <summary>
		/// Reads the criteria from the object; a null searchObject throws NullReferenceException.
		/// </summary>
		public static FundBillInfo[] Search(FundBillInfo searchObject)
		{
			return Search(searchObject.SchoolID, searchObject.Info);
		}

		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, true)]
		public static FundBillInfo[] Search()
		{
			// Passes null for both criteria.
			return Search(null, null);
		}

		#endregion

		#endregion

	}
}
