/*
 * Holds one previous-term record, a SchoolID paired with a TermID, and moves it between the
 * database and objects through the [velveria].PrevTerm_* stored procedures using Enterprise
 * Library's Database class. Reads run a procedure, name the returned table TABLE_NAME, and turn
 * rows into objects with the two MapFrom methods. Update goes the other way: MapTo builds a
 * one-row DataSet, and UpdateDataSet sends it to the update procedure. Every database call creates
 * its own Database from the default configuration. Each overload that takes a DbTransaction runs
 * on it when it is non-null, and otherwise on a connection of its own.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Data.Common;
using System.Data.SqlTypes;
using Microsoft.Practices.EnterpriseLibrary.Data;
namespace VelveRia.Classes.Data.School {
	[Serializable()]
	[DataObject()]
	public class PrevTerm {
	

		/// <summary>
		/// Initializing constructor.
		/// </summary>
		
		
		public PrevTerm(){
		}
		
		

		private String _schoolID;
		
		
		public String SchoolID
		{
			get { return _schoolID; }
			set { _schoolID = value; }
		}
		
		private String _termID;
		
		
		public String TermID
		{
			get { return _termID; }
			set { _termID = value; }
		}
		

		/// <summary>
		/// Appends this object as one row to the TABLE_NAME table of ds, creating the table if it
		/// is absent. It adds the SchoolID and TermID columns every time, so it expects a DataSet
		/// that lacks them, which Update provides by passing a new one.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			if( ds == null )
				ds = new DataSet();
			if( ds.Tables[TABLE_NAME] == null)
				ds.Tables.Add(TABLE_NAME);
			// Table columns
			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(System.String)); 
			ds.Tables[TABLE_NAME].Columns.Add("TermID", typeof(System.String)); 
			// Fill the table columns
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
			// Null properties are stored as DBNull.Value, which MapFrom turns back into null.
			if (this.SchoolID == null)
				dr["SchoolID"] = DBNull.Value;
			else dr["SchoolID"] = this.SchoolID;
			if (this.TermID == null)
				dr["TermID"] = DBNull.Value;
			else dr["TermID"] = this.TermID;
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}


		/// <summary>
		/// Reads the SchoolID and TermID columns of one row into this object, with DBNull becoming
		/// null; the row must have both columns, or the DataRow indexer throws.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
			this.SchoolID = dr["SchoolID"] != DBNull.Value? Convert.ToString(dr["SchoolID"]): null;
			this.TermID = dr["TermID"] != DBNull.Value? Convert.ToString(dr["TermID"]): null;
		}

		//maps several rows from a dataset.
		public static PrevTerm[] MapFrom(DataSet ds)
		{
			List<PrevTerm> PrevTermCollection = new List<PrevTerm>();

			// A null DataSet throws, and a table with no rows gives an empty array; otherwise
			// every row becomes a new PrevTerm, in row order.
			if (ds == null)
				throw new ApplicationException("Cannot map to dataset null.");
			else if (ds.Tables[TABLE_NAME].Rows.Count == 0)
				return PrevTermCollection.ToArray();
			else if (ds.Tables[TABLE_NAME] == null)
				throw new ApplicationException("Cannot find table [velveria].[PrevTerm] in DataSet.");
			else if (ds.Tables[TABLE_NAME].Rows.Count < 1)
				throw new ApplicationException("Table [velveria].[PrevTerm] is empty.");
			else
				foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows) 
				{
					PrevTerm PrevTermItem = new PrevTerm();
					PrevTermItem.MapFrom(dr);
					PrevTermCollection.Add(PrevTermItem);
				}
			return PrevTermCollection.ToArray();
		}
	



		/// <summary>
		/// Get an <c>PrevTerm</c> object.
		/// </summary>
		/// 
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static PrevTerm Get(String schoolID)
		{
			// Runs PrevTerm_SELECT for one school and maps only the first returned row; a null
			// result or an empty first table throws ApplicationException rather than returning
			// null.
			DataSet ds = new DataSet();
			
			Database database = DatabaseFactory.CreateDatabase();
      	    string sqlCommand = "[velveria].PrevTerm_SELECT";

      	    // When values are passed here, Enterprise Library discovers the procedure's parameters
      	    // and assigns the values in their declared order.
      	    DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, 
			schoolID);
			
		    ds = database.ExecuteDataSet(dbCommand);
	        if( ds == null || ds.Tables[0].Rows.Count == 0)
		throw new ApplicationException("Could not get PrevTerm ID:" + schoolID.ToString() 
		+ " from Database.");
			
			ds.Tables[0].TableName = TABLE_NAME;
			PrevTerm PrevTermItem = new PrevTerm();
			PrevTermItem.MapFrom(ds.Tables[0].Rows[0]);
			return PrevTermItem;  
		}
		
			


		/// <summary>
		/// Insert an <c>PrevTerm</c> object.
		/// </summary> 

		
			
		public void Insert(String schoolID, String termID, DbTransaction transaction)
		{
			// Adds a row through PrevTerm_INSERT with the two values in parameter order; any
			// scalar the procedure returns is discarded.
			Database database = DatabaseFactory.CreateDatabase();
      	    string sqlCommand = "[velveria].PrevTerm_INSERT";

      	    DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, 
			schoolID, termID);
			
			// A non-null transaction makes the insert part of the caller's unit of work; null runs
			// it on a connection that the Database opens and closes itself.
			if(transaction ==null)
		      database.ExecuteScalar(dbCommand);
            else database.ExecuteScalar(dbCommand, transaction);
		}
			
        [DataObjectMethod(DataObjectMethodType.Insert, true)] 
		public void Insert(String schoolID, String termID)
		{
			Insert(schoolID, termID , null);
		}

		public void Insert(DbTransaction transaction)
		{
			Insert(SchoolID, TermID, transaction );
			
		}

		public void Insert()
		{
			// Null binds to the DbTransaction overload, the only one-argument Insert, so this
			// saves the current properties without a transaction.
			Insert(null);
		}

		/// <summary>
		/// Update an <c>PrevTerm</c> object.
		/// </summary>


		public static void Update(string schoolID, string termID, DbTransaction transaction)
		{
	
            DataSet ds;

			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].PrevTerm_UPDATE";

			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
			// DiscoverParameters fetches the procedure's parameter list from the server so that
			// values can be set by name below.
			database.DiscoverParameters(dbCommand);
			dbCommand.Parameters["@schoolID"].Value = schoolID;
			// A null termID is sent as DBNull.Value, so the parameter carries SQL NULL.
			dbCommand.Parameters["@termID"].Value = (object)termID ?? DBNull.Value;
			if (transaction ==null)
				database.ExecuteNonQuery(dbCommand);
			else database.ExecuteNonQuery(dbCommand, transaction);
		}

       	[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string schoolID, string termID)
		{
			Update(schoolID, termID,  null);
		}
	
		public static void Update(PrevTerm prevTerm)
		{
			prevTerm.Update();
		}
		
		public static void Update(PrevTerm prevTerm, DbTransaction transaction)
		{
			prevTerm.Update(transaction);
		}

		public  void Update(DbTransaction transaction)
		{
			DataSet ds;

			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].PrevTerm_UPDATE";

			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
			database.DiscoverParameters(dbCommand);
			// SourceColumn binds each parameter to the matching column of the row MapTo builds, so
			// UpdateDataSet fills the parameters from that row.
			dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
			dbCommand.Parameters["@termID"].SourceColumn = "TermID";
			
			ds = new DataSet();
			MapTo(ds);
			// AcceptChanges followed by SetModified moves the new row from Added to Modified, so
			// UpdateDataSet runs it through the update command. An Added row would go to the
			// insert command, which is null here.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();
			if (transaction ==null)
				database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
			else database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
		}
		
		public  void Update()
		{
			Update((DbTransaction)null);
		}

		/// <summary>
		/// Delete an <c>PrevTerm</c> object.
		/// </summary>

     	[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(String schoolID, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].PrevTerm_DELETE";

			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, schoolID);
			if(transaction != null)
			{
				database.ExecuteNonQuery(dbCommand, transaction);
			}
			else
			{
				database.ExecuteNonQuery(dbCommand);
			}
		}
		
		[DataObjectMethod(DataObjectMethodType.Delete, true)]
		public static void Delete(String schoolID)
		{
			Delete(schoolID, null);
		}
		
		public void Delete(DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].PrevTerm_DELETE";

			// The instance form deletes by the object's current SchoolID; TermID is not sent.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, SchoolID);
			
			if(transaction != null)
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
			Delete((DbTransaction)null);
		}


		/// <summary>
		/// Search for <c>PrevTerm</c> object(s).
		/// </summary>
		
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static PrevTerm[] Search(String schoolID, 
		String termID)
		{
			
			DataSet ds;
		
			Database database = DatabaseFactory.CreateDatabase();
			// Both filters go to PrevTerm_SEARCH positionally, and how nulls are treated depends
			// on the procedure.
			string sqlCommand = "[velveria].PrevTerm_SEARCH";

			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, 
			schoolID, 
			termID);
            ds = database.ExecuteDataSet(dbCommand);
			// The first result table is renamed to TABLE_NAME because MapFrom(DataSet) looks the
			// table up by that name.
			ds.Tables[0].TableName = TABLE_NAME;
			return MapFrom(ds);
		}

		public static PrevTerm[] Search(PrevTerm searchObject)
		{
			return Search(searchObject.SchoolID, 
			searchObject.TermID);
		}
		
		/// <summary>
		/// Marked as the default Select for data source controls; it sends null for both filters.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static PrevTerm[] Search()
		{
			return Search(null, null);
		}
	
        //member variables
		static readonly String TABLE_NAME = "[velveria].[PrevTerm]";
		
	}
	
}
