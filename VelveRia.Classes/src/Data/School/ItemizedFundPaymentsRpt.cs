/*
 * Maps one record of the [myfinance].[ItemizedFundPaymentsRpt] shape (four key strings, item
 * details and payment fields) to a plain object, and wraps the stored procedures that read and
 * write such records. Reads run a SELECT or SEARCH procedure into a DataSet, rename its first
 * table to TABLE_NAME and copy each row into a new object through MapFrom. Inserts and deletes
 * pass values by position to the procedure. Updates either bind named parameters directly or build
 * a one-row DataSet with MapTo and push it through UpdateDataSet. Every operation opens the
 * default database from DatabaseFactory and takes an optional transaction, where null means the
 * call runs on its own.
 */
using System;
using System.Data;
using System.Data.SqlTypes;
using System.Collections.Generic;
using System.ComponentModel;
using Microsoft.Practices.EnterpriseLibrary.Data;
using System.Data.Common;

namespace VelveRia.Classes.Data.School
{
    /// <summary>
    /// The DataObject and DataObjectMethod attributes let ObjectDataSource controls find the
    /// select, insert, update and delete methods; the ones marked true are the defaults offered at
    /// design time.
    /// </summary>
    [Serializable()]
    [DataObject()]
    public class ItemizedFundPaymentsRpt
    {
        /// <summary>
        /// The key is the combination of ItemID, SchoolID, StudentID and TermID, which Get and
        /// Delete use to pick a row.
        /// </summary>
        private String _itemID;
        public String ItemID
        {
            get { return _itemID; }
            set { _itemID = value; }
        }

        private String _schoolID;
        public String SchoolID
        {
            get { return _schoolID; }
            set { _schoolID = value; }
        }


        private String _studentID;
        public String StudentID
        {
            get { return _studentID; }
            set { _studentID = value; }
        }


        private String _termID;
        public String TermID
        {
            get { return _termID; }
            set { _termID = value; }
        }


        private String _feesItemID;
        public String FeesItemID
        {
            get { return _feesItemID; }
            set { _feesItemID = value; }
        }


        private String _itemDesc;
        public String ItemDesc
        {
            get { return _itemDesc; }
            set { _itemDesc = value; }
        }


        /// <summary>
        /// Nullable so a database NULL round-trips as null instead of 0; MapTo writes null as
        /// DBNull and MapFrom reads DBNull back as null.
        /// </summary>
        private Nullable<Double> _amount;
        public Nullable<Double> Amount
        {
            get { return _amount; }
            set { _amount = value; }
        }


        private String _receiptNo;
        public String ReceiptNo
        {
            get { return _receiptNo; }
            set { _receiptNo = value; }
        }


        /// <summary>
        /// Null when the row has no payment date.
        /// </summary>
        private Nullable<DateTime> _datePaid;
        public Nullable<DateTime> DatePaid
        {
            get { return _datePaid; }
            set { _datePaid = value; }
        }


        /// <summary>
        /// Nullable for the same reason as Amount.
        /// </summary>
        private Nullable<Double> _paid;
        public Nullable<Double> Paid
        {
            get { return _paid; }
            set { _paid = value; }
        }


        /// <summary>
        /// Name given to the DataTable inside DataSets, not only the SQL object name; query results
        /// are renamed to it so that MapFrom(DataSet) and UpdateDataSet can find the table.
        /// </summary>
        private static readonly String TABLE_NAME = "[myfinance].[ItemizedFundPaymentsRpt]";
        /// <summary>
        /// Builds a table with the ten columns and adds one row holding this object's values. The
        /// DataSet passed in should not already hold this table, because adding a table or column
        /// with an existing name throws DuplicateNameException. The column names must match the
        /// SourceColumn values set in Update(DbTransaction).
        /// </summary>
        protected void MapTo(DataSet ds)
        {
            if (ds == null)		
                ds = new DataSet();

            if (ds.Tables["TABLE_NAME"] == null)
                ds.Tables.Add(TABLE_NAME);


            ds.Tables[TABLE_NAME].Columns.Add("ItemID", typeof(String));
            ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(String));
            ds.Tables[TABLE_NAME].Columns.Add("StudentID", typeof(String));
            ds.Tables[TABLE_NAME].Columns.Add("TermID", typeof(String));
            ds.Tables[TABLE_NAME].Columns.Add("FeesItemID", typeof(String));
            ds.Tables[TABLE_NAME].Columns.Add("ItemDesc", typeof(String));
            ds.Tables[TABLE_NAME].Columns.Add("Amount", typeof(Double));
            ds.Tables[TABLE_NAME].Columns.Add("ReceiptNo", typeof(String));
            ds.Tables[TABLE_NAME].Columns.Add("DatePaid", typeof(DateTime));
            ds.Tables[TABLE_NAME].Columns.Add("Paid", typeof(Double));

            // Each null reference or empty Nullable becomes DBNull.Value, because a DataRow cannot
            // store a C# null in a typed column.
            DataRow dr = ds.Tables[TABLE_NAME].NewRow();
            if (this.ItemID == null)
                dr["ItemID"]  = DBNull.Value; 
            else
                dr["ItemID"] = this.ItemID;
            if (this.SchoolID == null)
                dr["SchoolID"]  = DBNull.Value; 
            else
                dr["SchoolID"] = this.SchoolID;
            if (this.StudentID == null)
                dr["StudentID"]  = DBNull.Value; 
            else
                dr["StudentID"] = this.StudentID;
            if (this.TermID == null)
                dr["TermID"]  = DBNull.Value; 
            else
                dr["TermID"] = this.TermID;
            if (this.FeesItemID == null)
                dr["FeesItemID"]  = DBNull.Value; 
            else
                dr["FeesItemID"] = this.FeesItemID;
            if (this.ItemDesc == null)
                dr["ItemDesc"]  = DBNull.Value; 
            else
                dr["ItemDesc"] = this.ItemDesc;
            if (!this.Amount.HasValue)
                dr["Amount"]  = DBNull.Value; 
            else
                dr["Amount"]=this.Amount;
            if (this.ReceiptNo == null)
                dr["ReceiptNo"]  = DBNull.Value; 
            else
                dr["ReceiptNo"] = this.ReceiptNo;
            if (!this.DatePaid.HasValue)
                dr["DatePaid"]  = DBNull.Value; 
            else
                dr["DatePaid"]=this.DatePaid;
            if (!this.Paid.HasValue)
                dr["Paid"]  = DBNull.Value; 
            else
                dr["Paid"]=this.Paid;


            // The row enters the table in the Added state; Update(DbTransaction) changes that
            // state before sending it.
            ds.Tables[TABLE_NAME].Rows.Add(dr);
        }

        /// <summary>
        /// Reads the ten columns by name, so the row must carry all of them or the indexer throws
        /// ArgumentException. The Convert calls accept other column types as well, for example a
        /// decimal Amount column becomes a double.
        /// </summary>
        protected void MapFrom(DataRow dr)
        {
            if (dr["ItemID"] == DBNull.Value)
                this.ItemID = null;
            else
                this.ItemID = Convert.ToString(dr["ItemID"]);
            if (dr["SchoolID"] == DBNull.Value)
                this.SchoolID = null;
            else
                this.SchoolID = Convert.ToString(dr["SchoolID"]);
            if (dr["StudentID"] == DBNull.Value)
                this.StudentID = null;
            else
                this.StudentID = Convert.ToString(dr["StudentID"]);
            if (dr["TermID"] == DBNull.Value)
                this.TermID = null;
            else
                this.TermID = Convert.ToString(dr["TermID"]);
            if (dr["FeesItemID"] == DBNull.Value)
                this.FeesItemID = null;
            else
                this.FeesItemID = Convert.ToString(dr["FeesItemID"]);
            if (dr["ItemDesc"] == DBNull.Value)
                this.ItemDesc = null;
            else
                this.ItemDesc = Convert.ToString(dr["ItemDesc"]);
            if (dr["Amount"] == DBNull.Value)
                this.Amount = null;
            else
                this.Amount = Convert.ToDouble(dr["Amount"]);
            if (dr["ReceiptNo"] == DBNull.Value)
                this.ReceiptNo = null;
            else
                this.ReceiptNo = Convert.ToString(dr["ReceiptNo"]);
            if (dr["DatePaid"] == DBNull.Value)
                this.DatePaid = null;
            else
                this.DatePaid = Convert.ToDateTime(dr["DatePaid"]);
            if (dr["Paid"] == DBNull.Value)
                this.Paid = null;
            else
                this.Paid = Convert.ToDouble(dr["Paid"]);
        }

        /// <summary>
        /// Turns every row of the TABLE_NAME table into a new object, keeping row order. The caller
        /// must have renamed the query's table to TABLE_NAME first, as Search does.
        /// </summary>
        public static ItemizedFundPaymentsRpt[] MapFrom(DataSet ds)
        {
            List<ItemizedFundPaymentsRpt> itemizedFundPaymentsRptCollection = new List<ItemizedFundPaymentsRpt>();

            if (ds == null)
                throw new ApplicationException("Cannot map to dataset null.");

            // A result with no rows gives an empty array rather than an exception.
            if(ds.Tables[TABLE_NAME].Rows.Count==0)
                return itemizedFundPaymentsRptCollection.ToArray();

            if (ds.Tables[TABLE_NAME] == null)
                throw new ApplicationException("Cannot find table [myfinance].[ItemizedFundPaymentsRpt] in DataSet.");

            if(ds.Tables[TABLE_NAME].Rows.Count<1)
                throw new ApplicationException("Table [myfinance].[ItemizedFundPaymentsRpt] is empty.");

            // Each row gets its own instance, so the returned objects share no state.
            foreach (DataRow row in ds.Tables[TABLE_NAME].Rows)
            {
                ItemizedFundPaymentsRpt tempItemizedFundPaymentsRpt = new ItemizedFundPaymentsRpt();
                tempItemizedFundPaymentsRpt.MapFrom(row);
                itemizedFundPaymentsRptCollection.Add(tempItemizedFundPaymentsRpt);
            }
            return itemizedFundPaymentsRptCollection.ToArray();
        }

        /// <summary>
        /// Returns the record matching the four key strings and throws ApplicationException when
        /// the procedure returns no row.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static ItemizedFundPaymentsRpt Get(String itemID, String schoolID, String studentID, String termID)
        {
            ItemizedFundPaymentsRpt res = new ItemizedFundPaymentsRpt();

            Database dbDatabase = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[myfinance].ItemizedFundPaymentsRpt_SELECT";
            // The Enterprise Library discovers the procedure's parameters and assigns these values
            // to them in order, so the argument order must match the procedure's parameter order.
            DbCommand dbCommand = dbDatabase.GetStoredProcCommand(sqlCommand, itemID,schoolID,studentID,termID);

            DataSet ds = dbDatabase.ExecuteDataSet(dbCommand);

            // The message joins the four ids with no separator; for ids "1", "2", "3" and "4" it
            // reads "ID:1234".
            if ((ds == null)||(ds.Tables[0].Rows.Count == 0))
                throw new ApplicationException("Could not get ItemizedFundPaymentsRpt ID:" + itemID.ToString() + schoolID.ToString() + studentID.ToString() + termID.ToString() + " from Database.");

            // Only the first returned row is mapped; any further rows are ignored.
            ds.Tables[0].TableName = TABLE_NAME;
            res.MapFrom(ds.Tables[0].Rows[0]);
            return res;
        }

        /// <summary>
        /// Runs the INSERT procedure with the values given rather than this object's properties;
        /// ExecuteScalar's result is discarded. With a transaction the command joins that
        /// transaction's connection, so the caller commits or rolls back.
        /// </summary>
        public void Insert(String itemID, String schoolID, String studentID, String termID, String feesItemID, String itemDesc, Nullable<Double> amount, String receiptNo, Nullable<DateTime> datePaid, Nullable<Double> paid, DbTransaction transaction)
        {
            Database dbDatabase = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[myfinance].ItemizedFundPaymentsRpt_INSERT";
            DbCommand dbCommand = dbDatabase.GetStoredProcCommand(sqlCommand, itemID,schoolID,studentID,termID,feesItemID,itemDesc,amount,receiptNo,datePaid,paid);

            if (transaction == null)
                dbDatabase.ExecuteScalar(dbCommand);
            else
                dbDatabase.ExecuteScalar(dbCommand, transaction);
        }

        /// <summary>
        /// Default insert for ObjectDataSource; runs without a transaction.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Insert, true)]
        public void Insert(String itemID, String schoolID, String studentID, String termID, String feesItemID, String itemDesc, Nullable<Double> amount, String receiptNo, Nullable<DateTime> datePaid, Nullable<Double> paid)
        {
            Insert(itemID,schoolID,studentID,termID,feesItemID,itemDesc,amount,receiptNo,datePaid,paid, null);
        }

        /// <summary>
        /// Inserts this object's current property values.
        /// </summary>
        public void Insert(DbTransaction transaction)
        {
            Insert(ItemID, SchoolID, StudentID, TermID, FeesItemID, ItemDesc, Amount, ReceiptNo, DatePaid, Paid, transaction);
        }

        public void Insert()
        {
            Insert(null);
        }

        /// <summary>
        /// Binds the values to parameters by name after discovering them, so each of the ten names
        /// must exist on the procedure or the Parameters indexer throws.
        /// </summary>
        public static void Update(String itemID, String schoolID, String studentID, String termID, String feesItemID, String itemDesc, Nullable<Double> amount, String receiptNo, Nullable<DateTime> datePaid, Nullable<Double> paid, DbTransaction transaction)
        {
            Database dbDatabase = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[myfinance].ItemizedFundPaymentsRpt_UPDATE";

            DbCommand dbCommand = dbDatabase.GetStoredProcCommand(sqlCommand);
            dbDatabase.DiscoverParameters(dbCommand);
            // The cast to object lets ?? pick between a value and DBNull; for the Nullable
            // arguments, an empty value boxes to null, so amount == null sends DBNull.Value.
            dbCommand.Parameters["@itemID"].Value = (object)itemID ?? DBNull.Value;
            dbCommand.Parameters["@schoolID"].Value = (object)schoolID ?? DBNull.Value;
            dbCommand.Parameters["@studentID"].Value = (object)studentID ?? DBNull.Value;
            dbCommand.Parameters["@termID"].Value = (object)termID ?? DBNull.Value;
            dbCommand.Parameters["@feesItemID"].Value = (object)feesItemID ?? DBNull.Value;
            dbCommand.Parameters["@itemDesc"].Value = (object)itemDesc ?? DBNull.Value;
            dbCommand.Parameters["@amount"].Value = (object)amount ?? DBNull.Value;
            dbCommand.Parameters["@receiptNo"].Value = (object)receiptNo ?? DBNull.Value;
            dbCommand.Parameters["@datePaid"].Value = (object)datePaid ?? DBNull.Value;
            dbCommand.Parameters["@paid"].Value = (object)paid ?? DBNull.Value;

            // ExecuteNonQuery is used because the procedure's result is not needed.
            if (transaction == null)
                dbDatabase.ExecuteNonQuery(dbCommand);
            else
                dbDatabase.ExecuteNonQuery(dbCommand, transaction);
        }

        [DataObjectMethod(DataObjectMethodType.Update, true)]
        public static void Update(String itemID, String schoolID, String studentID, String termID, String feesItemID, String itemDesc, Nullable<Double> amount, String receiptNo, Nullable<DateTime> datePaid, Nullable<Double> paid)
        {
            Update(itemID,schoolID,studentID,termID,feesItemID,itemDesc,amount,receiptNo,datePaid,paid, null);
        }

        /// <summary>
        /// Forwards to the instance Update, which sends the object's properties through a DataSet.
        /// </summary>
        public static void Update(ItemizedFundPaymentsRpt itemizedFundPaymentsRpt)
        {
            itemizedFundPaymentsRpt.Update();
        }

        public static void Update(ItemizedFundPaymentsRpt itemizedFundPaymentsRpt, DbTransaction transaction)
        {
            itemizedFundPaymentsRpt.Update(transaction);
        }

        /// <summary>
        /// Updates the stored record from this object's properties by building a one-row DataSet
        /// and running it through a data adapter with the UPDATE procedure as its update command.
        /// </summary>
        public void Update(DbTransaction transaction)
        {
            Database dbDatabase = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[myfinance].ItemizedFundPaymentsRpt_UPDATE";

            DbCommand dbCommand = dbDatabase.GetStoredProcCommand(sqlCommand);
            dbDatabase.DiscoverParameters(dbCommand);
            // SourceColumn tells the adapter which DataRow column feeds each parameter; the names
            // match the columns MapTo creates.
            dbCommand.Parameters["@itemID"].SourceColumn = "ItemID";
            dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
            dbCommand.Parameters["@studentID"].SourceColumn = "StudentID";
            dbCommand.Parameters["@termID"].SourceColumn = "TermID";
            dbCommand.Parameters["@feesItemID"].SourceColumn = "FeesItemID";
            dbCommand.Parameters["@itemDesc"].SourceColumn = "ItemDesc";
            dbCommand.Parameters["@amount"].SourceColumn = "Amount";
            dbCommand.Parameters["@receiptNo"].SourceColumn = "ReceiptNo";
            dbCommand.Parameters["@datePaid"].SourceColumn = "DatePaid";
            dbCommand.Parameters["@paid"].SourceColumn = "Paid";

            DataSet dsItemizedFundPaymentsRpt = new DataSet();

            // A fresh DataSet is passed so MapTo can add the table and columns without name
            // clashes.
            MapTo(dsItemizedFundPaymentsRpt);

            // AcceptChanges turns the new row from Added to Unchanged, and SetModified then marks
            // it Modified. Without this the adapter would treat the row as an insert, for which no
            // command is given here.
            dsItemizedFundPaymentsRpt.AcceptChanges();
            dsItemizedFundPaymentsRpt.Tables[0].Rows[0].SetModified();

            // Insert and delete commands are null because only the one Modified row is sent.
            // UpdateBehavior.Standard applies when there is no transaction; otherwise the row goes
            // through the caller's transaction.
            if (transaction == null)
                dbDatabase.UpdateDataSet(dsItemizedFundPaymentsRpt, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
            else
                dbDatabase.UpdateDataSet(dsItemizedFundPaymentsRpt, TABLE_NAME, null, dbCommand, null, transaction);
        }

        /// <summary>
        /// The cast picks the instance Update(DbTransaction) overload for a null argument.
        /// </summary>
        public void Update()
        {
            Update((DbTransaction)null);
        }

        /// <summary>
        /// Deletes by the four key strings passed in, bound to the procedure's parameters in order.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Delete, false)]
        public static void Delete(String itemID, String schoolID, String studentID, String termID, DbTransaction transaction)
        {
            Database dbDatabase = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[myfinance].ItemizedFundPaymentsRpt_DELETE";
            DbCommand dbCommand = dbDatabase.GetStoredProcCommand(sqlCommand,itemID,schoolID,studentID,termID);

            if (transaction != null)
            {
                dbDatabase.ExecuteNonQuery(dbCommand, transaction);
            }
            else
            {
                dbDatabase.ExecuteNonQuery(dbCommand);
            }
        }

        [DataObjectMethod(DataObjectMethodType.Delete, true)]
        public static void Delete(String itemID, String schoolID, String studentID, String termID)
        {
            Delete(itemID,schoolID,studentID,termID, null);
        }

        /// <summary>
        /// Same as the static Delete but takes the key from this object's current properties.
        /// </summary>
        public void Delete(DbTransaction transaction)
        {
            Database dbDatabase = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[myfinance].ItemizedFundPaymentsRpt_DELETE";
            DbCommand dbCommand = dbDatabase.GetStoredProcCommand(sqlCommand, ItemID, SchoolID, StudentID, TermID);

            if (transaction != null)
            {
                dbDatabase.ExecuteNonQuery(dbCommand, transaction);
            }
            else
            {
                dbDatabase.ExecuteNonQuery(dbCommand);
            }
        }

        public void Delete()
        {
            Delete(null);
        }

        /// <summary>
        /// Passes every field to the SEARCH procedure in parameter order and maps all returned
        /// rows; how null arguments affect the search is decided by the procedure.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static ItemizedFundPaymentsRpt[] Search(String itemID, String schoolID, String studentID, String termID, String feesItemID, String itemDesc, Nullable<Double> amount, String receiptNo, Nullable<DateTime> datePaid, Nullable<Double> paid)
        {
            Database dbDatabase = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[myfinance].ItemizedFundPaymentsRpt_SEARCH";
            DbCommand dbCommand = dbDatabase.GetStoredProcCommand(sqlCommand, itemID,schoolID,studentID,termID,feesItemID,itemDesc,amount,receiptNo,datePaid,paid);

            DataSet ds = dbDatabase.ExecuteDataSet(dbCommand);
            // Renaming the first result table is needed because MapFrom(DataSet) looks the table
            // up by TABLE_NAME.
            ds.Tables[0].TableName = TABLE_NAME;
            return MapFrom(ds);
        }

        /// <summary>
        /// Uses an instance as a filter holder: each property goes to the matching search
        /// parameter.
        /// </summary>
        public static ItemizedFundPaymentsRpt[] Search(ItemizedFundPaymentsRpt searchObject)
        {
            return Search(searchObject.ItemID, searchObject.SchoolID, searchObject.StudentID, searchObject.TermID, searchObject.FeesItemID, searchObject.ItemDesc, searchObject.Amount, searchObject.ReceiptNo, searchObject.DatePaid, searchObject.Paid);
        }

        /// <summary>
        /// Default select for ObjectDataSource, calling Search with all ten arguments null.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, true)]
        public static ItemizedFundPaymentsRpt[] Search()
        {
            return Search(null, null, null, null, null, null, null, null, null, null);
        }
    }
}
