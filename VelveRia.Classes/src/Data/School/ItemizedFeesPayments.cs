/*
 * Represents one row of the [myfinance].[ItemizedFeesPayments] table as an object with eight
 * nullable properties, and moves it to and from the database through Enterprise Library stored
 * procedure calls. Get and Search run a select or search procedure, rename the first result table
 * to TABLE_NAME, and copy each row into a new object through MapFrom, turning DBNull into null.
 * Insert and Delete pass values by position to their procedures, and the overloads without a
 * transaction forward null, which runs the command without a transaction. The instance Update
 * instead builds a one-row DataSet with MapTo, marks that row as modified and lets UpdateDataSet
 * bind its columns to the discovered procedure parameters through SourceColumn. Each database call
 * creates its own Database from the default configuration, so calls share no state beyond the
 * object's fields.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using System.Data.SqlTypes;
using System.Data.Common;
using Microsoft.Practices.EnterpriseLibrary.Data;
using System.ComponentModel;

namespace VelveRia.Classes.Data.School
{
    #region class ItemizedFeesPayments
    /// <summary>
    /// Represents a record in table ItemizedFeesPayments

    /// </summary>
    [Serializable]
    [DataObject]
    public class ItemizedFeesPayments
    {
        #region private fields for entity ItemizedFeesPayments

        /// <summary>
        /// Used both as the procedure schema prefix in messages and as the DataTable name that
        /// MapTo creates and that MapFrom(DataSet) and UpdateDataSet look up, so result tables must
        /// be renamed to exactly this string before mapping.
        /// </summary>
        private static readonly string TABLE_NAME = "[myfinance].[ItemizedFeesPayments]";
        
        /// <summary>
        /// SchoolID, StudentID and FeesItemID together form the key passed to the select and delete
        /// procedures; TermID and the remaining fields travel only through insert, update and
        /// search.
        /// </summary>
        private string _schoolID;
        private string _studentID;
        private string _feesItemID;
        private string _termID;
        /// <summary>
        /// Nullable so that a DBNull column can round-trip as null instead of as 0 or
        /// DateTime.MinValue.
        /// </summary>
        private double? _amount;
        private double? _paid;
        private DateTime? _datePaid;
        private string _receiptNo;
        #endregion
       
        #region Public Properties

        public string SchoolID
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

        public string StudentID
        {
            get 
			{ 
				return _studentID;
			}
            set 
			{
				_studentID = value;
			}
        }

        public string FeesItemID
        {
            get 
			{ 
				return _feesItemID;
			}
            set 
			{
				_feesItemID = value;
			}
        }

        public string TermID
        {
            get 
			{ 
				return _termID;
			}
            set 
			{
				_termID = value;
			}
        }

        public double? Amount
        {
            get 
			{ 
				return _amount;
			}
            set 
			{
				_amount = value;
			}
        }

        public double? Paid
        {
            get 
			{ 
				return _paid;
			}
            set 
			{
				_paid = value;
			}
        }

        public DateTime? DatePaid
        {
            get 
			{ 
				return _datePaid;
			}
            set 
			{
				_datePaid = value;
			}
        }

        public string ReceiptNo
        {
            get 
			{ 
				return _receiptNo;
			}
            set 
			{
				_receiptNo = value;
			}
        }

        #endregion
        

        #region Methods
        /// <summary>
        /// Maps c# class with DataSet table
        /// Map to Table ItemizedFeesPayments
        /// </summary>

        protected void MapTo(DataSet ds)
        {
            // The replacement DataSet is local to this method, so rows mapped into it are not
            // visible to the caller; Update always passes its own DataSet.
            if (ds == null)
                ds = new DataSet();

            // The table is created only if absent, but the columns below are added every time, so
            // each call expects a table that does not yet have these columns.
            if (ds.Tables[TABLE_NAME] == null)
                ds.Tables.Add(TABLE_NAME);

            // Column names must match the SourceColumn values set in Update(DbTransaction),
            // because UpdateDataSet reads parameter values from these columns.
            ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("StudentID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("FeesItemID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("TermID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("Amount", typeof(double));
            ds.Tables[TABLE_NAME].Columns.Add("Paid", typeof(double));
            ds.Tables[TABLE_NAME].Columns.Add("DatePaid", typeof(DateTime));
            ds.Tables[TABLE_NAME].Columns.Add("ReceiptNo", typeof(string));
            // NewRow only builds a row with this schema; it joins the table at the Rows.Add call
            // at the end, after every column is filled.
            DataRow dr = ds.Tables[TABLE_NAME].NewRow();
            // Each null property is stored as DBNull.Value, which the nullable DataColumn accepts
            // and which reaches the procedure as SQL NULL.
            if (SchoolID == null) dr["SchoolID"] = DBNull.Value; else dr["SchoolID"] = SchoolID;
            if (StudentID == null) dr["StudentID"] = DBNull.Value; else dr["StudentID"] = StudentID;
            if (FeesItemID == null) dr["FeesItemID"] = DBNull.Value; else dr["FeesItemID"] = FeesItemID;
            if (TermID == null) dr["TermID"] = DBNull.Value; else dr["TermID"] = TermID;
            // The boxed double? holds the underlying double here, which matches the double column
            // type.
            if (Amount == null)     dr["Amount"] = DBNull.Value;     else  dr["Amount"] = Amount;
            if (Paid == null)     dr["Paid"] = DBNull.Value;     else  dr["Paid"] = Paid;
            if (DatePaid == null)     dr["DatePaid"] = DBNull.Value;     else  dr["DatePaid"] = DatePaid;
            if (ReceiptNo == null) dr["ReceiptNo"] = DBNull.Value; else dr["ReceiptNo"] = ReceiptNo;
            // The added row is in the Added state; Update changes that before it sends the
            // DataSet.
            ds.Tables[TABLE_NAME].Rows.Add(dr);
        }
        
        /// <summary>
        /// Map DataRow to Entity ItemizedFeesPayments
        /// </summary>

        protected void MapFrom(DataRow dr)
        {
            SchoolID = (dr["SchoolID"] == DBNull.Value)? null : Convert.ToString(dr["SchoolID"]);
            StudentID = (dr["StudentID"] == DBNull.Value)? null : Convert.ToString(dr["StudentID"]);
            FeesItemID = (dr["FeesItemID"] == DBNull.Value)? null : Convert.ToString(dr["FeesItemID"]);
            TermID = (dr["TermID"] == DBNull.Value)? null : Convert.ToString(dr["TermID"]);
            // The cast to double? is needed so both branches of the conditional share one type;
            // for example, a column holding 1500 gives Amount = 1500.0, and DBNull gives null.
            Amount = (dr["Amount"] == DBNull.Value)? null : (double?) Convert.ToDouble(dr["Amount"]);
            Paid = (dr["Paid"] == DBNull.Value)? null : (double?) Convert.ToDouble(dr["Paid"]);
            DatePaid = (dr["DatePaid"] == DBNull.Value)? null : (DateTime?) Convert.ToDateTime(dr["DatePaid"]);
            ReceiptNo = (dr["ReceiptNo"] == DBNull.Value)? null : Convert.ToString(dr["ReceiptNo"]);
        }

		/// <summary>
        /// Map to Table ItemizedFeesPayments
        /// </summary>
        public static ItemizedFeesPayments[] MapFrom(DataSet ds)
        {
            // Returns an empty array rather than null when there are no rows, so callers can
            // iterate the result directly.
            List<ItemizedFeesPayments> results = new List<ItemizedFeesPayments>();
            if (ds == null)
            {
                throw new ApplicationException("Cannot map to dataset null.");
            }
            // The row count is read here, so the table named TABLE_NAME must already exist; Get
            // and Search rename the first result table before calling this.
            if (ds.Tables[TABLE_NAME].Rows.Count == 0 )
            {    
                return results.ToArray();
            }
            else
            {
                if (ds.Tables[TABLE_NAME] == null)
                {
                    throw new ApplicationException("Cannot find table [myfinance].[ItemizedFeesPayments] in DataSet.");
                }
                
                if (ds.Tables[TABLE_NAME].Rows.Count < 1)
                {
                    throw new ApplicationException("Table [myfinance].[ItemizedFeesPayments] is empty.");
                }
                // Every row becomes a separate object in table order; a table with three rows
                // gives an array of three objects.
                foreach(DataRow dr in ds.Tables[TABLE_NAME].Rows)
                {
                    ItemizedFeesPayments ItemizedFeesPayments = new ItemizedFeesPayments();
                    ItemizedFeesPayments.MapFrom(dr);
                    results.Add(ItemizedFeesPayments);
                }
                return results.ToArray();
            }
        }
        
        #region Get
        /// <summary>

        /// Get Record
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static ItemizedFeesPayments Get(string schoolID, string studentID, string feesItemID)
        {
            DataSet ds;
            // With no name argument, DatabaseFactory uses the default database from configuration.
            Database database = DatabaseFactory.CreateDatabase();
            string sp = "[myfinance].ItemizedFeesPayments_SELECT";
			ItemizedFeesPayments result = new ItemizedFeesPayments();
            // Enterprise Library discovers the procedure's parameters and assigns these three
            // values in order, so the argument order must match the procedure's parameter order.
            DbCommand dbCommand = database.GetStoredProcCommand(sp, schoolID, studentID, feesItemID);
            ds = database.ExecuteDataSet(dbCommand);
            // An empty result raises an ApplicationException rather than returning null, so
            // callers cannot test the return value for a missing record.
            if (ds == null || ds.Tables[0].Rows.Count == 0)
            {    
                throw new ApplicationException("Could not get ItemizedFeesPayments ID:" + schoolID.ToString() + studentID.ToString() + feesItemID.ToString() + " from Database.");
            }
            // Renaming the first table lets the TABLE_NAME lookup on the next line find it; only
            // the first returned row is mapped, and any further rows are ignored.
            ds.Tables[0].TableName = TABLE_NAME;
            result.MapFrom(ds.Tables[TABLE_NAME].Rows[0]);
            return result;
        }
        #endregion
        #region Insert
        /// <summary>
        /// Insert record
        /// </summary>
        public void Insert(string schoolID, string studentID, string feesItemID, string termID, double? amount, double? paid, DateTime? datePaid, string receiptNo, DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();
            string sp = "[myfinance].ItemizedFeesPayments_INSERT";
            // The eight values are bound by position in the same order as the properties; null
            // arguments are passed as they are to the discovered parameters.
            DbCommand dbCommand = database.GetStoredProcCommand(sp, schoolID, studentID, feesItemID, termID, amount, paid, datePaid, receiptNo);
            // The scalar result of the insert procedure is discarded, so no generated value comes
            // back to the object.
            if (transaction == null)
                database.ExecuteScalar(dbCommand);
            else
                database.ExecuteScalar(dbCommand, transaction);
        }
        
       
        /// <summary>
        /// Marked as the default insert method for data-bound controls, which supply the eight
        /// fields without a transaction.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Insert, true)]
        public void Insert(string schoolID, string studentID, string feesItemID, string termID, double? amount, double? paid, DateTime? datePaid, string receiptNo)
        {
            Insert(schoolID, studentID, feesItemID, termID, amount, paid, datePaid, receiptNo, null);
        }

        /// <summary>
        /// Sends the object's current property values, so every property should be set before
        /// calling.
        /// </summary>
        public void Insert(DbTransaction transaction)
        {
            Insert(SchoolID, StudentID, FeesItemID, TermID, Amount, Paid, DatePaid, ReceiptNo, transaction);
        }

        public void Insert()
        {
            Insert(null);
        }
        #endregion
        
        #region Update
        /// <summary>
        /// Update existing records
        /// </summary>
        public static void Update(string schoolID, string studentID, string feesItemID, string termID, double? amount, double? paid, DateTime? datePaid, string receiptNo, DbTransaction transaction)
        {
            DataSet ds;
            Database database = DatabaseFactory.CreateDatabase();
            string sp = "[myfinance].ItemizedFeesPayments_UPDATE";
            // Parameters are discovered first so they can be set by name below, which makes this
            // overload independent of argument order.
            DbCommand dbCommand = database.GetStoredProcCommand(sp);
            database.DiscoverParameters(dbCommand);
            // The three key values are assigned without the DBNull fallback used for the other
            // fields.
            dbCommand.Parameters["@schoolID"].Value = schoolID;
            dbCommand.Parameters["@studentID"].Value = studentID;
            dbCommand.Parameters["@feesItemID"].Value = feesItemID;
            dbCommand.Parameters["@termID"].Value = (object)termID ?? DBNull.Value;
            // A null nullable value is assigned as DBNull.Value.
            dbCommand.Parameters["@amount"].Value = (object)amount ?? DBNull.Value;
            dbCommand.Parameters["@paid"].Value = (object)paid ?? DBNull.Value;
            dbCommand.Parameters["@datePaid"].Value = (object)datePaid ?? DBNull.Value;
            dbCommand.Parameters["@receiptNo"].Value = (object)receiptNo ?? DBNull.Value;
            if (transaction == null)
                database.ExecuteNonQuery(dbCommand);
            else
                database.ExecuteNonQuery(dbCommand, transaction);
        }

        [DataObjectMethod(DataObjectMethodType.Update, true)]
        public static void Update(string schoolID, string studentID, string feesItemID, string termID, double? amount, double? paid, DateTime? datePaid, string receiptNo)
        {
            Update(schoolID, studentID, feesItemID, termID, amount, paid, datePaid, receiptNo, null);
        }
        
        /// <summary>
        /// Static wrappers that forward to the instance Update on the given object; a null object
        /// throws NullReferenceException.
        /// </summary>
        public static void Update(ItemizedFeesPayments itemizedFeesPayments)
        {
            itemizedFeesPayments.Update();
        }
        
        public static void Update(ItemizedFeesPayments itemizedFeesPayments, DbTransaction transaction)
        {
            itemizedFeesPayments.Update(transaction);
        }
        
        /// <summary>
        /// Sends the object's fields through the update procedure by building a DataSet row for it
        /// instead of setting parameter values directly.
        /// </summary>
        public void Update(DbTransaction transaction)
        {
            DataSet ds;
                
            Database database = DatabaseFactory.CreateDatabase();
            string sp = "[myfinance].ItemizedFeesPayments_UPDATE";
            DbCommand dbCommand = database.GetStoredProcCommand(sp);
            database.DiscoverParameters(dbCommand);
            // SourceColumn tells UpdateDataSet which column of the row fills each parameter, so
            // these names must match the columns created in MapTo.
            dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
            dbCommand.Parameters["@studentID"].SourceColumn = "StudentID";
            dbCommand.Parameters["@feesItemID"].SourceColumn = "FeesItemID";
            dbCommand.Parameters["@termID"].SourceColumn = "TermID";
            dbCommand.Parameters["@amount"].SourceColumn = "Amount";
            dbCommand.Parameters["@paid"].SourceColumn = "Paid";
            dbCommand.Parameters["@datePaid"].SourceColumn = "DatePaid";
            dbCommand.Parameters["@receiptNo"].SourceColumn = "ReceiptNo";
            ds = new DataSet();
            // MapTo adds TABLE_NAME with one row built from the current properties, so Tables[0]
            // below is that table.
            MapTo(ds);
            // AcceptChanges turns the row from Added into Unchanged; without it UpdateDataSet
            // would look for an insert command, which is passed as null.
            ds.AcceptChanges();
            // SetModified marks the row so UpdateDataSet runs the update command for it exactly
            // once.
            ds.Tables[0].Rows[0].SetModified();
            
            // Only the update command is supplied, with null insert and delete commands; the
            // transaction overload runs inside the caller's transaction, while the other uses
            // UpdateBehavior.Standard.
            if (transaction == null)
                database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
            else
                database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
        }

        public void Update()
        {
            Update((DbTransaction)null);
        }
        #endregion
        
        #region Delete
        /// <summary>
        /// Delete By Primary Key
        /// </summary>

        [DataObjectMethod(DataObjectMethodType.Delete, false)]
        public static void Delete(string schoolID, string studentID, string feesItemID, DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();
            string sp = "[myfinance].ItemizedFeesPayments_DELETE";
            // The key values bind by position to the delete procedure's parameters, in the same
            // order as Get uses.
            DbCommand dbCommand = database.GetStoredProcCommand(sp, schoolID, studentID, feesItemID);
            if (transaction != null)
            {
                database.ExecuteNonQuery(dbCommand, transaction);
            }
            else
            {
                database.ExecuteNonQuery(dbCommand);
            }
        }

        [DataObjectMethod(DataObjectMethodType.Delete, true)]
        public static void Delete(string schoolID, string studentID, string feesItemID)
        {
            Delete(schoolID, studentID, feesItemID, null);
        }
        
        /// <summary>
        /// Deletes by the object's current key properties, so they must still hold the values of
        /// the stored row.
        /// </summary>
        public void Delete(DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();
            string sp = "[myfinance].ItemizedFeesPayments_DELETE";
            DbCommand dbCommand = database.GetStoredProcCommand(sp, SchoolID, StudentID, FeesItemID);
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
            Delete(null);
        }
        #endregion
        
        #region Search
        /// <summary>
        /// Search
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static ItemizedFeesPayments[] Search(string schoolID, string studentID, string feesItemID, string termID, double? amount, double? paid, DateTime? datePaid, string receiptNo)
        {
            DataSet ds;
            Database database = DatabaseFactory.CreateDatabase();
            string sp = "[myfinance].ItemizedFeesPayments_SEARCH";
            // Every filter argument, including null ones, is passed by position; what a null
            // filter matches is decided inside the search procedure.
            DbCommand dbCommand = database.GetStoredProcCommand(sp, schoolID, studentID, feesItemID, termID, amount, paid, datePaid, receiptNo);
            ds = database.ExecuteDataSet(dbCommand);
            // The first result table is renamed so MapFrom(DataSet) can find it under TABLE_NAME.
            ds.Tables[0].TableName = TABLE_NAME;
            return MapFrom(ds);
        }

        /// <summary>
        /// Uses the object's properties as filters, so an object with only StudentID set sends that
        /// value and nulls for the other seven arguments.
        /// </summary>
        public static ItemizedFeesPayments[] Search(ItemizedFeesPayments searchObject)
        {
            return Search(searchObject.SchoolID, searchObject.StudentID, searchObject.FeesItemID, searchObject.TermID, searchObject.Amount, searchObject.Paid, searchObject.DatePaid, searchObject.ReceiptNo);
        }

        /// <summary>
        /// Marked as the default select method for data-bound controls; it calls the search
        /// procedure with all eight filters null.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, true)]
        public static ItemizedFeesPayments[] Search()
        {
            return Search(null, null, null, null, null, null, null, null);
        }
        #endregion
        
        #endregion
    }
    #endregion
}
