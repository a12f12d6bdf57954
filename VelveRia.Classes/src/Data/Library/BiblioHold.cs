using System;
using System.Data;
using System.Collections.Generic;
using System.ComponentModel; 

using System.Data.Common;
using Microsoft.Practices.EnterpriseLibrary.Data; 

namespace VelveRia.Classes.Data.Library
{
	#region BiblioHold Class
	/// <summary>
	/// BiblioHold.
	/// </summary>
	[Serializable] 
	[DataObject]	
	public class BiblioHold
	{

		#region Constants
		/// <summary>
		/// The row built by MapTo and the UpdateDataSet call both use this table name. Search
		/// renames its result table to it before mapping.
		/// </summary>
		private static readonly string TABLE_NAME = "[iLibrary].[BiblioHold]";

		#endregion 

		#region Private Fields
		private string _bibID;

		private System.Nullable<int> _copyID;

		private System.Nullable<int> _holdID;

		private System.Nullable<DateTime> _holdBeginDate;

		private string _memberID;

		#endregion 
	
		#region Public Properties

		/// <summary>
		/// Bibliographic ID.
		/// </summary>
		public string BibID
		{
			get { return _bibID; }
			set { _bibID = value; }
		}
		/// <summary>
		/// Copy ID.
		/// </summary>
		public System.Nullable<int> CopyID
		{
			get { return _copyID; }
			set { _copyID = value; }
		}
		/// <summary>
		/// Hold ID.
		/// </summary>
		public System.Nullable<int> HoldID
		{
			get { return _holdID; }
			set { _holdID = value; }
		}
		/// <summary>
		/// Hold Begin Date.
		/// </summary>
		public System.Nullable<DateTime> HoldBeginDate
		{
			get { return _holdBeginDate; }
			set { _holdBeginDate = value; }
		}
		/// <summary>
		/// Member ID.
		/// </summary>
		public string MemberID
		{
			get { return _memberID; }
			set { _memberID = value; }
		}

		#endregion
		
		#region Mapping Methods

		/// <summary>
		/// Maps the current business entity to a DataSet.
		/// Useful for stored procedure call. 
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			if (ds == null) ds = new DataSet();
			if (ds.Tables[TABLE_NAME] == null) ds.Tables.Add(TABLE_NAME);

			// The column names must match the SourceColumn values set in Update(DbTransaction).
			// CopyID and HoldID are int columns, and HoldBeginDate is a DateTime column.
			ds.Tables[TABLE_NAME].Columns.Add("BibID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("CopyID", typeof(int));
			ds.Tables[TABLE_NAME].Columns.Add("HoldID", typeof(int));
			ds.Tables[TABLE_NAME].Columns.Add("HoldBeginDate", typeof(DateTime));
			ds.Tables[TABLE_NAME].Columns.Add("MemberID", typeof(string));

			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
		if (BibID == null) dr["BibID"] = DBNull.Value; else dr["BibID"] = BibID;
		// A nullable without a value is stored as DBNull.Value. Otherwise the boxed int or
		// DateTime is stored.
		if (CopyID.HasValue == false) dr["CopyID"] = DBNull.Value; else dr["CopyID"] = CopyID;
		if (HoldID.HasValue == false) dr["HoldID"] = DBNull.Value; else dr["HoldID"] = HoldID;
		if (HoldBeginDate.HasValue == false) dr["HoldBeginDate"] = DBNull.Value; else dr["HoldBeginDate"] = HoldBeginDate;
		if (MemberID == null) dr["MemberID"] = DBNull.Value; else dr["MemberID"] = MemberID;


		    ds.Tables[TABLE_NAME].Rows.Add(dr);
		} 

		/// <summary>
		/// Map from the incoming data row to the current object. 
		/// </summary>
		protected void MapFrom(DataRow dr)
		{

		     // map to BibID column.
		     {
		          if (dr["BibID"] == DBNull.Value) { string c_null = null; BibID = c_null; }
		          else BibID = Convert.ToString(dr["BibID"]);
		     }
		     // map to CopyID column.
		     {
		          // Convert.ToInt32 accepts any numeric column type the procedure returns. A value
		          // outside the int range throws OverflowException.
		          if (dr["CopyID"] == DBNull.Value) { System.Nullable<int> c_null = null; CopyID = c_null; }
		          else CopyID = Convert.ToInt32(dr["CopyID"]);
		     }
		     // map to HoldID column.
		     {
		          if (dr["HoldID"] == DBNull.Value) { System.Nullable<int> c_null = null; HoldID = c_null; }
		          else HoldID = Convert.ToInt32(dr["HoldID"]);
		     }
		     // map to HoldBeginDate column.
		     {
		          // A DBNull date becomes null, not DateTime.MinValue.
		          if (dr["HoldBeginDate"] == DBNull.Value) { System.Nullable<DateTime> c_null = null; HoldBeginDate = c_null; }
		          else HoldBeginDate = Convert.ToDateTime(dr["HoldBeginDate"]);
		     }
		     // map to MemberID column.
		     {
		          if (dr["MemberID"] == DBNull.Value) { string c_null = null; MemberID = c_null; }
		          else MemberID = Convert.ToString(dr["MemberID"]);
		     }

		}

		/// <summary>
		/// Maps the data from the incoming dataset into 
		/// a BiblioHold collection.
		/// </summary>
		/// <returns>BiblioHold[]</returns>
		public static BiblioHold[] MapFrom(DataSet ds)
		{
			// If the table has no rows, the result is an empty array.
			List<BiblioHold> elements = new List<BiblioHold>(); 

			if (ds == null) 
				throw new ApplicationException("Cannot map to dataset null.");

			if (ds.Tables[TABLE_NAME].Rows.Count == 0)
				return (elements.ToArray());

			if (ds.Tables[TABLE_NAME] == null) 
				throw new ApplicationException("Cannot find table [iLibrary].[BiblioHold] in DataSet.");
			if (ds.Tables[TABLE_NAME].Rows.Count < 1) 
				throw new ApplicationException("Table [iLibrary].[BiblioHold] is empty.");
			foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
				BiblioHold _biblioHold = new BiblioHold();
				_biblioHold.MapFrom(dr);
				elements.Add(_biblioHold); 
			}

			return (elements.ToArray()); 
		}
		#endregion

		
		#region CRUD Methods

		/// <summary>
		/// Gets an instance of BiblioHold class. 
		/// </summary>
		/// <returns>BiblioHold</returns>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static BiblioHold Get(string bibID, int copyID, int holdID)
		{
			DataSet ds;
			Database db = null; 
			string cmdText = null; 
			DbCommand cmd = null; 
			BiblioHold _biblioHold = new BiblioHold(); 

			db = DatabaseFactory.CreateDatabase();
			cmdText = "[iLibrary].BiblioHold_SELECT";

			// The record is identified by three values together, bound by position in the order
			// bibID, copyID, holdID. The order must match BiblioHold_SELECT.
			cmd = db.GetStoredProcCommand(cmdText, new object[]{bibID, copyID, holdID});
			ds = db.ExecuteDataSet(cmd);

	       	// The error text joins the three key parts with no separator. For example, "B1", 2 and
	       	// 3 give "ID:B123". Only the first returned row is mapped.
	       	if (ds == null || ds.Tables[0].Rows.Count == 0) throw new ApplicationException("Could not get BiblioHold ID:" + bibID.ToString() + copyID.ToString() + holdID.ToString() + " from Database.");

	       	ds.Tables[0].TableName = TABLE_NAME;
			_biblioHold.MapFrom(ds.Tables[0].Rows[0]);
			
			return(_biblioHold); 

		} 

		/// <summary>
		/// Inserts a record into the BiblioHold table.
		/// </summary>
		/// <param name="transaction">Transaction object. null if not used.</param>
		public void Insert(string bibID, System.Nullable<int> copyID, System.Nullable<int> holdID, System.Nullable<DateTime> holdBeginDate, string memberID, DbTransaction transaction)
		{
		     // execute the sp to update the database. 
		     {
			     Database db = DatabaseFactory.CreateDatabase();
				 string cmdText = "[iLibrary].BiblioHold_INSERT";
				// The values are bound by position in the order BiblioHold_INSERT declares. HoldID
				// is sent as given, and any value the procedure returns is discarded.
				DbCommand cmd = db.GetStoredProcCommand(cmdText, new object[]{bibID, copyID, holdID, holdBeginDate, memberID});
				if (transaction == null) db.ExecuteScalar(cmd);
				else db.ExecuteScalar(cmd, transaction);
		     }

		}
		/// <summary>
		/// Inserts a record into the BiblioHold table.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string bibID, System.Nullable<int> copyID, System.Nullable<int> holdID, System.Nullable<DateTime> holdBeginDate, string memberID)
		{
			Insert(bibID, copyID, holdID, holdBeginDate, memberID, null); 
		}
		/// <summary>
		/// Inserts a record into the BiblioHold table.
		/// </summary>
		/// <param name="transaction">Transaction object. null if not used.</param>
		public void Insert(DbTransaction transaction)
		{
			Insert(this.BibID, this.CopyID, this.HoldID, this.HoldBeginDate, this.MemberID, transaction); 
		}
		/// <summary>
		/// Inserts a record into the BiblioHold table.
		/// </summary>
		public void Insert()
		{
			Insert(null); 
		}
		/// <summary>
		/// Updates a record in the BiblioHold table.
		/// </summary>
		/// <param name="transaction">Transaction object. null if not used.</param>
		public static void Update(string bibID, System.Nullable<int> copyID, System.Nullable<int> holdID, System.Nullable<DateTime> holdBeginDate, string memberID, DbTransaction transaction)
		{
			// create the stored procedure command. 

			Database db = DatabaseFactory.CreateDatabase();
			string cmdText = "[iLibrary].BiblioHold_UPDATE";
			DbCommand cmd = db.GetStoredProcCommand(cmdText);

			// The parameter names below are looked up on the procedure's discovered parameters and
			// must match its declaration exactly.
			db.DiscoverParameters(cmd); 

			cmd.Parameters["@bibID"].Value = bibID; 
			cmd.Parameters["@copyID"].Value = copyID; 
			cmd.Parameters["@holdID"].Value = holdID; 
			cmd.Parameters["@holdBeginDate"].Value = (object)holdBeginDate ?? DBNull.Value; 
			cmd.Parameters["@memberID"].Value = (object)memberID ?? DBNull.Value; 

			if (transaction == null) db.ExecuteNonQuery(cmd);
			else db.ExecuteNonQuery(cmd, transaction);
		}
		/// <summary>
		/// Updates a record in the BiblioHold table.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string bibID, System.Nullable<int> copyID, System.Nullable<int> holdID, System.Nullable<DateTime> holdBeginDate, string memberID)
		{
			Update(bibID, copyID, holdID, holdBeginDate, memberID, null); 
		}
		/// <summary>
		/// Updates a record in the BiblioHold table. 
		/// </summary>
		public static void Update(BiblioHold biblioHold)
		{
			biblioHold.Update(); 
		}		
		/// <summary>
		/// Updates a record in the BiblioHold table. 
		/// </summary>
		/// <param name="transaction">Transaction object. null if not used.</param>
		public static void Update(BiblioHold biblioHold, DbTransaction transaction)
		{
			biblioHold.Update(transaction); 
		}
		/// <summary>
		/// Updates a record in the BiblioHold table.
		/// </summary>
		/// <param name="transaction">Transaction object. null if not used.</param>
		public void Update(DbTransaction transaction)
		{

			// create the stored procedure command. 

			Database db = DatabaseFactory.CreateDatabase();
			string cmdText = "[iLibrary].BiblioHold_UPDATE";
			DbCommand cmd = db.GetStoredProcCommand(cmdText);

			db.DiscoverParameters(cmd); 

			// Each parameter is filled from the matching column of the single row MapTo adds.
			cmd.Parameters["@bibID"].SourceColumn = "BibID";
			cmd.Parameters["@copyID"].SourceColumn = "CopyID";
			cmd.Parameters["@holdID"].SourceColumn = "HoldID";
			cmd.Parameters["@holdBeginDate"].SourceColumn = "HoldBeginDate";
			cmd.Parameters["@memberID"].SourceColumn = "MemberID";

			DataSet ds = new DataSet(); 
			MapTo(ds);
			// The row is moved from Added to Modified, so UpdateDataSet calls the update command
			// rather than looking for an insert command, which is null here.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified(); 

			if (transaction == null) db.UpdateDataSet(ds, TABLE_NAME, null, cmd, null, UpdateBehavior.Standard);
			else db.UpdateDataSet(ds, TABLE_NAME, null, cmd, null, transaction);

		}
		/// <summary>
		/// Updates a record in the BiblioHold table.
		/// </summary>
		public void Update()
		{
			// The cast picks the instance overload over the static Update(BiblioHold).
			Update((DbTransaction)null); 
		}
		/// <summary>
		/// Delete a record from the BiblioHold table.
		/// </summary>
		/// <param name="transaction">Transaction object. null if not used.</param>
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string bibID, System.Nullable<int> copyID, System.Nullable<int> holdID, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string cmdText = "[iLibrary].BiblioHold_DELETE";
			// The three key values are bound by position to BiblioHold_DELETE. HoldBeginDate and
			// MemberID do not take part in choosing the row.
			DbCommand cmd = db.GetStoredProcCommand(cmdText, new object[]{bibID, copyID, holdID});
			
			if (transaction != null) 
			{
				db.ExecuteNonQuery(cmd, transaction); 
			}
			else
			{
				db.ExecuteNonQuery(cmd); 
			}
			

		} 
		/// <summary>
		/// Delete a record from the BiblioHold table.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Delete, true)]
		public static void Delete(string bibID, System.Nullable<int> copyID, System.Nullable<int> holdID)
		{
			// delete from the database. 
			Delete(bibID, copyID, holdID, null);
		} 
		/// <summary>
		/// Delete from the BiblioHold table. 
		/// </summary>
		/// <param name="transaction">Transaction object. null if not used.</param>
		public void Delete(DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string cmdText = "[iLibrary].BiblioHold_DELETE";
			// The delete uses this object's three key properties. A null CopyID or HoldID is
			// passed to the procedure as it is.
			DbCommand cmd = db.GetStoredProcCommand(cmdText, new object[]{this.BibID, this.CopyID, this.HoldID});
			
			if (transaction != null) 
			{
				db.ExecuteNonQuery(cmd, transaction); 
			}
			else
			{
				db.ExecuteNonQuery(cmd); 
			}			

		}
		/// <summary>
		/// Delete from the BiblioHold table. 
		/// </summary>
		public void Delete()
		{
			// Here a bare null is enough, because the static overloads take three or four
			// arguments and do not compete with this one.
			Delete(null); 
		}
		
		/// <summary>
		/// Search for BiblioHold records.	
		/// </summary>
		/// <returns>BiblioHold[]</returns>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static BiblioHold[] Search(string bibID, System.Nullable<int> copyID, System.Nullable<int> holdID, System.Nullable<DateTime> holdBeginDate, string memberID)
		{
			DataSet ds;
			Database db = null; 
			string cmdText = null; 
			DbCommand cmd = null; 

			db = DatabaseFactory.CreateDatabase();
			cmdText = "[iLibrary].BiblioHold_SEARCH";

			// Each null argument is passed through as a search value. Search() passes five nulls
			// for the wildcard search, and the procedure decides how a null filter is applied.
			cmd = db.GetStoredProcCommand(cmdText, new object[]{bibID, copyID, holdID, holdBeginDate, memberID});
			ds = db.ExecuteDataSet(cmd);

       		// The first result table is renamed to TABLE_NAME, which MapFrom(DataSet) reads.
       		ds.Tables[0].TableName = TABLE_NAME;
			return MapFrom(ds); 
		}
		/// <summary>
		/// Search for BiblioHold records. Each result row in the returned array is an
		/// instance of this object. 
		/// </summary>
		/// <param name="searchObject">BiblioHold</param>		
		/// <returns>BiblioHold[]</returns>
		public static BiblioHold[] Search(BiblioHold searchObject)
		{
			return Search(searchObject.BibID, searchObject.CopyID, searchObject.HoldID, searchObject.HoldBeginDate, searchObject.MemberID); 
		}
		/// <summary>
		/// Wild card all fields based search.
		/// </summary>		
		/// <returns>BiblioHold[]</returns>
		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static BiblioHold[] Search()
		{
			return Search(null, null, null, null, null); 
		}

		#endregion		

	}

	#endregion 

}
