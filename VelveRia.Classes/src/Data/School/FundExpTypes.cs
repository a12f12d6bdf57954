using System;
using System.Data;
using System.Data.Common;
using System.ComponentModel;
using System.Collections.Generic;
using Microsoft.Practices.EnterpriseLibrary.Data;
using System.Data.SqlTypes;
using System.Data.SqlClient;


namespace VelveRia.Classes.Data.School
{
    /// <summary>
    /// Object representation of Table [myfinance].[FundExpTypes].
    /// </summary>
    /// <remarks>
    /// <para>Database [velveRia] </para>
    /// <para>This is a high performance, class that allows create, read, update and delete 
    /// rows from the associated table.</para>
    /// <para>By manualy supplying conditions you can perform other filtering.</para>
    /// </remarks>
    [Serializable]
    [DataObject]
    public class FundExpTypes
    {
        #region Constructors 
    	
        /// <summary>
        /// Name given to the single table in every DataSet built or read here. MapFrom(DataSet)
        /// looks the table up by this name, so Get and Search rename the first result table to it
        /// before mapping.
        /// </summary>
        private static readonly string TABLE_NAME = "[myfinance].[FundExpTypes]";

  
        #endregion

        #region Public Properties

        private string _expenseTypeID;
        public string ExpenseTypeID
        {
            get { return _expenseTypeID; }
            set { _expenseTypeID = value; }
        }

    	private string _schoolID;
        public string SchoolID
        {
            get { return _schoolID; }
            set { _schoolID = value; }
        }

    	private string _expenseType;
        public string ExpenseType
        {
            get { return _expenseType; }
            set { _expenseType = value; }
        }

    
    	/// <summary>
        /// Maps all columns/values to a new row in the DataSet.
    	/// </summary>
    	protected void MapTo(DataSet ds)
    	{
    		if (ds == null)
    			ds = new DataSet();
    
    		// Columns are added right after this check with no test for whether they already
    		// exist, so MapTo expects a DataSet that does not yet hold this table.
    		if (ds.Tables["TABLE_NAME"] == null)
    			ds.Tables.Add(TABLE_NAME);
    
    		ds.Tables[TABLE_NAME].Columns.Add("ExpenseTypeID", typeof(string));
    		ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
    		ds.Tables[TABLE_NAME].Columns.Add("ExpenseType", typeof(string));
    
    		DataRow dr = ds.Tables[TABLE_NAME].NewRow();
    		     
    		// A null property becomes DBNull so the row carries a database null rather than an
    		// empty string.
    		if (ExpenseTypeID == null)
    			dr["ExpenseTypeID"] = DBNull.Value;
    		else
    			dr["ExpenseTypeID"] = ExpenseTypeID;
    
    		if (SchoolID == null)
    			dr["SchoolID"] = DBNull.Value;
    		else
    			dr["SchoolID"] = SchoolID;
    
    		if (ExpenseType == null)
    			dr["ExpenseType"] = DBNull.Value;
    		else
    			dr["ExpenseType"] = ExpenseType;
    
    		ds.Tables[TABLE_NAME].Rows.Add(dr);
    	}
    	
    	/// <summary>
    	/// Maps the columns/values from given row to class properties.
    	/// </summary>
    	protected void MapFrom(DataRow dr)
    	{
    		// DBNull becomes null. Any other value is turned into a string, so a non-text key
    		// column still maps to a string property.
    		ExpenseTypeID = dr["ExpenseTypeID"] == DBNull.Value ? null : Convert.ToString(dr["ExpenseTypeID"]);
    		SchoolID = dr["SchoolID"] == DBNull.Value ? null : Convert.ToString(dr["SchoolID"]);
    		ExpenseType = dr["ExpenseType"] == DBNull.Value ? null : Convert.ToString(dr["ExpenseType"]);
    	
    	}
    	
    	/// <summary>
    	/// Maps the columns/values from given table to class properties.
    	/// </summary>
    	/// <remarks>One to many mapping.</remarks>
    	public static FundExpTypes[] MapFrom(DataSet ds)
    	{
    		// The list is created before the checks so a table with no rows can return an empty
    		// array rather than null.
    		List<FundExpTypes> lst = new List<FundExpTypes>();
    		
    		if (ds == null)
    			throw new ApplicationException("Cannot map to dataset null.");
    
    		if (ds.Tables[TABLE_NAME].Rows.Count == 0)
    			return lst.ToArray();
    
    		if (ds.Tables[TABLE_NAME] == null)
    			throw new ApplicationException("Cannot find table [myfinance].[FundExpTypes] " +
    				"in DataSet.");
    
    		if (ds.Tables[TABLE_NAME].Rows.Count < 1)
    			throw new ApplicationException("Table [myfinance].[FundExpTypes] " +
    				"is empty.");
    
    		// Rows are mapped in the order the stored procedure returned them, one new instance
    		// per row.
    		foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
    		{
    			FundExpTypes t = new FundExpTypes();
    			t.MapFrom(dr);
    			lst.Add(t);
    		}
    		return lst.ToArray();
    	}

        #endregion

        #region CRUD Operations

  

        /// <summary>
        /// Selects a record from [myfinance].[FundExpTypes].
        /// </summary>
        /// <returns>An instance object.</returns>
    	[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, false)]
    	public static FundExpTypes Get(string expenseTypeID, string schoolID)
    	{
    		DataSet ds;
    		FundExpTypes t = new FundExpTypes();
    		
    		Database db = DatabaseFactory.CreateDatabase();
    		string sqlCommand = "[myfinance].FundExpTypes_SELECT";
    		
    		// Values passed here are matched to the procedure's parameters by position, so the
    		// argument order must follow the parameter order of FundExpTypes_SELECT.
    		DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, expenseTypeID, schoolID);
    		ds = db.ExecuteDataSet(dbCommand);
    
    		// An empty result raises an exception instead of returning null. Callers that need to
    		// test whether a row exists must catch it or use Search.
    		if (ds == null || ds.Tables[0].Rows.Count == 0)
    			throw new ApplicationException("Could not get FundExpTypes ID:" + expenseTypeID.ToString() 
    				+ schoolID.ToString() + " from Database.");
    		
    		ds.Tables[0].TableName = TABLE_NAME;
    		// Only the first returned row is mapped. Any further rows are ignored.
    		t.MapFrom(ds.Tables[0].Rows[0]);
    		return t;
    	}



        #region Insert
    	
    	/// <summary>
        /// Inserts the specified transaction to the database.
    	/// </summary>
    	public void Insert(string expenseTypeID, string schoolID, string expenseType, DbTransaction transaction)
    	{
    		Database db = DatabaseFactory.CreateDatabase();
    		string sqlCommand = "[myfinance].FundExpTypes_INSERT";
    		
    		// The values are bound by position, so their order must match the parameter order of
    		// FundExpTypes_INSERT.
    		DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, expenseTypeID, schoolID, expenseType);
    		
    		if (transaction == null)
    			db.ExecuteScalar(dbCommand);
    		else
    			db.ExecuteScalar(dbCommand, transaction);
    	}

        /// <summary>
        /// Inserts the specified transaction to the database.
        /// </summary>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Insert, true)]
        public void Insert(string expenseTypeID, string schoolID, string expenseType)
        {
            Insert(expenseTypeID, schoolID, expenseType, null);
        }

        /// <summary>
        /// Inserts this instance using the given transaction.
        /// </summary>
        public void Insert(DbTransaction transaction)
        {
            // Uses the current property values. A null property is sent as a null argument.
            Insert(ExpenseTypeID, SchoolID, ExpenseType, transaction);
        }

        /// <summary>
        /// Inserts to database.
        /// </summary>
        public void Insert()
        {
            Insert(null);
        }
        #endregion

        #region Update
        /// <summary>
        /// Updates the specified transaction in the database.
        /// </summary>
        public static void Update(string expenseTypeID, string schoolID, string expenseType, DbTransaction transaction)
        {
            DataSet ds;
            
            Database db = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[myfinance].FundExpTypes_UPDATE";
            // DiscoverParameters needs an extra round trip to the database to read the procedure's
            // signature before the update runs.
            DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand);
            db.DiscoverParameters(dbCommand);
            dbCommand.Parameters["@expenseTypeID"].Value = expenseTypeID;
            dbCommand.Parameters["@schoolID"].Value = schoolID;
            dbCommand.Parameters["@expenseType"].Value = (object)expenseType ?? DBNull.Value;
            
            if (transaction == null)
                db.ExecuteNonQuery(dbCommand);
            else
                db.ExecuteNonQuery(dbCommand, transaction);
        }

        /// <summary>
        /// Updates the specified transaction in the database.
        /// </summary>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Update, true)]
        public static void Update(string expenseTypeID, string schoolID, string expenseType)
        {
            Update(expenseTypeID, schoolID, expenseType, null);
        }

        /// <summary>
        /// Updates the specified FundExpTypes Object in the database.
        /// </summary>
        public static void Update(FundExpTypes fundExpTypes)
        {
            fundExpTypes.Update();
        }

        /// <summary>
        /// Updates the specified FundExpTypes Object in the database.
        /// </summary>
        public static void Update(FundExpTypes fundExpTypes, DbTransaction transaction)
        {
            fundExpTypes.Update(transaction);
        }
        
        /// <summary>
        /// Updates the specified transaction in the database.
        /// </summary>
        public void Update(DbTransaction transaction)
        {
            DataSet ds;
            
            Database db = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[myfinance].FundExpTypes_UPDATE";
            DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand);
            db.DiscoverParameters(dbCommand);
    		// SourceColumn names must equal the column names MapTo creates, or the adapter cannot
    		// fill the parameter from the row.
    		dbCommand.Parameters["@expenseTypeID"].SourceColumn = "ExpenseTypeID";
    		dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
    		dbCommand.Parameters["@expenseType"].SourceColumn = "ExpenseType";
            
            ds = new DataSet();
            MapTo(ds);
            // AcceptChanges turns the new row from Added into Unchanged, and SetModified then
            // marks it Modified. Without both steps the adapter would treat the row as an insert,
            // and no insert command is supplied.
            ds.AcceptChanges();
            ds.Tables[0].Rows[0].SetModified();
            
            // Only the update command is passed, with null for insert and delete, so just the one
            // modified row is written.
            if (transaction == null)
                db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
            else
                db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
        }
        
        /// <summary>
        /// Updates the specified transaction in the database.
        /// </summary>
        public void Update()
        {
            Update((DbTransaction)null);
        }

        #endregion

        #region Delete

       /// <summary>
        /// Deletes the specified transaction from the database.
        /// </summary>
    	[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Delete, false)]
    	public static void Delete(string expenseTypeID, string schoolID, DbTransaction transaction)
    	{
    		Database db = DatabaseFactory.CreateDatabase();
    		string sqlCommand = "[myfinance].FundExpTypes_DELETE";
    		
    		// Values are bound by position in the parameter order of FundExpTypes_DELETE: expense
    		// type first, then school.
    		DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, expenseTypeID, schoolID);
    		
    		if (transaction != null)
    		{
    			db.ExecuteNonQuery(dbCommand, transaction);
    		}
    		else
    		{
    			db.ExecuteNonQuery(dbCommand);
    		}
    	}

        /// <summary>
        /// Deletes the specified transaction from the database.
        /// </summary>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Delete, true)]
        public static void Delete(string expenseTypeID, string schoolID)
        {
            Delete(expenseTypeID, schoolID, null);
        }
        
        /// <summary>
        /// Deletes the specified transaction from the database.
        /// </summary>
    	public void Delete(DbTransaction transaction)
    	{
    		Database db = DatabaseFactory.CreateDatabase();
    		string sqlCommand = "[myfinance].FundExpTypes_DELETE";

    		// Deletes using the current key properties. Other properties are not sent.
    		DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, ExpenseTypeID, SchoolID);
    		
    		if (transaction != null)
    		{
    			db.ExecuteNonQuery(dbCommand, transaction);
    		}
    		else
    		{
    			db.ExecuteNonQuery(dbCommand);
    		}
    	}

        /// <summary>
        /// Deletes this instance from the database.
        /// </summary>
        public void Delete()
        {
            Delete(null);
        }

        #endregion


        #endregion
        
        #region Search Methods



        /// <summary>
    	/// Searches for records in database that match the given value(s) and 
    	/// returns instances that map to the rows having the searched 
    	/// values.
    	/// </summary>
    	[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, false)]
    	public static FundExpTypes[] Search(
    		string expenseTypeID, 
    		string schoolID, 
    		string expenseType)
    	{
    		DataSet ds;
    		
    		Database db = DatabaseFactory.CreateDatabase();
    		string sqlCommand = "[myfinance].FundExpTypes_SEARCH";
    		
    		// Every criterion is passed by position, including nulls. The argument order must
    		// match the parameter order of FundExpTypes_SEARCH.
    		DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, 
    			expenseTypeID, 
    			schoolID, 
    			expenseType);
    		ds = db.ExecuteDataSet(dbCommand);
    				
    		// The first result table is renamed so MapFrom(DataSet) can find it under TABLE_NAME.
    		ds.Tables[0].TableName = TABLE_NAME;
    		return MapFrom(ds);
    	}

    	/// <summary>
    	/// Searches for records in database that match value(s) set in search object and 
    	/// returns instances of search object that maps to the rows and have the searched 
    	/// values.
    	/// </summary>
    	/// <param name="searchObject">The object used to search.</param>
    	public static FundExpTypes[] Search(FundExpTypes searchObject)
    	{
    		// Reads the criteria from the given object's properties, so searchObject must not be
    		// null.
    		return Search(
    			searchObject.ExpenseTypeID, 
    			searchObject.SchoolID, 
    			searchObject.ExpenseType);
    	}

        /// <summary>
        /// Returns all records.
        /// </summary>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, true)]
        public static FundExpTypes[] Search()
        {
            // Passes null for every criterion.
            return Search(null, null, null);
        }

    	#endregion Search Methods
    }
}
