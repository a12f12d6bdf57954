/*
 * Holds one fund-signature record and maps it to and from a DataRow, with each value that is null
 * in C# stored as DBNull in the row. It runs the [myfinance].FundSign_* stored procedures through
 * the Enterprise Library Database. Static members marked DataObjectMethod let an ObjectDataSource
 * select, insert, update and delete. Each call gets its own Database from
 * DatabaseFactory.CreateDatabase(). Every write has an overload that takes a DbTransaction, and
 * null means the command runs outside any transaction. Reads run ExecuteDataSet and then MapFrom,
 * while the instance Update runs MapTo and then UpdateDataSet.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Data.SqlClient;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Data.Sql;
using System.Data.Common;
using Microsoft.Practices.EnterpriseLibrary.Data;
  

namespace VelveRia.Classes.Data.School {
	[Serializable] 
	[DataObject]
	
	public class FundSign
	{								
		/// <summary>
		/// Every field starts null and stays null until it is set, and MapTo writes a null field as
		/// DBNull.
		/// </summary>
		private String _schoolID;		
		private String _title = null;		
		private byte[] _signature = null;		
		private String _contentType = null;		
		private String _descr = null;		
		/// <summary>
		/// Nullable so an unknown value can be stored as DBNull instead of being forced to false.
		/// </summary>
		private Nullable<Boolean> _onBill = null;		

		public String SchoolID
		{
			get 
			{ 
				return _schoolID; 
			}
			set 
			{
				_schoolID = value;
			}
		}

		public String Title
		{
			get 
			{ 
				return _title; 
			}
			set 
			{
				_title = value;
			}
		}

		public byte[] Signature
		{
			get 
			{ 
				return _signature; 
			}
			set 
			{
				_signature = value;
			}
		}

		public String ContentType
		{
			get 
			{ 
				return _contentType; 
			}
			set 
			{
				_contentType = value;
			}
		}

		public String Descr
		{
			get 
			{ 
				return _descr; 
			}
			set 
			{
				_descr = value;
			}
		}

		public Nullable<Boolean> OnBill
		{
			get 
			{ 
				return _onBill; 
			}
			set 
			{
				_onBill = value;
			}
		}

		#region Methods
		/// <summary>
		/// Builds a one-row table from the current property values, and Update(DbTransaction) sends
		/// that row to the database. The columns are added without checking, so the DataSet must
		/// not already hold these columns under TABLE_NAME, or Columns.Add throws.
		/// </summary>
		protected void MapTo(System.Data.DataSet ds)
		{
			if ( ds == null )
				ds = new DataSet();
				
			if ( ds.Tables["TABLE_NAME"] == null )
				ds.Tables.Add(TABLE_NAME);

			// These column names must match the SourceColumn values set in Update(DbTransaction),
			// because the adapter reads each parameter's value from the column of that name.
			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(String));
			ds.Tables[TABLE_NAME].Columns.Add("Title", typeof(String));
			ds.Tables[TABLE_NAME].Columns.Add("Signature", typeof(byte[]));
			ds.Tables[TABLE_NAME].Columns.Add("ContentType", typeof(String));
			ds.Tables[TABLE_NAME].Columns.Add("Descr", typeof(String));
			ds.Tables[TABLE_NAME].Columns.Add("onBill", typeof(Boolean));

			// The single row added below is the one that Update(DbTransaction) later reaches as
			// Rows[0].
			System.Data.DataRow dr = ds.Tables[TABLE_NAME].NewRow();
			
			if ( SchoolID == null )
				dr["SchoolID"] = System.DBNull.Value;
			else
				dr["SchoolID"] = SchoolID;

			if ( Title == null )
				dr["Title"] = System.DBNull.Value;
			else
				dr["Title"] = Title;

			if ( Signature == null )
				dr["Signature"] = System.DBNull.Value;
			else
				dr["Signature"] = Signature;

			if ( ContentType == null )
				dr["ContentType"] = System.DBNull.Value;
			else
				dr["ContentType"] = ContentType;

			if ( Descr == null )
				dr["Descr"] = System.DBNull.Value;
			else
				dr["Descr"] = Descr;

			if ( OnBill == null )
				dr["onBill"] = System.DBNull.Value;
			else
				dr["onBill"] = OnBill;

			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}

		/// <summary>
		/// Reverses MapTo, turning DBNull into null. The row must have all six columns, or the
		/// indexer throws. Signature is cast directly, so that column must hold a byte array.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
			if ( dr["SchoolID"] == System.DBNull.Value )
				SchoolID = null;
			else
				SchoolID = Convert.ToString(dr["SchoolID"]);

			if ( dr["Title"] == System.DBNull.Value )
				Title = null;
			else
				Title = Convert.ToString(dr["Title"]);

			if ( dr["Signature"] == System.DBNull.Value )
				Signature = null;
			else
				Signature = (byte[])dr["Signature"];

			if ( dr["ContentType"] == System.DBNull.Value )
				ContentType = null;
			else
				ContentType = Convert.ToString(dr["ContentType"]);

			if ( dr["Descr"] == System.DBNull.Value )
				Descr = null;
			else
				Descr = Convert.ToString(dr["Descr"]);

			// Convert.ToBoolean accepts a bool or a number, where any nonzero number gives true.
			if ( dr["onBill"] == System.DBNull.Value )
				OnBill = null;
			else
				OnBill = Convert.ToBoolean(dr["onBill"]);

		}

		/// <summary>
		/// Returns one new FundSign for each row of the table named TABLE_NAME. Get and Search
		/// rename the result table to that name before calling this.
		/// </summary>
		public static FundSign[] MapFrom(DataSet ds)
		{
			List<FundSign> list = new List<FundSign>();

			if ( ds == null )
				throw new ApplicationException("Cannot map to dataset null.");
			
			// A table with no rows returns an empty array instead of throwing.
			if ( ds.Tables[TABLE_NAME].Rows.Count == 0 )
				return list.ToArray();
			
			if ( ds.Tables[TABLE_NAME] == null )
				throw new ApplicationException("Cannot find table " + TABLE_NAME + " in DataSet.");

			if ( ds.Tables[TABLE_NAME].Rows.Count < 1 )
				throw new ApplicationException("Table " + TABLE_NAME + " is empty.");

			foreach ( DataRow dr in ds.Tables[TABLE_NAME].Rows )
			{
				FundSign searchObject = new FundSign();
				searchObject.MapFrom(dr);
				list.Add(searchObject);
			}

			return list.ToArray();
		}
		#endregion

		#region SPROC myfinance.FundSign_SELECT
		/// <summary>
		/// Selects a single record from the database based on its primary key.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]

		public static FundSign Get(String schoolID)
		{
			// Loads the record whose key is schoolID and maps only the first returned row.
			DataSet ds;
			
			FundSign searchObject = new FundSign();
			
			string sSql = "[myfinance].FundSign_SELECT";

			Database database = DatabaseFactory.CreateDatabase();

			// When values are passed, Enterprise Library discovers the procedure's parameters and
			// assigns these values in order, so their order must match the procedure's parameter
			// list.
			DbCommand dbCommand = database.GetStoredProcCommand(sSql, schoolID);
			
			ds = database.ExecuteDataSet(dbCommand);
			
			// A missing row is reported as an ApplicationException that includes the requested ID.
			if( ds == null || ds.Tables[0].Rows.Count == 0 )
				throw new ApplicationException("Could not get FundSign ID:" + schoolID.ToString() + " from Database.");

			ds.Tables[0].TableName = TABLE_NAME;
			searchObject.MapFrom(ds.Tables[0].Rows[0]);

			return searchObject;
		}

		#endregion

		#region SPROC myfinance.FundSign_INSERT
		/// <summary>
		/// Inserts a record into the database.
		/// </summary>

		public void Insert
		(
			String schoolID,
			String title,
			byte[] signature,
			String contentType,
			String descr,
			Nullable<Boolean> onBill,
			DbTransaction transaction
		)
		{
			// The six values are passed by position in this order, and the scalar the procedure
			// returns is discarded.
			Database database = DatabaseFactory.CreateDatabase();

			string sSql = "[myfinance].FundSign_INSERT";

			// A null value such as onBill left unset is passed on as it is, inside the positional
			// value list.
			DbCommand dbCommand = database.GetStoredProcCommand(sSql, schoolID, title, signature, contentType, descr, onBill);
			
			if ( transaction == null )
				database.ExecuteScalar(dbCommand);
			else
				database.ExecuteScalar(dbCommand, transaction);
		}
		
		// Initiated by the ObjectDataSource
		[DataObjectMethod(DataObjectMethodType.Insert, true)]

		public void Insert
		(
			String schoolID,
			String title,
			byte[] signature,
			String contentType,
			String descr,
			Nullable<Boolean> onBill
		)		
		{
			// The ObjectDataSource path always runs with no transaction.
			Insert(schoolID, title, signature, contentType, descr, onBill, null);
		}
		
		
		/// <summary>
		/// Inserts a record into the database.
		/// </summary>
		/// <param name="transaction">Used to maintain integrity by being able to roll back other data changes if an error occurs within the transaction.</param>

		public void Insert(DbTransaction transaction)
		{		
			// Inserts the object's current property values.
			Insert(SchoolID, Title, Signature, ContentType, Descr, OnBill, transaction);
		}

		public void Insert()
		{		
			Insert(null);
		}

		#endregion

		#region SPROC myfinance.FundSign_UPDATE
		/// <summary>
		/// Updates a record in the database. Primary key cannot be changed and is the field that is matched to update.
		/// </summary>

		public static void Update
		(
			String schoolID,
			String title,
			byte[] signature,
			String contentType,
			String descr,
			Nullable<Boolean> onBill,
			DbTransaction transaction
		)
		{
			// Sets each parameter by name instead of by position. Each value is cast to object so
			// that ?? can put DBNull in place of a null of any type.
			Database database = DatabaseFactory.CreateDatabase();

			string sSql = "[myfinance].FundSign_UPDATE";

			DbCommand dbCommand = database.GetStoredProcCommand(sSql);
			
			// DiscoverParameters reads the parameter list from the database, so the names used
			// below must match the procedure exactly, or the indexer throws. The cast to
			// SqlParameter expects the SQL Server provider.
			database.DiscoverParameters(dbCommand);

			((SqlParameter)dbCommand.Parameters["@schoolID"]).Value = (object)schoolID ?? System.DBNull.Value;
			((SqlParameter)dbCommand.Parameters["@title"]).Value = (object)title ?? System.DBNull.Value;
			((SqlParameter)dbCommand.Parameters["@signature"]).Value = (object)signature ?? System.DBNull.Value;
			((SqlParameter)dbCommand.Parameters["@contentType"]).Value = (object)contentType ?? System.DBNull.Value;
			((SqlParameter)dbCommand.Parameters["@descr"]).Value = (object)descr ?? System.DBNull.Value;
			((SqlParameter)dbCommand.Parameters["@onBill"]).Value = (object)onBill ?? System.DBNull.Value;

			if ( transaction == null )			
				database.ExecuteNonQuery(dbCommand);			
			else
				database.ExecuteNonQuery(dbCommand, transaction);
		}
		
		// Initiated by the ObjectDataSource
		[DataObjectMethod(DataObjectMethodType.Update, true)]

		public static void Update
		(
			String schoolID,
			String title,
			byte[] signature,
			String contentType,
			String descr,
			Nullable<Boolean> onBill
		)		
		{
			// The ObjectDataSource path always runs with no transaction.
			Update(schoolID, title, signature, contentType, descr, onBill, null);
		}
		
		
		/// <summary>
		/// Updates a record in the database. Primary key cannot be changed and is the field that is matched to update.
		/// </summary>

		// Initiated by an external object
		public static void Update(FundSign fundSign)
		{																
			// Passes the work to the instance Update, which sends the object's properties through
			// a DataSet.
			fundSign.Update();
		}

		// Initiated by an external object
		public static void Update(FundSign fundSign, DbTransaction transaction)
		{								
			fundSign.Update(transaction);
		}


		/// <summary>
		/// Updates a record in the database. Primary key cannot be changed and is the field that is matched to update.
		/// </summary>

		
		public void Update
		(
			DbTransaction transaction
		)
		{
			// Unlike the static Update, this one gives parameters no values. It binds each
			// parameter to a column through SourceColumn and lets UpdateDataSet fill them from a
			// one-row DataSet built by MapTo.
			Database database = DatabaseFactory.CreateDatabase();

			string sSql = "[myfinance].FundSign_UPDATE";

			DbCommand dbCommand = database.GetStoredProcCommand(sSql);
			
			database.DiscoverParameters(dbCommand);

			((SqlParameter)dbCommand.Parameters["@schoolID"]).SourceColumn = "SchoolID";
			((SqlParameter)dbCommand.Parameters["@title"]).SourceColumn = "Title";
			((SqlParameter)dbCommand.Parameters["@signature"]).SourceColumn = "Signature";
			((SqlParameter)dbCommand.Parameters["@contentType"]).SourceColumn = "ContentType";
			((SqlParameter)dbCommand.Parameters["@descr"]).SourceColumn = "Descr";
			((SqlParameter)dbCommand.Parameters["@onBill"]).SourceColumn = "onBill";

			DataSet ds = new DataSet(); 

			this.MapTo(ds);

			// AcceptChanges turns the new row from Added to Unchanged, and SetModified then marks
			// it Modified. The adapter then sends it to the update command, not to the insert
			// command, which is passed as null.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();

			// The overload without a transaction uses UpdateBehavior.Standard, and the other one
			// runs inside the caller's transaction.
			if ( transaction == null )
				database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
			else
				database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
		}

		/// <summary>
		/// Updates a record in the database. Primary key cannot be changed and is the field that is matched to update.
		/// </summary>
		
		public void Update
		(
		)
		{
			this.Update(null);
		}
		
		
		#endregion

		#region SPROC myfinance.FundSign_DELETE
		[DataObjectMethod(DataObjectMethodType.Delete, false)]

		public static void Delete(String schoolID, DbTransaction transaction)
		{
			// Only the key is passed to the delete procedure.
			Database database = DatabaseFactory.CreateDatabase();

			string sSql = "[myfinance].FundSign_DELETE";

			DbCommand dbCommand = database.GetStoredProcCommand(sSql, schoolID);

			if ( transaction != null )
			{
				database.ExecuteNonQuery(dbCommand, transaction);
			}
			else
			{
				database.ExecuteNonQuery(dbCommand);
			}

		}

		// Initiated by the ObjectDataSource
		[DataObjectMethod(DataObjectMethodType.Delete, true)]

		public static void Delete(String schoolID)
		{
			FundSign.Delete(schoolID, null);
		}
		
		
		/// <summary>
		/// Deletes the record whose key is the object's current SchoolID.
		/// </summary>
		public void Delete(DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();

			string sSql = "[myfinance].FundSign_DELETE";

			DbCommand dbCommand = database.GetStoredProcCommand(sSql, SchoolID);

			if ( transaction != null )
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
			this.Delete(null);
		}
		
		#endregion
		
		#region SPROC myfinance.FundSign_SEARCH
		/// <summary>
		/// Selects a collection of records from the database. Intended to be used as a search.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]

		public static FundSign[] Search
		(
			String schoolID,
			String title,
			byte[] signature,
			String contentType,
			String descr,
			Nullable<Boolean> onBill
		)
		{
			// Each filter, null ones included, is passed by position in the same order as in
			// Insert.
			DataSet ds;			

			string sSql = "[myfinance].FundSign_SEARCH";

			Database database = DatabaseFactory.CreateDatabase();

			DbCommand dbCommand = database.GetStoredProcCommand(sSql, schoolID, title, signature, contentType, descr, onBill);
			
			ds = database.ExecuteDataSet(dbCommand);

			// The rename is needed because MapFrom(DataSet) looks the table up by TABLE_NAME.
			ds.Tables[0].TableName = FundSign.TABLE_NAME;

			return MapFrom(ds);
		}
		
		
		/// <summary>
		/// Selects a collection of records from the database. Intended to be used as a search.
		/// </summary>
		public static FundSign[] Search(FundSign searchObject)
		{			
			// Uses the example object's property values as the search filters.
			return Search
			(
				searchObject.SchoolID, searchObject.Title, searchObject.Signature,
				searchObject.ContentType, searchObject.Descr, searchObject.OnBill			);
		}
				
		[DataObjectMethod(DataObjectMethodType.Select, true)]

		public static FundSign[] Search()
		{
			// Calls the search with every filter null. It is marked as the ObjectDataSource's
			// default select.
			return Search(null, null, null, null, null, null);
		}

		#endregion

		/// <summary>
		/// Used as the DataTable name in MapTo, MapFrom and UpdateDataSet.
		/// </summary>
		private static readonly string TABLE_NAME = "[myfinance].[FundSign]";
	}
}
