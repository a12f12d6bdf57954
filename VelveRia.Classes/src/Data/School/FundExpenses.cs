/*
 * Converts rows of the [myfinance].[FundExpenses] table to and from FundExpenses objects and runs
 * the table's stored procedures for get, insert, update, delete and search. Reads come back as a
 * DataSet whose first table is renamed to TABLE_NAME, and MapFrom(DataSet) then turns each row
 * into an instance through MapFrom(DataRow). Insert, Delete, Get and Search pass their values by
 * position to GetStoredProcCommand. The static Update sets discovered parameters by name. The
 * instance Update builds a one-row DataSet with MapTo and lets UpdateDataSet bind parameters
 * through SourceColumn. Each call creates its own Database, and a null DbTransaction runs the
 * command outside any transaction.
 */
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
    /// Object representation of Table [myfinance].[FundExpenses].
    /// </summary>
    /// <remarks>
    /// <para>Database [velveRia] </para>
    /// <para>This is a high performance, class that allows create, read, update and delete 
    /// rows from the associated table.</para>
    /// <para>By manualy supplying conditions you can perform other filtering.</para>
    /// </remarks>
    [Serializable]
    [DataObject]
    public class FundExpenses
    {
        #region Constructors 
    	
        /// <summary>
        /// Key for the result table: Get and Search rename the first returned table to this name,
        /// and MapTo and UpdateDataSet use the same name, so all of them must agree on it.
        /// </summary>
        private static readonly string TABLE_NAME = "[myfinance].[FundExpenses]";

  
        #endregion

        #region Public Properties

        private string _expenseID;
        /// <summary>
        /// ExpenseID, SchoolID and TermID together form the three-part key that Get and both Delete
        /// overloads send to the procedures.
        /// </summary>
        public string ExpenseID
        {
            get { return _expenseID; }
            set { _expenseID = value; }
        }

    	private string _schoolID;
        public string SchoolID
        {
            get { return _schoolID; }
            set { _schoolID = value; }
        }

    	private string _termID;
        public string TermID
        {
            get { return _termID; }
            set { _termID = value; }
        }

    	private double? _amount;
        /// <summary>
        /// Nullable, so a missing amount round-trips as null in the object and as DBNull in rows
        /// and parameters.
        /// </summary>
        public double? Amount
        {
            get { return _amount; }
            set { _amount = value; }
        }

    	private string _expenseTypeID;
        public string ExpenseTypeID
        {
            get { return _expenseTypeID; }
            set { _expenseTypeID = value; }
        }

    	private string _descr;
        public string Descr
        {
            get { return _descr; }
            set { _descr = value; }
        }

    	private string _invoiceNo;
        public string InvoiceNo
        {
            get { return _invoiceNo; }
            set { _invoiceNo = value; }
        }

    	private string _cashierID;
        public string CashierID
        {
            get { return _cashierID; }
            set { _cashierID = value; }
        }

    	private DateTime? _expenseDate;
        /// <summary>
        /// Nullable like Amount: null here maps to DBNull in MapTo and comes back as null from
        /// MapFrom.
        /// </summary>
        public DateTime? ExpenseDate
        {
            get { return _expenseDate; }
            set { _expenseDate = value; }
        }

    
    	/// <summary>
        /// Maps all columns/values to a new row in the DataSet.
    	/// </summary>
    	protected void MapTo(DataSet ds)
    	{
    		// The instance Update always passes a freshly created DataSet, so this branch is not
    		// reached from that path.
    		if (ds == null)
    			ds = new DataSet();
    
    		if (ds.Tables["TABLE_NAME"] == null)
    			ds.Tables.Add(TABLE_NAME);
    
    		// These column names must equal the SourceColumn values set in Update(DbTransaction),
    		// because the adapter reads each parameter's value from the column of that name.
    		ds.Tables[TABLE_NAME].Columns.Add("ExpenseID", typeof(string));
    		ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
    		ds.Tables[TABLE_NAME].Columns.Add("TermID", typeof(string));
    		ds.Tables[TABLE_NAME].Columns.Add("Amount", typeof(double));
    		ds.Tables[TABLE_NAME].Columns.Add("ExpenseTypeID", typeof(string));
    		ds.Tables[TABLE_NAME].Columns.Add("Descr", typeof(string));
    		ds.Tables[TABLE_NAME].Columns.Add("InvoiceNo", typeof(string));
    		ds.Tables[TABLE_NAME].Columns.Add("CashierID", typeof(string));
    		ds.Tables[TABLE_NAME].Columns.Add("ExpenseDate", typeof(DateTime));
    
    		// NewRow gives a detached row with the nine columns above, and each one is filled from
    		// its property or set to DBNull when the property is null.
    		DataRow dr = ds.Tables[TABLE_NAME].NewRow();
    		     
    		if (ExpenseID == null)
    			dr["ExpenseID"] = DBNull.Value;
    		else
    			dr["ExpenseID"] = ExpenseID;
    
    		if (SchoolID == null)
    			dr["SchoolID"] = DBNull.Value;
    		else
    			dr["SchoolID"] = SchoolID;
    
    		if (TermID == null)
    			dr["TermID"] = DBNull.Value;
    		else
    			dr["TermID"] = TermID;
    
    		// A non-null Amount is stored as its double value, which matches the column type
    		// declared above.
    		if (Amount == null)
    			dr["Amount"] = DBNull.Value;
    		else
    			dr["Amount"] = Amount;
    
    		if (ExpenseTypeID == null)
    			dr["ExpenseTypeID"] = DBNull.Value;
    		else
    			dr["ExpenseTypeID"] = ExpenseTypeID;
    
    		if (Descr == null)
    			dr["Descr"] = DBNull.Value;
    		else
    			dr["Descr"] = Descr;
    
    		if (InvoiceNo == null)
    			dr["InvoiceNo"] = DBNull.Value;
    		else
    			dr["InvoiceNo"] = InvoiceNo;
    
    		if (CashierID == null)
    			dr["CashierID"] = DBNull.Value;
    		else
    			dr["CashierID"] = CashierID;
    
    		if (ExpenseDate == null)
    			dr["ExpenseDate"] = DBNull.Value;
    		else
    			dr["ExpenseDate"] = ExpenseDate;
    
    		// Adding the row leaves it in the Added state, which is why Update(DbTransaction)
    		// resets it before saving.
    		ds.Tables[TABLE_NAME].Rows.Add(dr);
    	}
    	
    	/// <summary>
    	/// Maps the columns/values from given row to class properties.
    	/// </summary>
    	protected void MapFrom(DataRow dr)
    	{
    		// Each column maps DBNull to null and converts anything else, so the row must contain
    		// all nine columns or the DataRow indexer throws.
    		ExpenseID = dr["ExpenseID"] == DBNull.Value ? null : Convert.ToString(dr["ExpenseID"]);
    		SchoolID = dr["SchoolID"] == DBNull.Value ? null : Convert.ToString(dr["SchoolID"]);
    		TermID = dr["TermID"] == DBNull.Value ? null : Convert.ToString(dr["TermID"]);
    		Amount = dr["Amount"] == DBNull.Value ? null : (double?)Convert.ToDouble(dr["Amount"]);
    		ExpenseTypeID = dr["ExpenseTypeID"] == DBNull.Value ? null : Convert.ToString(dr["ExpenseTypeID"]);
    		Descr = dr["Descr"] == DBNull.Value ? null : Convert.ToString(dr["Descr"]);
    		InvoiceNo = dr["InvoiceNo"] == DBNull.Value ? null : Convert.ToString(dr["InvoiceNo"]);
    		CashierID = dr["CashierID"] == DBNull.Value ? null : Convert.ToString(dr["CashierID"]);
    		// Convert.ToDateTime unboxes a DateTime column value and parses a string value.
    		ExpenseDate = dr["ExpenseDate"] == DBNull.Value ? null : (DateTime?)Convert.ToDateTime(dr["ExpenseDate"]);
    	
    	}
    	
    	/// <summary>
    	/// Maps the columns/values from given table to class properties.
    	/// </summary>
    	/// <remarks>One to many mapping.</remarks>
    	public static FundExpenses[] MapFrom(DataSet ds)
    	{
    		List<FundExpenses> lst = new List<FundExpenses>();
    		
    		// A null DataSet is refused with an ApplicationException instead of producing an empty
    		// result.
    		if (ds == null)
    			throw new ApplicationException("Cannot map to dataset null.");
    
    		// An empty table yields a zero-length array, so a search with no matches returns an
    		// empty array, not null.
    		if (ds.Tables[TABLE_NAME].Rows.Count == 0)
    			return lst.ToArray();
    
    		if (ds.Tables[TABLE_NAME] == null)
    			throw new ApplicationException("Cannot find table [myfinance].[FundExpenses] " +
    				"in DataSet.");
    
    		if (ds.Tables[TABLE_NAME].Rows.Count < 1)
    			throw new ApplicationException("Table [myfinance].[FundExpenses] " +
    				"is empty.");
    
    		// One instance is created per row, in the order the procedure returned them.
    		foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
    		{
    			FundExpenses t = new FundExpenses();
    			t.MapFrom(dr);
    			lst.Add(t);
    		}
    		return lst.ToArray();
    	}

        #endregion

        #region CRUD Operations

  

        /// <summary>
        /// Selects a record from [myfinance].[FundExpenses].
        /// </summary>
        /// <returns>An instance object.</returns>
    	[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, false)]
    	public static FundExpenses Get(string expenseID, string schoolID, string termID)
    	{
    		DataSet ds;
    		FundExpenses t = new FundExpenses();
    		
    		Database db = DatabaseFactory.CreateDatabase();
    		string sqlCommand = "[myfinance].FundExpenses_SELECT";
    		
    		// The three key values are assigned by position, so their order must match the
    		// parameter order of FundExpenses_SELECT.
    		DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, expenseID, schoolID, termID);
    		ds = db.ExecuteDataSet(dbCommand);
    
    		// With no matching row, an ApplicationException is thrown that names the key values
    		// concatenated without separators.
    		if (ds == null || ds.Tables[0].Rows.Count == 0)
    			throw new ApplicationException("Could not get FundExpenses ID:" + expenseID.ToString() 
    				+ schoolID.ToString() 
    				+ termID.ToString() + " from Database.");
    		
    		ds.Tables[0].TableName = TABLE_NAME;
    		// Only the first row is mapped, and any further rows returned for the same key are
    		// ignored.
    		t.MapFrom(ds.Tables[0].Rows[0]);
    		return t;
    	}



        #region Insert
    	
    	/// <summary>
        /// Inserts the specified transaction to the database.
    	/// </summary>
    	public void Insert(
    		string expenseID, 
    		string schoolID, 
    		string termID, 
    		double? amount, 
    		string expenseTypeID, 
    		string descr, 
    		string invoiceNo, 
    		string cashierID, 
    		DateTime? expenseDate, 
    		DbTransaction transaction)
    	{
    		// The Database comes from DatabaseFactory's default configuration and is created anew
    		// on every call.
    		Database db = DatabaseFactory.CreateDatabase();
    		string sqlCommand = "[myfinance].FundExpenses_INSERT";
    		
    		// Values are bound by position, so this argument order must follow
    		// FundExpenses_INSERT's parameter list exactly; swapping, say, descr and invoiceNo
    		// would store each in the other's column.
    		DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, 
    			expenseID, 
    			schoolID, 
    			termID, 
    			amount, 
    			expenseTypeID, 
    			descr, 
    			invoiceNo, 
    			cashierID, 
    			expenseDate);
    		
    		// ExecuteScalar's result is discarded; with a transaction, the command runs on that
    		// transaction's connection and commits or rolls back with it.
    		if (transaction == null)
    			db.ExecuteScalar(dbCommand);
    		else
    			db.ExecuteScalar(dbCommand, transaction);
    	}

        /// <summary>
        /// Inserts the specified transaction to the database.
        /// </summary>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Insert, true)]
        public void Insert(
    		string expenseID, 
    		string schoolID, 
    		string termID, 
    		double? amount, 
    		string expenseTypeID, 
    		string descr, 
    		string invoiceNo, 
    		string cashierID, 
    		DateTime? expenseDate)
        {
            // Passes a null transaction, so the insert runs on its own.
            Insert(expenseID, schoolID, termID, amount, expenseTypeID, descr, invoiceNo, cashierID, expenseDate, null);
        }

        /// <summary>
        /// Inserts this instance using the given transaction.
        /// </summary>
        public void Insert(DbTransaction transaction)
        {
            // Sends the current property values, so all fields must be set before calling.
            Insert(ExpenseID, SchoolID, TermID, Amount, ExpenseTypeID, Descr, InvoiceNo, CashierID, ExpenseDate, transaction);
        }

        /// <summary>
        /// Inserts to database.
        /// </summary>
        public void Insert()
        {
            // Null selects the DbTransaction overload, since it is the only single-argument
            // Insert.
            Insert(null);
        }
        #endregion

        #region Update
        /// <summary>
        /// Updates the specified transaction in the database.
        /// </summary>
        public static void Update(
    		string expenseID, 
    		string schoolID, 
    		string termID, 
    		double? amount, 
    		string expenseTypeID, 
    		string descr, 
    		string invoiceNo, 
    		string cashierID, 
    		DateTime? expenseDate, 
    		DbTransaction transaction)
        {
            DataSet ds;
            
            Database db = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[myfinance].FundExpenses_UPDATE";
            DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand);
            // DiscoverParameters asks the database for the procedure's parameters, so the names
            // indexed below must match the procedure's declarations, including the @ prefix.
            db.DiscoverParameters(dbCommand);
            // Null strings are replaced with DBNull, because a parameter whose Value is null is
            // not sent to the server.
            dbCommand.Parameters["@expenseID"].Value = (object)expenseID ?? DBNull.Value;
            dbCommand.Parameters["@schoolID"].Value = (object)schoolID ?? DBNull.Value;
            dbCommand.Parameters["@termID"].Value = (object)termID ?? DBNull.Value;
            // A null amount or date is assigned to the parameter value as DBNull.
            dbCommand.Parameters["@amount"].Value = (object)amount ?? DBNull.Value;
            dbCommand.Parameters["@expenseTypeID"].Value = (object)expenseTypeID ?? DBNull.Value;
            dbCommand.Parameters["@descr"].Value = (object)descr ?? DBNull.Value;
            dbCommand.Parameters["@invoiceNo"].Value = (object)invoiceNo ?? DBNull.Value;
            dbCommand.Parameters["@cashierID"].Value = (object)cashierID ?? DBNull.Value;
            dbCommand.Parameters["@expenseDate"].Value = (object)expenseDate ?? DBNull.Value;
            
            // ExecuteNonQuery runs the procedure and ignores its affected-row count.
            if (transaction == null)
                db.ExecuteNonQuery(dbCommand);
            else
                db.ExecuteNonQuery(dbCommand, transaction);
        }

        /// <summary>
        /// Updates the specified transaction in the database.
        /// </summary>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Update, true)]
        public static void Update(
    		string expenseID, 
    		string schoolID, 
    		string termID, 
    		double? amount, 
    		string expenseTypeID, 
    		string descr, 
    		string invoiceNo, 
    		string cashierID, 
    		DateTime? expenseDate)
        {
            // Same update outside any transaction.
            Update(expenseID, schoolID, termID, amount, expenseTypeID, descr, invoiceNo, cashierID, expenseDate, null);
        }

        /// <summary>
        /// Updates the specified FundExpenses Object in the database.
        /// </summary>
        public static void Update(FundExpenses fundExpenses)
        {
            // Delegates to the instance Update, which saves every property of the given object.
            fundExpenses.Update();
        }

        /// <summary>
        /// Updates the specified FundExpenses Object in the database.
        /// </summary>
        public static void Update(FundExpenses fundExpenses, DbTransaction transaction)
        {
            // Same as above but inside the caller's transaction.
            fundExpenses.Update(transaction);
        }
        
        /// <summary>
        /// Updates the specified transaction in the database.
        /// </summary>
        public void Update(DbTransaction transaction)
        {
            DataSet ds;
            
            Database db = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[myfinance].FundExpenses_UPDATE";
            DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand);
            db.DiscoverParameters(dbCommand);
    		// SourceColumn ties each parameter to a column of the row MapTo builds, so
    		// UpdateDataSet fills the parameters from that row rather than from Value.
    		dbCommand.Parameters["@expenseID"].SourceColumn = "ExpenseID";
    		dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
    		dbCommand.Parameters["@termID"].SourceColumn = "TermID";
    		dbCommand.Parameters["@amount"].SourceColumn = "Amount";
    		dbCommand.Parameters["@expenseTypeID"].SourceColumn = "ExpenseTypeID";
    		dbCommand.Parameters["@descr"].SourceColumn = "Descr";
    		dbCommand.Parameters["@invoiceNo"].SourceColumn = "InvoiceNo";
    		dbCommand.Parameters["@cashierID"].SourceColumn = "CashierID";
    		dbCommand.Parameters["@expenseDate"].SourceColumn = "ExpenseDate";
            
            // A fresh DataSet keeps the row that MapTo adds as the only row in Tables[0].
            ds = new DataSet();
            MapTo(ds);
            // AcceptChanges moves the row from Added to Unchanged, and SetModified then marks it
            // Modified, so only the update command runs; an Added row would need the insert
            // command, which is passed here as null.
            ds.AcceptChanges();
            ds.Tables[0].Rows[0].SetModified();
            
            // With no transaction, UpdateBehavior.Standard is used; otherwise the update runs
            // inside the given transaction.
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
            // The cast is required because a bare null would match both Update(FundExpenses) and
            // Update(DbTransaction), which makes the call ambiguous.
            Update((DbTransaction)null);
        }

        #endregion

        #region Delete

       /// <summary>
        /// Deletes the specified transaction from the database.
        /// </summary>
    	[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Delete, false)]
    	public static void Delete(string expenseID, string schoolID, string termID, DbTransaction transaction)
    	{
    		Database db = DatabaseFactory.CreateDatabase();
    		string sqlCommand = "[myfinance].FundExpenses_DELETE";
    		
    		// Key values go by position and must follow FundExpenses_DELETE's parameter order.
    		DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, expenseID, schoolID, termID);
    		
    		// A supplied transaction makes the delete part of the caller's unit of work; otherwise
    		// it runs on its own.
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
        public static void Delete(string expenseID, string schoolID, string termID)
        {
            // Same delete with no transaction.
            Delete(expenseID, schoolID, termID, null);
        }
        
        /// <summary>
        /// Deletes the specified transaction from the database.
        /// </summary>
    	public void Delete(DbTransaction transaction)
    	{
    		Database db = DatabaseFactory.CreateDatabase();
    		string sqlCommand = "[myfinance].FundExpenses_DELETE";

    		// Deletes by this instance's current key properties, so changing ExpenseID, SchoolID
    		// or TermID first targets a different row.
    		DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, ExpenseID, SchoolID, TermID);
    		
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
            // Null binds to Delete(DbTransaction), the only single-argument Delete.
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
    	public static FundExpenses[] Search(
    		string expenseID, 
    		string schoolID, 
    		string termID, 
    		double? amount, 
    		string expenseTypeID, 
    		string descr, 
    		string invoiceNo, 
    		string cashierID, 
    		DateTime? expenseDate)
    	{
    		DataSet ds;
    		
    		Database db = DatabaseFactory.CreateDatabase();
    		string sqlCommand = "[myfinance].FundExpenses_SEARCH";
    		
    		// All nine values are passed by position, including nulls, and must follow
    		// FundExpenses_SEARCH's parameter order.
    		DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, 
    			expenseID, 
    			schoolID, 
    			termID, 
    			amount, 
    			expenseTypeID, 
    			descr, 
    			invoiceNo, 
    			cashierID, 
    			expenseDate);
    		ds = db.ExecuteDataSet(dbCommand);
    				
    		// The renaming lets MapFrom(DataSet) find the results under TABLE_NAME.
    		ds.Tables[0].TableName = TABLE_NAME;
    		return MapFrom(ds);
    	}

    	/// <summary>
    	/// Searches for records in database that match value(s) set in search object and 
    	/// returns instances of search object that maps to the rows and have the searched 
    	/// values.
    	/// </summary>
    	/// <param name="searchObject">The object used to search.</param>
    	public static FundExpenses[] Search(FundExpenses searchObject)
    	{
    		// Uses every property of the search object as a search value.
    		return Search(
    			searchObject.ExpenseID, 
    			searchObject.SchoolID, 
    			searchObject.TermID, 
    			searchObject.Amount, 
    			searchObject.ExpenseTypeID, 
    			searchObject.Descr, 
    			searchObject.InvoiceNo, 
    			searchObject.CashierID, 
    			searchObject.ExpenseDate);
    	}

        /// <summary>
        /// Returns all records.
        /// </summary>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, true)]
        public static FundExpenses[] Search()
        {
            // Passes null for all nine search values.
            return Search(null, null, null, null, null, null, null, null, null);
        }

    	#endregion Search Methods
    }
}
