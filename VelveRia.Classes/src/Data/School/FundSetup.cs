/*
 * Reads and writes rows of the fund setup table through its SELECT, INSERT, UPDATE, DELETE and
 * SEARCH stored procedures, creating the default database on each call. Read results are renamed
 * to TABLE_NAME and mapped into objects one field at a time, with DBNull read as null. Instance
 * Update builds a one-row DataSet with MapTo and pushes it through a data adapter bound to the
 * update procedure, while the static Update sets parameter values directly. Write methods run
 * inside a given DbTransaction, or on their own connection when it is null.
 */
using System;
using System.Data;
using System.Data.Common;
using System.Collections.Generic;
using System.ComponentModel;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
	/// <summary>
	/// One row of [velveria].[FundSetup], holding an amount for a fund, school, term and fee item.
	/// Get and Delete identify a row by all four IDs together, so the four form its key. DataObject
	/// and DataObjectMethod let data source tools list these methods; the true flag marks the
	/// default method of each kind.
	/// </summary>
	[DataObject]
	[Serializable]
	public class FundSetup
	{
		public FundSetup()
		{
		}
		#region Data members
		private string _fundID;
		private string _schoolID;
		private string _termID;
		private string _feesItemID;
		/// <summary>
		/// Null means no amount; MapTo and the static Update both send it as DBNull.
		/// </summary>
		private double? _amount;
		#endregion
		#region Properties
		public string FundID
		{
			get { return _fundID; }
			set { _fundID = value; }
		}
		public string SchoolID
		{
			get { return _schoolID; }
			set { _schoolID = value; }
		}
		public string TermID
		{
			get { return _termID; }
			set { _termID = value; }
		}
		public string FeesItemID
		{
			get { return _feesItemID; }
			set { _feesItemID = value; }
		}
		public double? Amount
		{
			get { return _amount; }
			set { _amount = value; }
		}
		#endregion
		#region Mapping methods
		#region MapTo
		/// <summary>
		/// Builds one row of the current properties in a table named TABLE_NAME. Its five column
		/// names match the SourceColumn values set in Update(DbTransaction). Callers need a DataSet
		/// without these columns, since adding a column name that already exists throws.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			if (ds == null) ds = new DataSet();
			if (ds.Tables["TABLE_NAME"] == null) ds.Tables.Add(TABLE_NAME);
			ds.Tables[TABLE_NAME].Columns.Add("FundID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("TermID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("FeesItemID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Amount", typeof(double));
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
			if (FundID == null) dr["FundID"] = DBNull.Value; else dr["FundID"] = FundID;
			if (SchoolID == null) dr["SchoolID"] = DBNull.Value; else dr["SchoolID"] = SchoolID;
			if (TermID == null) dr["TermID"] = DBNull.Value; else dr["TermID"] = TermID;
			if (FeesItemID == null) dr["FeesItemID"] = DBNull.Value; else dr["FeesItemID"] = FeesItemID;
			if (Amount == null) dr["Amount"] = DBNull.Value; else dr["Amount"] = Amount;
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}
		#endregion
		#region MapFrom
		protected void MapFrom(DataRow dr)
		{
			FundID = ((dr["FundID"] == DBNull.Value) ? (string)null : Convert.ToString(dr["FundID"]));
			SchoolID = ((dr["SchoolID"] == DBNull.Value) ? (string)null : Convert.ToString(dr["SchoolID"]));
			TermID = ((dr["TermID"] == DBNull.Value) ? (string)null : Convert.ToString(dr["TermID"]));
			FeesItemID = ((dr["FeesItemID"] == DBNull.Value) ? (string)null : Convert.ToString(dr["FeesItemID"]));
			Amount = ((dr["Amount"] == DBNull.Value) ? (double?)null : Convert.ToDouble(dr["Amount"]));
		}
		#endregion
		#region MapFrom(DataSet)
		/// <summary>
		/// Returns one object per row of the table named TABLE_NAME, or an empty array when it has
		/// no rows. Callers must give the table that name before calling.
		/// </summary>
		public static FundSetup[] MapFrom(DataSet ds)
		{
			List<FundSetup> list = new List<FundSetup>();
			if (ds == null) throw new ApplicationException("Cannot map to dataset null.");
			if (ds.Tables[TABLE_NAME].Rows.Count == 0) return list.ToArray();
			if (ds.Tables[TABLE_NAME] == null) throw new ApplicationException("Cannot find table [velveria].[FundSetup] in DataSet.");
			if (ds.Tables[TABLE_NAME].Rows.Count < 1) throw new ApplicationException("Table [velveria].[FundSetup] is empty.");
			foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
				FundSetup obj = new FundSetup();
				obj.MapFrom(dr);
				list.Add(obj);
			}
			return list.ToArray();
		}
		#endregion
		#endregion
		#region CRUD methods
		private static readonly string TABLE_NAME = "[velveria].[FundSetup]";
		#region Get
		/// <summary>
		/// Looks up one row by the four IDs, which are passed by position in the order fundID,
		/// schoolID, termID, feesItemID. Throws an ApplicationException when nothing comes back,
		/// and ignores any rows after the first.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static FundSetup Get(string fundID, string schoolID, string termID, string feesItemID)
		{
			FundSetup obj = new FundSetup();
			Database db = DatabaseFactory.CreateDatabase();
			string sql = "[velveria].FundSetup_SELECT";
			DbCommand dbCommand = db.GetStoredProcCommand(sql, fundID, schoolID, termID, feesItemID);
			DataSet ds = db.ExecuteDataSet(dbCommand);
			if ((ds == null) || (ds.Tables[0].Rows.Count == 0)) throw new ApplicationException("Could not get FundSetup ID:" + fundID.ToString() + schoolID.ToString() + termID.ToString() + feesItemID.ToString() + " from Database.");
			ds.Tables[0].TableName = TABLE_NAME;
			obj.MapFrom(ds.Tables[0].Rows[0]);
			return obj;
		}
		#endregion
		#region Insert
		/// <summary>
		/// Binds the values to the insert procedure by position and discards the scalar result. It
		/// uses only its arguments, not the object's properties.
		/// </summary>
		public void Insert(string fundID, string schoolID, string termID, string feesItemID, double? amount, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sql = "[velveria].FundSetup_INSERT";
			DbCommand dbCommand = db.GetStoredProcCommand(sql, fundID, schoolID, termID, feesItemID, amount);
			if (transaction != null) db.ExecuteScalar(dbCommand, transaction);
			else db.ExecuteScalar(dbCommand);
		}
		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string fundID, string schoolID, string termID, string feesItemID, double? amount)
		{
			Insert(fundID, schoolID, termID, feesItemID, amount, null);
		}
		/// <summary>
		/// Inserts the object's current property values.
		/// </summary>
		public void Insert(DbTransaction transaction)
		{
			Insert(FundID, SchoolID, TermID, FeesItemID, Amount, transaction);
		}
		public void Insert()
		{
			Insert(null);
		}
		#endregion
		#region Update
		/// <summary>
		/// Fills the parameters by name after DiscoverParameters has read them from the database;
		/// any null argument, ID or amount, is sent as DBNull.
		/// </summary>
		public static void Update(string fundID, string schoolID, string termID, string feesItemID, double? amount, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sql = "[velveria].FundSetup_UPDATE";
			DbCommand dbCommand = db.GetStoredProcCommand(sql);
			db.DiscoverParameters(dbCommand);
			dbCommand.Parameters["@fundID"].Value = (object)fundID ?? DBNull.Value;
			dbCommand.Parameters["@schoolID"].Value = (object)schoolID ?? DBNull.Value;
			dbCommand.Parameters["@termID"].Value = (object)termID ?? DBNull.Value;
			dbCommand.Parameters["@feesItemID"].Value = (object)feesItemID ?? DBNull.Value;
			dbCommand.Parameters["@amount"].Value = (object)amount ?? DBNull.Value;
			if (transaction != null) db.ExecuteNonQuery(dbCommand, transaction);
			else db.ExecuteNonQuery(dbCommand);
		}
		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string fundID, string schoolID, string termID, string feesItemID, double? amount)
		{
			Update(fundID, schoolID, termID, feesItemID, amount, null);
		}
		/// <summary>
		/// Both static object overloads forward to the instance Update, which takes the adapter
		/// path.
		/// </summary>
		public static void Update(FundSetup fundSetup)
		{
			fundSetup.Update();
		}
		public static void Update(FundSetup fundSetup, DbTransaction transaction)
		{
			fundSetup.Update(transaction);
		}
		/// <summary>
		/// Each parameter is bound to a DataSet column through SourceColumn, and the adapter reads
		/// the values from the row that MapTo builds.
		/// </summary>
		public void Update(DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sql = "[velveria].FundSetup_UPDATE";
			DbCommand dbCommand = db.GetStoredProcCommand(sql);
			db.DiscoverParameters(dbCommand);
			dbCommand.Parameters["@fundID"].SourceColumn = "FundID";
			dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
			dbCommand.Parameters["@termID"].SourceColumn = "TermID";
			dbCommand.Parameters["@feesItemID"].SourceColumn = "FeesItemID";
			dbCommand.Parameters["@amount"].SourceColumn = "Amount";
			DataSet ds = new DataSet();
			this.MapTo(ds);
			// After AcceptChanges the row is Unchanged; SetModified makes it Modified, so the
			// adapter sends it through the update command and needs no insert or delete command.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();
			// With a transaction, the adapter runs on that transaction's connection; otherwise
			// UpdateBehavior.Standard applies, which stops at the first failed row.
			if (transaction != null) db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
			else db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
		}
		public void Update()
		{
			this.Update(null);
		}
		#endregion
		#region Delete
		/// <summary>
		/// Deletes by the four IDs in the procedure's parameter order. The affected count is not
		/// read, so no error is raised here when no row matches.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string fundID, string schoolID, string termID, string feesItemID, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sql = "[velveria].FundSetup_DELETE";
			DbCommand dbCommand = db.GetStoredProcCommand(sql, fundID, schoolID, termID, feesItemID);
			if (transaction != null)
			{
				db.ExecuteNonQuery(dbCommand, transaction);
			}
			else
			{
				db.ExecuteNonQuery(dbCommand);
			}
		}
		[DataObjectMethod(DataObjectMethodType.Delete, true)]
		public static void Delete(string fundID, string schoolID, string termID, string feesItemID)
		{
			Delete(fundID, schoolID, termID, feesItemID, null);
		}
		/// <summary>
		/// Deletes the row matching this object's four ID properties; Amount is not sent.
		/// </summary>
		public void Delete(DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sql = "[velveria].FundSetup_DELETE";
			DbCommand dbCommand = db.GetStoredProcCommand(sql, FundID, SchoolID, TermID, FeesItemID);
			if (transaction != null)
			{
				db.ExecuteNonQuery(dbCommand, transaction);
			}
			else
			{
				db.ExecuteNonQuery(dbCommand);
			}
		}
		public void Delete()
		{
			this.Delete(null);
		}
		#endregion
		#region Search
		/// <summary>
		/// Sends the four IDs and the amount as search filters by position, leaving null handling
		/// to the procedure. Renaming the first table lets MapFrom(DataSet) find it.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static FundSetup[] Search(string fundID, string schoolID, string termID, string feesItemID, double? amount)
		{
			DataSet ds;
			Database db = DatabaseFactory.CreateDatabase();
			string sql = "[velveria].FundSetup_SEARCH";
			DbCommand dbCommand = db.GetStoredProcCommand(sql, fundID, schoolID, termID, feesItemID, amount);
			ds = db.ExecuteDataSet(dbCommand);
			ds.Tables[0].TableName = TABLE_NAME;
			return MapFrom(ds);
		}
		/// <summary>
		/// All five properties of searchObject become filters.
		/// </summary>
		public static FundSetup[] Search(FundSetup searchObject)
		{
			return Search(searchObject.FundID, searchObject.SchoolID, searchObject.TermID, searchObject.FeesItemID, searchObject.Amount);
		}
		/// <summary>
		/// The default select for data source tools; passes null for every filter.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static FundSetup[] Search()
		{
			return Search(null, null, null, null, null);
		}
		#endregion
		#endregion
	}
}
