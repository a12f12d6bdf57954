/*
 * Maps rows of the myfinance ItemizedFundPayments table to objects and runs its SELECT, INSERT,
 * UPDATE, DELETE and SEARCH stored procedures on the Enterprise Library default database. Each row
 * is keyed by SchoolID, StudentID, FeesItemID and TermID. Every column is nullable here, TermID
 * included, because it is a string. Reads turn rows into instances through MapFrom, and the
 * instance Update builds a one-row DataSet with MapTo for UpdateDataSet. Overloads without a
 * DbTransaction forward null and run on their own connection.
 */
using System;
using System.Data;
using System.Data.Common;
using System.ComponentModel;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
    /// <summary>
    /// TABLE_NAME is the bracketed text "[myfinance].[ItemizedFundPayments]", brackets included.
    /// Search renames the result table to that exact string, and MapFrom(DataSet) and UpdateDataSet
    /// look it up by the same text.
    /// </summary>
    [Serializable]
    [DataObject]
    public class ItemizedFundPayments
    {
        #region Variables

        // Constants
        private static readonly string TABLE_NAME = "[myfinance].[ItemizedFundPayments]";	//	 Source: myfinance.ItemizedFundPayments     

        // Variables
        private string _schoolID;
        private string _studentID;
        private string _feesItemID;
        /// <summary>
        /// TermID is a string here, so a missing value is null and travels as DBNull like any other
        /// column.
        /// </summary>
        private string _termID;
        /// <summary>
        /// Amount and Paid are nullable doubles; null is written as DBNull.Value and read back from
        /// DBNull as null.
        /// </summary>
        private Nullable<double> _amount;
        private Nullable<double> _paid;
        private Nullable<System.DateTime> _datePaid;
        private string _receiptNo;

        #endregion

        #region Properties

        public string SchoolID
        {
            get {
            	return _schoolID; 
            }
            set {
            	_schoolID = value;
        	}
        }

        public string StudentID
        {
            get {
            	return _studentID; 
            }
            set {
            	_studentID = value;
        	}
        }

        public string FeesItemID
        {
            get {
            	return _feesItemID; 
            }
            set {
            	_feesItemID = value;
        	}
        }

        public string TermID
        {
            get {
            	return _termID; 
            }
            set {
            	_termID = value;
        	}
        }

        public Nullable<double> Amount
        {
            get {
            	return _amount; 
            }
            set {
            	_amount = value;
        	}
        }

        public Nullable<double> Paid
        {
            get {
            	return _paid; 
            }
            set {
            	_paid = value;
        	}
        }

        public Nullable<System.DateTime> DatePaid
        {
            get {
            	return _datePaid; 
            }
            set {
            	_datePaid = value;
        	}
        }

        public string ReceiptNo
        {
            get {
            	return _receiptNo; 
            }
            set {
            	_receiptNo = value;
        	}
        }

        #endregion

        #region Private Methods

        /// <summary>
        /// Adds a table named TABLE_NAME with eight typed columns to ds and appends one row of the
        /// current values, with each null written as DBNull.Value. Update passes a new, empty
        /// DataSet, so the table and columns are created here from scratch.
        /// </summary>
        protected void MapTo(DataSet ds)
        {
            if (ds == null) ds = new DataSet();
            // ensure table exists
            if (ds.Tables["TABLE_NAME"] == null) ds.Tables.Add(TABLE_NAME);
            // set column schema
            ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("StudentID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("FeesItemID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("TermID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("Amount", typeof(double));
            ds.Tables[TABLE_NAME].Columns.Add("Paid", typeof(double));
            ds.Tables[TABLE_NAME].Columns.Add("DatePaid", typeof(System.DateTime));
            ds.Tables[TABLE_NAME].Columns.Add("ReceiptNo", typeof(string));
            // create and map new row
            DataRow dr = ds.Tables[TABLE_NAME].NewRow();
            if (SchoolID == null) dr["SchoolID"] = DBNull.Value; else dr["SchoolID"] = SchoolID;
            if (StudentID == null) dr["StudentID"] = DBNull.Value; else dr["StudentID"] = StudentID;
            if (FeesItemID == null) dr["FeesItemID"] = DBNull.Value; else dr["FeesItemID"] = FeesItemID;
            // TermID gets a null check here because it is a string, unlike the int TermID of the
            // academic classes.
            if (TermID == null) dr["TermID"] = DBNull.Value; else dr["TermID"] = TermID;
            if (Amount == null) dr["Amount"] = DBNull.Value; else dr["Amount"] = Amount;
            if (Paid == null) dr["Paid"] = DBNull.Value; else dr["Paid"] = Paid;
            if (DatePaid == null) dr["DatePaid"] = DBNull.Value; else dr["DatePaid"] = DatePaid;
            if (ReceiptNo == null) dr["ReceiptNo"] = DBNull.Value; else dr["ReceiptNo"] = ReceiptNo;
            ds.Tables[TABLE_NAME].Rows.Add(dr);
        }

        /// <summary>
        /// Reads the row by column name, with DBNull becoming null for every property.
        /// </summary>
        protected void MapFrom(DataRow dr)
        {
            if (dr["SchoolID"] == DBNull.Value) { SchoolID = null; }
            else SchoolID = Convert.ToString(dr["SchoolID"]);
            if (dr["StudentID"] == DBNull.Value) { StudentID = null; }
            else StudentID = Convert.ToString(dr["StudentID"]);
            if (dr["FeesItemID"] == DBNull.Value) { FeesItemID = null; }
            else FeesItemID = Convert.ToString(dr["FeesItemID"]);
            if (dr["TermID"] == DBNull.Value) { TermID = null; }
            else TermID = Convert.ToString(dr["TermID"]);
            if (dr["Amount"] == DBNull.Value) { Amount = null; }
            else Amount = Convert.ToDouble(dr["Amount"]);
            if (dr["Paid"] == DBNull.Value) { Paid = null; }
            else Paid = Convert.ToDouble(dr["Paid"]);
            if (dr["DatePaid"] == DBNull.Value) { DatePaid = null; }
            else DatePaid = Convert.ToDateTime(dr["DatePaid"]);
            if (dr["ReceiptNo"] == DBNull.Value) { ReceiptNo = null; }
            else ReceiptNo = Convert.ToString(dr["ReceiptNo"]);
        }

        /// <summary>
        /// Builds one instance per row of the table named TABLE_NAME, which Search renames into
        /// place. A null DataSet throws ApplicationException, and zero rows give an empty array.
        /// </summary>
        public static ItemizedFundPayments[] MapFrom(DataSet ds)
        {
            System.Collections.Generic.List<ItemizedFundPayments> res = new System.Collections.Generic.List<ItemizedFundPayments>();
            // verify
            if (ds == null) throw new ApplicationException("Cannot map to dataset null.");
            if (ds.Tables[TABLE_NAME].Rows.Count == 0) return res.ToArray();
            if (ds.Tables[TABLE_NAME] == null) throw new ApplicationException("Cannot find table [myfinance].[ItemizedFundPayments] in DataSet.");
            if (ds.Tables[TABLE_NAME].Rows.Count < 1) throw new ApplicationException("Table [myfinance].[ItemizedFundPayments] is empty.");
            // enum rows
            foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
            {
                // A fresh instance per row, so values do not carry over.
                ItemizedFundPayments oMy = new ItemizedFundPayments();
                oMy.MapFrom(dr);
                res.Add(oMy);
            }
            return res.ToArray();
        }

        #endregion

        #region DAO Select Methods

        /// <summary>
        /// Loads one record by its four key parts, passed by position in the order of
        /// ItemizedFundPayments_SELECT's parameters. Zero rows throw ApplicationException with the
        /// keys joined without separators: S1, ST4, F2, T1 give "ID:S1ST4F2T1". Only the first row
        /// is mapped.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select)]
        public static ItemizedFundPayments Get(string schoolID, string studentID, string feesItemID, string termID)
        {
            DataSet ds;
            Database db = DatabaseFactory.CreateDatabase();
            string spName = "[myfinance].ItemizedFundPayments_SELECT";
            DbCommand dbc = db.GetStoredProcCommand(spName, schoolID, studentID, feesItemID, termID);
            ItemizedFundPayments res = new ItemizedFundPayments();
            // fetch data
            ds = db.ExecuteDataSet(dbc);
            // project data
            if (ds == null || ds.Tables[0].Rows.Count == 0) throw new ApplicationException("Could not get ItemizedFundPayments ID:" + schoolID.ToString() + studentID.ToString() + feesItemID.ToString() + termID.ToString() + " from Database.");
            ds.Tables[0].TableName = TABLE_NAME;
            res.MapFrom(ds.Tables[0].Rows[0]);
            return res;
        }

        #endregion

        #region DAO Insert Methods

        /// <summary>
        /// Inserts exactly the given values, ignoring this instance's properties. They follow
        /// ItemizedFundPayments_INSERT's parameter order, and ExecuteScalar's result is discarded.
        /// </summary>
        public void Insert(string schoolID, string studentID, string feesItemID, string termID, Nullable<double> amount, Nullable<double> paid, Nullable<System.DateTime> datePaid, string receiptNo, DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();
            string spName = "[myfinance].ItemizedFundPayments_INSERT";
            DbCommand dbc = db.GetStoredProcCommand(spName, new object[] { schoolID, studentID, feesItemID, termID, amount, paid, datePaid, receiptNo });
            // With a transaction, the insert runs on that transaction's connection and commits or
            // rolls back with it; without one, it runs on its own connection.
            if (transaction == null) db.ExecuteScalar(dbc); else db.ExecuteScalar(dbc,transaction);
        }

        /// <summary>
        /// The true flag makes this the default insert method for data-source designers.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Insert, true)]
        public void Insert(string schoolID, string studentID, string feesItemID, string termID, Nullable<double> amount, Nullable<double> paid, Nullable<System.DateTime> datePaid, string receiptNo)
        {
            this.Insert(schoolID, studentID, feesItemID, termID, amount, paid, datePaid, receiptNo, null);
        }

        /// <summary>
        /// Inserts the current property values of this instance.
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

        #region DAO Update Methods

        /// <summary>
        /// Sets each discovered parameter by name. The four key values are assigned as given, and
        /// the four other values go through ?? so that null reaches the procedure as DBNull.Value.
        /// </summary>
        public static void Update(string schoolID, string studentID, string feesItemID, string termID, Nullable<double> amount, Nullable<double> paid, Nullable<System.DateTime> datePaid, string receiptNo, DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();
            string spName = "[myfinance].ItemizedFundPayments_UPDATE";
            DbCommand dbc = db.GetStoredProcCommand(spName);
            // DiscoverParameters fills dbc.Parameters from the procedure's metadata, which the
            // name lookups below rely on.
            db.DiscoverParameters(dbc);
            // set parameters
            dbc.Parameters["@schoolID"].Value = schoolID;
            dbc.Parameters["@studentID"].Value = studentID;
            dbc.Parameters["@feesItemID"].Value = feesItemID;
            dbc.Parameters["@termID"].Value = termID;
            dbc.Parameters["@amount"].Value = (object)amount ?? DBNull.Value;
            dbc.Parameters["@paid"].Value = (object)paid ?? DBNull.Value;
            dbc.Parameters["@datePaid"].Value = (object)datePaid ?? DBNull.Value;
            // A null receipt number becomes DBNull.Value, which ADO.NET sends as SQL NULL; the
            // cast to object lets ?? mix string and DBNull.
            dbc.Parameters["@receiptNo"].Value = (object)receiptNo ?? DBNull.Value;
            if (transaction == null) db.ExecuteNonQuery(dbc); else db.ExecuteNonQuery(dbc,transaction);
        }

        [DataObjectMethod(DataObjectMethodType.Update, true)]
        public static void Update(string schoolID, string studentID, string feesItemID, string termID, Nullable<double> amount, Nullable<double> paid, Nullable<System.DateTime> datePaid, string receiptNo)
        {
            Update(schoolID, studentID, feesItemID, termID, amount, paid, datePaid, receiptNo, null);
        }

        /// <summary>
        /// Forwards to the instance Update, which takes its values from the object's properties;
        /// itemizedFundPayments must not be null.
        /// </summary>
        public static void Update(ItemizedFundPayments itemizedFundPayments)
        {
            itemizedFundPayments.Update();
        }

        /// <summary>
        /// Same as above, but the update joins the given transaction.
        /// </summary>
        public static void Update(ItemizedFundPayments itemizedFundPayments, DbTransaction transaction)
        {
            itemizedFundPayments.Update(transaction);
        }

        /// <summary>
        /// Updates through ItemizedFundPayments_UPDATE by way of UpdateDataSet. Each of the eight
        /// parameters reads its value from the MapTo column named in its SourceColumn.
        /// </summary>
        public void Update(DbTransaction transaction)
        {
            DataSet ds;
            Database db = DatabaseFactory.CreateDatabase();
            string spName = "[myfinance].ItemizedFundPayments_UPDATE";
            DbCommand dbc = db.GetStoredProcCommand(spName);
            db.DiscoverParameters(dbc);
            // set parameters
            dbc.Parameters["@schoolID"].SourceColumn = "SchoolID";
            dbc.Parameters["@studentID"].SourceColumn = "StudentID";
            dbc.Parameters["@feesItemID"].SourceColumn = "FeesItemID";
            dbc.Parameters["@termID"].SourceColumn = "TermID";
            dbc.Parameters["@amount"].SourceColumn = "Amount";
            dbc.Parameters["@paid"].SourceColumn = "Paid";
            dbc.Parameters["@datePaid"].SourceColumn = "DatePaid";
            dbc.Parameters["@receiptNo"].SourceColumn = "ReceiptNo";
            // create dataset
            ds = new DataSet();
            this.MapTo(ds);
            // Rows.Add left the row Added, and SetModified requires an Unchanged row, so
            // AcceptChanges comes first.
            ds.AcceptChanges();
            // Once Modified, the row is sent to the update command; the insert and delete commands
            // are null and unused.
            ds.Tables[0].Rows[0].SetModified();
            // update
            if (transaction == null) db.UpdateDataSet(ds, TABLE_NAME, null, dbc, null, UpdateBehavior.Standard); else db.UpdateDataSet(ds, TABLE_NAME, null, dbc, null, transaction);
        }

        public void Update()
        {
            this.Update(null);
        }

        #endregion

        #region DAO Delete Methods

        /// <summary>
        /// Deletes by the four key parts, passed by position to ItemizedFundPayments_DELETE.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Delete)]
        public static void Delete(string schoolID, string studentID, string feesItemID, string termID, DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();
            string spName = "[myfinance].ItemizedFundPayments_DELETE";
            DbCommand dbc = db.GetStoredProcCommand(spName, new object[] { schoolID, studentID, feesItemID, termID });
            if (transaction != null)
            {
                db.ExecuteNonQuery(dbc,transaction);
            }
            else
            {
                db.ExecuteNonQuery(dbc);
            }
        }

        /// <summary>
        /// The true flag makes this the default delete method for designers; it runs without a
        /// transaction.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Delete, true)]
        public static void Delete(string schoolID, string studentID, string feesItemID, string termID)
        {
            Delete(schoolID, studentID, feesItemID, termID, null);
        }

        /// <summary>
        /// Deletes the record identified by this object's four key properties; Amount, Paid,
        /// DatePaid and ReceiptNo are not sent.
        /// </summary>
        public void Delete(DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();
            string spName = "[myfinance].ItemizedFundPayments_DELETE";
            DbCommand dbc = db.GetStoredProcCommand(spName, new object[] { SchoolID, StudentID, FeesItemID, TermID });
            if (transaction != null)
            {
                db.ExecuteNonQuery(dbc,transaction);
            }
            else
            {
                db.ExecuteNonQuery(dbc);
            }
        }

        public void Delete()
        {
            Delete(null);
        }

        #endregion

        #region DAO Search Methods

         /// <summary>
         /// Passes all eight values by position to ItemizedFundPayments_SEARCH, which decides how
         /// each one filters.
         /// </summary>
         [DataObjectMethod(DataObjectMethodType.Select)]
      public static ItemizedFundPayments[] Search(string schoolID, string studentID, string feesItemID, string termID, Nullable<double> amount, Nullable<double> paid, Nullable<System.DateTime> datePaid, string receiptNo)
      {
            DataSet ds;
            Database db = DatabaseFactory.CreateDatabase();
            string spName = "[myfinance].ItemizedFundPayments_SEARCH";
            DbCommand dbc = db.GetStoredProcCommand(spName, schoolID, studentID, feesItemID, termID, amount, paid, datePaid, receiptNo);
            // fetch data
            ds = db.ExecuteDataSet(dbc);
            // MapFrom(DataSet) looks the table up by the bracketed TABLE_NAME, so the first result
            // table takes that exact name.
            ds.Tables[0].TableName = TABLE_NAME;
            return MapFrom(ds);
        }

        /// <summary>
        /// searchObject must not be null; its eight properties become the filters.
        /// </summary>
        public static ItemizedFundPayments[] Search(ItemizedFundPayments searchObject)
        {
            return Search(searchObject.SchoolID, searchObject.StudentID, searchObject.FeesItemID, searchObject.TermID, searchObject.Amount, searchObject.Paid, searchObject.DatePaid, searchObject.ReceiptNo);
        }

        [DataObjectMethod(DataObjectMethodType.Select, true)]
        public static ItemizedFundPayments[] Search()
        {
            // Every filter is nullable here, so all eight are passed as null, with no 0
            // placeholder as in the academic classes.
            return Search(null, null, null, null, null, null, null, null);
        }

        #endregion
    }
}
