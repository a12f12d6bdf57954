using System;
using System.Data;
using System.Data.Common;
using System.Collections.Generic;
using System.ComponentModel;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
    /// <summary>
    /// A class wrapper for managing [myfinance].[Expenses].
    /// </summary>
    [Serializable]
    [DataObject]
    public class Expenses
    {
        /// <summary>
        /// Used both as the DataTable name and as the table key for UpdateDataSet and MapFrom, so
        /// all of them must agree.
        /// </summary>
        private static readonly string TABLE_NAME = "[myfinance].[Expenses]";

        private string _expenseID;
        private string _schoolID;
        private string _termID;
        private double? _amount;
        private string _expenseTypeID;
        private string _descr;
        private string _invoiceNo;
        private string _cashierID;
        private DateTime? _expenseDate;

        /// <summary>
        ///  
        /// Primary Key,  
        /// Varchar(20), not null.
        /// </summary>
        public string ExpenseID
        {
            get { return _expenseID; }
            set { _expenseID = value; }
        }

        /// <summary>
        ///  
        /// Default Value: ''.
        /// Varchar(20), not null.
        /// </summary>
        public string SchoolID
        {
            get { return _schoolID; }
            set { _schoolID = value; }
        }

        /// <summary>
        ///  
        /// Default Value: ''.
        /// Varchar(20), not null.
        /// </summary>
        public string TermID
        {
            get { return _termID; }
            set { _termID = value; }
        }

        /// <summary>
        ///  
        /// Default Value: ''.
        /// Float(53), null.
        /// </summary>
        public double? Amount
        {
            get { return _amount; }
            set { _amount = value; }
        }

        /// <summary>
        ///  
        /// Default Value: ''.
        /// Varchar(20), not null.
        /// </summary>
        public string ExpenseTypeID
        {
            get { return _expenseTypeID; }
            set { _expenseTypeID = value; }
        }

        /// <summary>
        ///  
        /// Default Value: ''.
        /// Varchar(50), null.
        /// </summary>
        public string Descr
        {
            get { return _descr; }
            set { _descr = value; }
        }

        /// <summary>
        ///  
        /// Default Value: ''.
        /// Varchar(20), not null.
        /// </summary>
        public string InvoiceNo
        {
            get { return _invoiceNo; }
            set { _invoiceNo = value; }
        }

        /// <summary>
        ///  
        /// Varchar(20), null.
        /// </summary>
        public string CashierID
        {
            get { return _cashierID; }
            set { _cashierID = value; }
        }

        /// <summary>
        ///  
        /// Datetime(23,3), null.
        /// </summary>
        public DateTime? ExpenseDate
        {
            get { return _expenseDate; }
            set { _expenseDate = value; }
        }


        #region Source Mapping

        /// <summary>
        /// Maps the current object into a target dataset.
        /// </summary>
        /// <param name="ds">The dataset (this function works for typed datasets as well). A null dataset creates a new one.</param>
        protected void MapTo(System.Data.DataSet ds)
        {
            DataRow ExpensesRow;

            // A null argument creates a local DataSet, and the caller never sees the mapped row.
            if (ds == null) ds = new DataSet();
            if (ds.Tables["TABLE_NAME"] == null) ds.Tables.Add(TABLE_NAME);

            // Columns are added on every call, so a dataset that already holds these columns makes
            // Add throw a DuplicateNameException.
            ds.Tables[TABLE_NAME].Columns.Add("ExpenseID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("TermID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("Amount", typeof(double));
            ds.Tables[TABLE_NAME].Columns.Add("ExpenseTypeID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("Descr", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("InvoiceNo", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("CashierID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("ExpenseDate", typeof(DateTime));

            ExpensesRow = ds.Tables[TABLE_NAME].NewRow();

            // Null properties become DBNull so the DataRow stores a database null rather than
            // rejecting a null reference.
            ExpensesRow["ExpenseID"] = ExpenseID == null ? (object)DBNull.Value : ExpenseID;
            ExpensesRow["SchoolID"] = SchoolID == null ? (object)DBNull.Value : SchoolID;
            ExpensesRow["TermID"] = TermID == null ? (object)DBNull.Value : TermID;
            // A nullable with no value boxes to null, so the ?? falls through to DBNull.
            ExpensesRow["Amount"] = (object)Amount ?? DBNull.Value;
            ExpensesRow["ExpenseTypeID"] = ExpenseTypeID == null ? (object)DBNull.Value : ExpenseTypeID;
            ExpensesRow["Descr"] = Descr == null ? (object)DBNull.Value : Descr;
            ExpensesRow["InvoiceNo"] = InvoiceNo == null ? (object)DBNull.Value : InvoiceNo;
            ExpensesRow["CashierID"] = CashierID == null ? (object)DBNull.Value : CashierID;
            ExpensesRow["ExpenseDate"] = (object)ExpenseDate ?? DBNull.Value;

            ds.Tables[TABLE_NAME].Rows.Add(ExpensesRow);
        }

        /// <summary>
        /// Maps the current object from a source data row.
        /// </summary>
        /// <param name="dr">Required. The source data row.</param>
        protected void MapFrom(DataRow dr)
        {
            // DBNull columns map back to null, so a round trip through MapTo and MapFrom keeps
            // nulls as nulls, not empty strings or zero.
            if(dr["ExpenseID"] == DBNull.Value)
                ExpenseID = null;
            else
                ExpenseID = Convert.ToString(dr["ExpenseID"]);
            if(dr["SchoolID"] == DBNull.Value)
                SchoolID = null;
            else
                SchoolID = Convert.ToString(dr["SchoolID"]);
            if(dr["TermID"] == DBNull.Value)
                TermID = null;
            else
                TermID = Convert.ToString(dr["TermID"]);
            if(dr["Amount"] == DBNull.Value)
                Amount = null;
            else
                Amount = Convert.ToDouble(dr["Amount"]);
            if(dr["ExpenseTypeID"] == DBNull.Value)
                ExpenseTypeID = null;
            else
                ExpenseTypeID = Convert.ToString(dr["ExpenseTypeID"]);
            if(dr["Descr"] == DBNull.Value)
                Descr = null;
            else
                Descr = Convert.ToString(dr["Descr"]);
            if(dr["InvoiceNo"] == DBNull.Value)
                InvoiceNo = null;
            else
                InvoiceNo = Convert.ToString(dr["InvoiceNo"]);
            if(dr["CashierID"] == DBNull.Value)
                CashierID = null;
            else
                CashierID = Convert.ToString(dr["CashierID"]);
            if(dr["ExpenseDate"] == DBNull.Value)
                ExpenseDate = null;
            else
                ExpenseDate = Convert.ToDateTime(dr["ExpenseDate"]);
        }

        /// <summary>
        /// Maps a DataSet into an array of objects.
        /// </summary>
        /// <param name="ds">Required. The source DataSet.</param>
        /// <remarks>The DataSet must be created only by MapTo.</remarks>
        public static Expenses[] MapFrom(System.Data.DataSet ds)
        {
            List<Expenses> alExpenses = new List<Expenses>();

            // Unlike MapTo, a null dataset is rejected here, because there is nothing to map from.
            if (ds == null) throw new System.ApplicationException("Cannot map to dataset null.");
            if (ds.Tables[TABLE_NAME] == null) throw new System.ApplicationException("Cannot find table [myfinance].[Expenses] in DataSet.");
            // An empty table yields an empty array, never null.
            if (ds.Tables[TABLE_NAME].Rows.Count == 0) return alExpenses.ToArray();
        
            // One new Expenses per row, in row order.
            foreach(DataRow mfExpensesRow in ds.Tables[TABLE_NAME].Rows)
            {
                Expenses mfExpenses= new Expenses();
                mfExpenses.MapFrom(mfExpensesRow);
                alExpenses.Add(mfExpenses);
            }
            return alExpenses.ToArray();
        }

        #endregion

        #region Source Functions

        /// <summary>
        /// Gets an instance of the current class from database based based on primary keys.
        /// </summary>
        /// <param name="expenseID">Required. A value for this column of primary key type.</param>
        /// <param name="schoolID">Required. A value for this column of primary key type.</param>
        /// <param name="termID">Required. A value for this column of primary key type.</param>
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static Expenses Get(string expenseID, string schoolID, string termID)
        {
            DataSet ds;
            Database db;
            string name;
            DbCommand command;

            Expenses mfExpenses= new Expenses();

            db = DatabaseFactory.CreateDatabase();
            name = "[myfinance].Expenses_SELECT";
            // Values are matched to the stored procedure's parameters by position, so the order
            // expenseID, schoolID, termID must follow the procedure's declaration.
            command = db.GetStoredProcCommand(name, expenseID, schoolID, termID
            );
            ds = db.ExecuteDataSet(command);

            // No matching record is reported as an ApplicationException, not as a null return.
            if (ds == null || ds.Tables[0].Rows.Count == 0)
                throw new ApplicationException("Could not get Expenses ID:" + expenseID.ToString() + schoolID.ToString() + termID.ToString() + " from Database.");

            // Renames the first result table so it matches the name that MapTo and the static
            // MapFrom use; only the first row is mapped, even if the procedure returns several.
            ds.Tables[0].TableName = TABLE_NAME;
            mfExpenses.MapFrom(ds.Tables[0].Rows[0]);
            return mfExpenses;
        }

        /// <summary>
        /// Inserts the current object in the database.
        /// </summary>
        /// <param name="expenseID">Unknown</param>
        /// <param name="schoolID">Unknown</param>
        /// <param name="termID">Unknown</param>
        /// <param name="amount">Unknown</param>
        /// <param name="expenseTypeID">Unknown</param>
        /// <param name="descr">Unknown</param>
        /// <param name="invoiceNo">Unknown</param>
        /// <param name="cashierID">Unknown</param>
        /// <param name="expenseDate">Unknown</param>
        /// <param name="transaction">Optional. A valid transaction or a null value.</param>
        public void Insert(string expenseID, string schoolID, string termID, double? amount, string expenseTypeID, string descr, string invoiceNo, string cashierID, DateTime? expenseDate, DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();
            string storedProcName = "[myfinance].Expenses_INSERT";
            // Arguments bind by position; reordering them, or adding a procedure parameter,
            // silently shifts every value after the change.
            DbCommand command = database.GetStoredProcCommand(
                storedProcName,
                expenseID, schoolID, termID, amount, expenseTypeID, descr, invoiceNo, cashierID, expenseDate
            );
            // ExecuteScalar's result is discarded, so any value the INSERT procedure selects back
            // is not copied into this object.
            if (transaction == null) 
                database.ExecuteScalar(command);
            else 
                database.ExecuteScalar(command, transaction);
        }

        /// <summary>
        /// Marked as the default insert for data-source controls binding to this DataObject.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Insert, true)]
        public void Insert(string expenseID, string schoolID, string termID, double? amount, string expenseTypeID, string descr, string invoiceNo, string cashierID, DateTime? expenseDate)
        {
            this.Insert(expenseID, schoolID, termID, amount, expenseTypeID, descr, invoiceNo, cashierID, expenseDate, null);
        }

        public void Insert(DbTransaction transaction)
        {
            // Sends the current property values, so set every field first; null strings and
            // nullables go to the procedure as their null values.
            this.Insert(ExpenseID, SchoolID, TermID, Amount, ExpenseTypeID, Descr, InvoiceNo, CashierID, ExpenseDate, transaction);
        }

        public void Insert()
        {
            // A null transaction makes the command run on its own connection outside any
            // transaction.
            this.Insert(null);
        }

        /// <summary>
        /// Persists the current object to the database based on Primary Keys.
        /// </summary>
        /// <param name="expenseID">Unknown.</param>
        /// <param name="schoolID">Unknown.</param>
        /// <param name="termID">Unknown.</param>
        /// <param name="amount">Unknown.</param>
        /// <param name="expenseTypeID">Unknown.</param>
        /// <param name="descr">Unknown.</param>
        /// <param name="invoiceNo">Unknown.</param>
        /// <param name="cashierID">Unknown.</param>
        /// <param name="expenseDate">Unknown.</param>
        /// <param name="transaction">Optional. A valid transaction or a null value.</param>
        public static void Update(string expenseID, string schoolID, string termID, double? amount, string expenseTypeID, string descr, string invoiceNo, string cashierID, DateTime? expenseDate, DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();
            string storedProcName = "[myfinance].Expenses_UPDATE";
            DbCommand command = database.GetStoredProcCommand(storedProcName);
            // Parameters are discovered from the database and then set by name, so this overload
            // does not depend on the procedure's parameter order, unlike Insert, Delete and
            // Search.
            database.DiscoverParameters(command);
            command.Parameters["@expenseID"].Value = expenseID;
            command.Parameters["@schoolID"].Value = schoolID;
            command.Parameters["@termID"].Value = termID;
            command.Parameters["@amount"].Value = (object)amount ?? DBNull.Value;
            command.Parameters["@expenseTypeID"].Value = (object)expenseTypeID ?? DBNull.Value;
            command.Parameters["@descr"].Value = (object)descr ?? DBNull.Value;
            command.Parameters["@invoiceNo"].Value = (object)invoiceNo ?? DBNull.Value;
            command.Parameters["@cashierID"].Value = (object)cashierID ?? DBNull.Value;
            command.Parameters["@expenseDate"].Value = (object)expenseDate ?? DBNull.Value;
            if (transaction == null) 
                database.ExecuteNonQuery(command); 
            else 
                database.ExecuteNonQuery(command, transaction);
        }

        /// <summary>
        /// Persists the current object to the database using the primary keys.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Update, true)]
        public static void Update(string expenseID, string schoolID, string termID, double? amount, string expenseTypeID, string descr, string invoiceNo, string cashierID, DateTime? expenseDate)
        {
            Update(expenseID, schoolID, termID, amount, expenseTypeID, descr, invoiceNo, cashierID, expenseDate, null);
        }

        public static void Update(Expenses expenses)
        {
            // Throws NullReferenceException when expenses is null.
            expenses.Update();
        }

        public static void Update(Expenses expenses, DbTransaction transaction)
        {
            expenses.Update(transaction);
        }

        /// <summary>
        /// Persists the current object to the database based on Primary Keys.
        /// </summary>
        /// <param name="transaction">Optional. A valid transaction or a null value.</param>
        public void Update(DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();
            string storedProcName = "[myfinance].Expenses_UPDATE";
            DbCommand command = database.GetStoredProcCommand(storedProcName);
            // DiscoverParameters queries the database for the procedure's parameter list, which
            // costs an extra round trip; the names indexed below must match the procedure's
            // parameter names or the indexer throws.
            database.DiscoverParameters(command);
            // SourceColumn binds each parameter to the same-named DataRow column that MapTo
            // creates, so the adapter reads values from the row rather than from Parameters.Value;
            // the column names must match MapTo exactly.
            command.Parameters["@expenseID"].SourceColumn = "ExpenseID" ;
            command.Parameters["@schoolID"].SourceColumn = "SchoolID" ;
            command.Parameters["@termID"].SourceColumn = "TermID" ;
            command.Parameters["@amount"].SourceColumn = "Amount" ;
            command.Parameters["@expenseTypeID"].SourceColumn = "ExpenseTypeID" ;
            command.Parameters["@descr"].SourceColumn = "Descr" ;
            command.Parameters["@invoiceNo"].SourceColumn = "InvoiceNo" ;
            command.Parameters["@cashierID"].SourceColumn = "CashierID" ;
            command.Parameters["@expenseDate"].SourceColumn = "ExpenseDate" ;
            // A fresh dataset holding exactly one row built from the current property values;
            // Rows[0] below depends on MapTo adding a single row.
            DataSet ds = new DataSet();
            this.MapTo(ds);
            ds.AcceptChanges();
            // AcceptChanges marks the freshly added row Unchanged, and SetModified then flags it
            // Modified, so the adapter runs only the update command for it; a row left in the
            // Added state would go to the insert command, which is null here.
            ds.Tables[0].Rows[0].SetModified();
            // UpdateDataSet with UpdateBehavior.Standard works against the named table, so
            // TABLE_NAME must be the table MapTo filled.
            if (transaction == null) 
                database.UpdateDataSet(ds, TABLE_NAME, null, command, null, UpdateBehavior.Standard);
            else 
                database.UpdateDataSet(ds, TABLE_NAME, null, command, null, transaction);
        }

        /// <summary>
        /// Persists the current object to the database based on Primary Keys.
        /// </summary>
        public void Update()
        {
            // Runs outside any transaction.
            this.Update(null);
        }

        /// <summary>
        /// Deletes the database record behind the current object based on the primary keys.
        /// </summary>
        /// <param name="expenseID">Key.</param>
        /// <param name="schoolID">Key.</param>
        /// <param name="termID">Key.</param>
        /// <param name="transaction">Optional. A valid transaction or a null value.</param>
        [DataObjectMethod(DataObjectMethodType.Delete, false)]
        public static void Delete(string expenseID, string schoolID, string termID, DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();
            string storedProcName = "[myfinance].Expenses_DELETE";
            DbCommand command = database.GetStoredProcCommand(storedProcName, expenseID, schoolID, termID
            );
            // ExecuteNonQuery's affected-row count is ignored, so deleting a key that does not
            // exist completes without error.
            if (transaction != null) 
            {
                database.ExecuteNonQuery(command, transaction);
            }
            else
            {
                database.ExecuteNonQuery(command);
            }
        }


        /// <summary>
        /// Deletes the database record behind the current object based on the primary keys.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Delete, true)]
        public static void Delete(string expenseID, string schoolID, string termID)
        {
            Delete(expenseID, schoolID, termID, null);
        }

        /// <summary>
        /// Deletes the database record behind the current object based on the primary keys.
        /// </summary>
        /// <param name="transaction">Optional. A valid transaction or a null value.</param>
        public void Delete(DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();
            string storedProcName = "[myfinance].Expenses_DELETE";
            DbCommand command = database.GetStoredProcCommand(storedProcName
            , ExpenseID, SchoolID, TermID);
            // The keys come from the current properties, so ExpenseID, SchoolID and TermID must be
            // set before calling.
            if (transaction != null) 
            {
                database.ExecuteNonQuery(command, transaction);
            }
            else
            {
                database.ExecuteNonQuery(command);
            }
        }

        /// <summary>
        /// Deletes the database record behind the current object based on the primary keys.
        /// </summary>
        public void Delete()
        {
            // Runs outside any transaction.
            this.Delete(null);
        }

        /// <summary>
        /// Gets an array with instances of the current class from database based on search criteria.
        /// All passed parameters use `equals` as search operator. Pass null to ignore parameter value.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static Expenses[] Search(string expenseID, string schoolID, string termID, double? amount, string expenseTypeID, string descr, string invoiceNo, string cashierID, DateTime? expenseDate)
        {
            DataSet ds;
            Database db;
            string name;
            DbCommand command;

            db = DatabaseFactory.CreateDatabase();
            name = "[myfinance].Expenses_SEARCH";
            // Positional binding: the nine values must stay in the order the SEARCH procedure
            // declares its parameters.
            command = db.GetStoredProcCommand(name, expenseID, schoolID, termID, amount, expenseTypeID, descr, invoiceNo, cashierID, expenseDate
            );
            ds = db.ExecuteDataSet(command);
            // The static MapFrom looks the table up by TABLE_NAME, so the unnamed result table
            // must be renamed first.
            ds.Tables[0].TableName = TABLE_NAME;
            // With no matching rows, this returns an empty array rather than null.
            return MapFrom(ds);
        }

        /// <summary>
        /// Gets an array with instances of the current class from database based on search criteria.
        /// All passed parameters use `equals` as search operator. Pass null to ignore parameter value.
        /// </summary>
        public static Expenses[] Search(Expenses searchObject)
        {
            // A null field in searchObject is ignored by the search, so a blank object matches
            // every record.
            return Search(searchObject.ExpenseID
            , searchObject.SchoolID
            , searchObject.TermID
            , searchObject.Amount
            , searchObject.ExpenseTypeID
            , searchObject.Descr
            , searchObject.InvoiceNo
            , searchObject.CashierID
            , searchObject.ExpenseDate
            );
        }

        /// <summary>
        /// Marked as the default select for data-source controls, returning all rows.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, true)]
        public static Expenses[] Search()
        {
            // All-null criteria return every expense record.
            return Search(null
            , null
            , null
            , null
            , null
            , null
            , null
            , null
            , null
            );
        }

        #endregion
    }
}
