/*
 * Moves one remark detail record between four properties and ADO.NET rows, and wraps the
 * RemarksDetails stored procedures for fetch, insert, update, delete and search. Reads run a
 * procedure into a DataSet, rename its first table to TABLE_NAME and hand the rows to MapFrom. The
 * instance Update goes the other way: MapTo builds a one-row table and the adapter fills the
 * procedure's parameters from its columns, while the static Update sets parameter values by hand.
 * Every method with a transaction argument runs on it when it is not null, otherwise on a
 * connection the library opens for that call.
 */
using System;
using System.Data;
using System.Data.Common;
using System.Collections.Generic;
using System.ComponentModel;
using Microsoft.Practices.EnterpriseLibrary.Data;


namespace VelveRia.Classes.Data.School {
	/// <summary>
	/// Data access for one [velveria].[RemarksDetails] row, including its default flag. Every call
	/// opens the default database from DatabaseFactory and goes through a stored procedure.
	/// </summary>
	[Serializable]
	[DataObject]
	public class RemarksDetails {
		
		// Fields
		private string _detailID;
		private string _remarkID;
		private string _remark;
		/// <summary>
		/// Null here stands for a database NULL; MapTo writes it as DBNull.Value and MapFrom reads
		/// DBNull back as null.
		/// </summary>
		private Nullable<bool> _defaultFlg;

		/// <summary>
		/// Table name under which rows are read and written in a DataSet; Get and Search rename the
		/// result table to it so the static MapFrom can find it by name.
		/// </summary>
		private static readonly string TABLE_NAME="[velveria].[RemarksDetails]";
		
		// Public Properties
		public string DetailID{
			get{
				return _detailID;}
			set{
				 _detailID=value;}
		}
		
		public string RemarkID{
			get{
				return _remarkID;}
			set{
				 _remarkID=value;}
		}
		
		public string Remark{
			get{
				return _remark;}
			set{
				 _remark=value;}
		}
		
		public Nullable<bool> DefaultFlg{
			get{
				return _defaultFlg;}
			set{
				 _defaultFlg=value;}
		}
	
		
		/// <summary>
		/// Adds the four columns and one row holding the current property values to a table named
		/// TABLE_NAME. The DataSet must not already hold these columns, since adding a column name
		/// twice throws DuplicateNameException.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			if(ds == null)
				ds = new DataSet();
			
			if (ds.Tables[TABLE_NAME] == null)
				ds.Tables.Add(TABLE_NAME);
			
			ds.Tables[TABLE_NAME].Columns.Add("DetailID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("RemarkID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Remark", typeof(string));
			// The column is named Default_flg, not DefaultFlg; the instance Update binds
			// @defaultFlg to this name, so both must change together.
			ds.Tables[TABLE_NAME].Columns.Add("Default_flg", typeof(bool));
			
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
			if(DetailID == null)
				dr["DetailID"] = DBNull.Value;
			else
				dr["DetailID"] = DetailID;
			if(RemarkID == null)
				dr["RemarkID"] = DBNull.Value;
			else
				dr["RemarkID"] = RemarkID;
			if(Remark == null)
				dr["Remark"] = DBNull.Value;
			else
				dr["Remark"] = Remark;
			if(DefaultFlg == null)
				dr["Default_flg"] = DBNull.Value;
			else
				dr["Default_flg"] = DefaultFlg;
			
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}
		
		/// <summary>
		/// Copies one row into the properties; the row needs columns with exactly these names, so
		/// the SELECT and SEARCH result sets must use them. Default_flg goes through
		/// Convert.ToBoolean, which also takes numbers, e.g. 1 maps to true and 0 to false.
		/// </summary>
		protected void MapFrom(DataRow dr) 
		{		
			 //Map DetailID
			DetailID = (dr["DetailID"] == DBNull.Value ? null : Convert.ToString(dr["DetailID"]));
			
			 //Map RemarkID
			RemarkID = (dr["RemarkID"] == DBNull.Value ? null : Convert.ToString(dr["RemarkID"]));
			
			 //Map Remark
			Remark = (dr["Remark"] == DBNull.Value ? null : Convert.ToString(dr["Remark"]));
			
			 //Map DefaultFlg
			DefaultFlg = (dr["Default_flg"] == DBNull.Value ? null : new Nullable<bool>(Convert.ToBoolean(dr["Default_flg"])));
		}
		
		/// <summary>
		/// Builds one new object per row, in row order. A table with no rows yields an empty array,
		/// not an exception.
		/// </summary>
		public static RemarksDetails[] MapFrom(DataSet ds)
		{
			List<RemarksDetails> items = new List<RemarksDetails>();
			if(ds == null)
				throw new ApplicationException("Cannot map to dataset null.");

			if(ds.Tables[TABLE_NAME].Rows.Count == 0)
				return items.ToArray();
			if(ds.Tables[TABLE_NAME] == null)
				throw new ApplicationException("Cannot find table [velveria].[RemarksDetails] in DataSet.");
			if(ds.Tables[TABLE_NAME].Rows.Count < 1)
				throw new ApplicationException("Table [velveria].[RemarksDetails] is empty.");
			
			foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
				RemarksDetails tmp = new RemarksDetails();
				tmp.MapFrom(dr);
				items.Add(tmp);
			}
			
			return items.ToArray();
		}

		/// <summary>
		/// Fetches one record by its two keys and throws ApplicationException when no row comes
		/// back; if several come back, only the first is mapped.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static RemarksDetails Get(string detailID, string remarkID) 
		{ 
			RemarksDetails item = new RemarksDetails();
			DataSet ds;
			Database dbSmartLedgerMinor = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].RemarksDetails_SELECT";
			// Passing values straight to GetStoredProcCommand makes the library discover the
			// procedure's parameters and assign the values by position, so detailID and remarkID
			// must follow the procedure's parameter order.
			DbCommand dbCommand = dbSmartLedgerMinor.GetStoredProcCommand(sqlCommand, detailID, remarkID);
			
			ds = dbSmartLedgerMinor.ExecuteDataSet(dbCommand);
			if(ds == null || ds.Tables[0].Rows.Count == 0)
				throw new ApplicationException("Could not get RemarksDetails ID:" + detailID.ToString() + remarkID.ToString() + " from Database.");
			
			ds.Tables[0].TableName = TABLE_NAME;
			item.MapFrom(ds.Tables[0].Rows[0]);
			return item;
		}
		
		/// <summary>
		/// Writes the arguments, not this object's properties; the ExecuteScalar result is
		/// discarded.
		/// </summary>
		public void Insert(string detailID, string remarkID, string remark, Nullable<bool> defaultFlg, System.Data.Common.DbTransaction transaction) 
		{
			Database db = DatabaseFactory.CreateDatabase();
			string spName = "[velveria].RemarksDetails_INSERT";
			DbCommand dbCommand = db.GetStoredProcCommand(spName, detailID, remarkID, remark, defaultFlg);
			
			if (transaction != null)
				db.ExecuteScalar(dbCommand, transaction);
			else
				db.ExecuteScalar(dbCommand);
		}

		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string detailID, string remarkID, string remark, Nullable<bool> defaultFlg)
		{
			Insert(detailID, remarkID, remark, defaultFlg, null);
		}

		/// <summary>
		/// Inserts the values this object currently holds.
		/// </summary>
		public void Insert(System.Data.Common.DbTransaction transaction)
		{
			Insert(DetailID, RemarkID, Remark, DefaultFlg, transaction);
		}
		
		public void Insert()
		{
			Insert(null);
		}

		public static void Update(string detailID, string remarkID, string remark, Nullable<bool> defaultFlg, System.Data.Common.DbTransaction transaction) 
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].RemarksDetails_UPDATE";

			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand);

			db.DiscoverParameters(dbCommand);
			
			dbCommand.Parameters["@detailID"].Value				= detailID;
			dbCommand.Parameters["@remarkID"].Value				= remarkID;
			dbCommand.Parameters["@remark"].Value				= (object)remark ?? DBNull.Value;
			// Casting to object boxes a null Nullable<bool> as null, so ?? turns it into
			// DBNull.Value; a value of true stays a boxed true.
			dbCommand.Parameters["@defaultFlg"].Value			= (object)defaultFlg ?? DBNull.Value;

			if (transaction != null)
				db.ExecuteNonQuery(dbCommand, transaction);
			else
				db.ExecuteNonQuery(dbCommand);
		}

		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string detailID, string remarkID, string remark, Nullable<bool> defaultFlg)
		{
			Update(detailID, remarkID, remark, defaultFlg, null);
		}
		
		public static void Update(RemarksDetails remarksDetails)
		{
			remarksDetails.Update();
		}
		
		public static void Update(RemarksDetails remarksDetails, System.Data.Common.DbTransaction transaction)
		{
			remarksDetails.Update(transaction);
		}
		
		/// <summary>
		/// Sends this object's values through the adapter instead of setting parameter values: each
		/// parameter takes its value from the matching column of the row MapTo builds.
		/// </summary>
		public void Update(System.Data.Common.DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].RemarksDetails_UPDATE";
 
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand);
 
			db.DiscoverParameters(dbCommand);

			dbCommand.Parameters["@detailID"].SourceColumn = "DetailID";
			dbCommand.Parameters["@remarkID"].SourceColumn = "RemarkID";
			dbCommand.Parameters["@remark"].SourceColumn = "Remark";
			dbCommand.Parameters["@defaultFlg"].SourceColumn = "Default_flg";
			
			DataSet ds = new DataSet();
			MapTo(ds);
			// AcceptChanges turns the new row from Added into Unchanged and SetModified then marks
			// it Modified, so the adapter routes it to the update command, the only command given;
			// insert and delete are passed as null.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();

			// Without a transaction, UpdateBehavior.Standard is named explicitly.
			if (transaction == null)
				db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
			else
				db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
		}
		
		public void Update()
		{
			this.Update((System.Data.Common.DbTransaction)null);
		}
		
		/// <summary>
		/// Deletes by the two key arguments, which are matched to the procedure parameters by
		/// position.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string detailID, string remarkID, System.Data.Common.DbTransaction transaction)
		{
            Database db = DatabaseFactory.CreateDatabase();
            string spName = "[velveria].RemarksDetails_DELETE";
			DbCommand dbCommand = db.GetStoredProcCommand(spName, detailID, remarkID);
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
		public static void Delete(string detailID, string remarkID)
		{
			Delete(detailID, remarkID, null);
		}

		/// <summary>
		/// Deletes the row identified by this object's DetailID and RemarkID; the object itself
		/// keeps its values.
		/// </summary>
		public void Delete(System.Data.Common.DbTransaction transaction)
		{
			 Database db = DatabaseFactory.CreateDatabase();
			string spName = "[velveria].RemarksDetails_DELETE";
			DbCommand dbCommand = db.GetStoredProcCommand(spName, DetailID, RemarkID);
			if(transaction != null)	 {
				db.ExecuteNonQuery(dbCommand, transaction);
			}
			else	 {
				db.ExecuteNonQuery(dbCommand);
			}
		}
		
		public void Delete()
		{
			this.Delete(null);
		}

		/// <summary>
		/// Each argument goes positionally to the search procedure as a criterion; what a null
		/// criterion means is decided by the procedure. The result is mapped through
		/// MapFrom(DataSet).
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static RemarksDetails[] Search(string detailID, string remarkID, string remark, Nullable<bool> defaultFlg)
		{ 
			Database dbSmartLedgerMinor = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].RemarksDetails_SEARCH";
			
			DbCommand dbCommand = dbSmartLedgerMinor.GetStoredProcCommand(sqlCommand, detailID, remarkID, remark, defaultFlg);
			
			DataSet ds = dbSmartLedgerMinor.ExecuteDataSet(dbCommand);
			
			ds.Tables[0].TableName = TABLE_NAME;
			return MapFrom(ds);
		}

		
		public static RemarksDetails[] Search(RemarksDetails searchObject)
		{
			return Search(searchObject.DetailID, searchObject.RemarkID, searchObject.Remark, searchObject.DefaultFlg);
		}

		/// <summary>
		/// Calls the search with every criterion null.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static RemarksDetails[] Search()
		{
			return Search(null, null, null, null);
		}

	}
}
