/*
 * Maps one payment row of the [myfinance].[FundIncomePay] table to and from an object, and runs
 * the table's select, insert, update, delete and search stored procedures through a Database from
 * DatabaseFactory. Reading goes through the protected MapFrom(DataRow), which Get uses for its
 * first row and the static MapFrom(DataSet) uses for each row. The instance Update goes the other
 * way: MapTo builds a one-row table from the properties, and UpdateDataSet sends it with
 * parameters bound by source column. Write methods have an overload taking a DbTransaction, where
 * null means no transaction, and the shorter overloads forward to it.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Data.Common;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
    [Serializable]
    [DataObject]
    public class FundIncomePay
    {
        /// <summary>
        /// Name of the table MapTo builds and of the result table Search renames, since
        /// MapFrom(DataSet) and UpdateDataSet look the table up by this name.
        /// </summary>
        private static readonly string TABLE_NAME = "[myfinance].[FundIncomePay]";

        /// <summary>
        /// PaymentID, SchoolID and TermID together are the key values that Get and Delete send.
        /// </summary>
        private string _paymentID;
        private string _schoolID;
        private string _termID;
        /// <summary>
        /// Amount and PaymentDate are nullable so that a NULL column round-trips as null rather
        /// than 0 or DateTime.MinValue.
        /// </summary>
        private double? _amount;
        private string _paymentTypeID;
        private string _descr;
        private string _receiptNo;
        private string _cashierID;
        private DateTime? _paymentDate;

        public FundIncomePay()
        {
        }

        public string PaymentID
        {
            get { return _paymentID; }
            set { _paymentID = value; }
        }

        public string SchoolID
        {
            get { return _schoolID; }
            set { _schoolID = value; }
        }

        public string TermID
        {
            get { return _termID; }
            set { _termID = value; }
        }

        public double? Amount
        {
            get { return _amount; }
            set { _amount = value; }
        }

        public string PaymentTypeID
        {
            get { return _paymentTypeID; }
            set { _paymentTypeID = value; }
        }

        public string Descr
        {
            get { return _descr; }
            set { _descr = value; }
        }

        public string ReceiptNo
        {
            get { return _receiptNo; }
            set { _receiptNo = value; }
        }

        public string CashierID
        {
            get { return _cashierID; }
            set { _cashierID = value; }
        }

        public DateTime? PaymentDate
        {
            get { return _paymentDate; }
            set { _paymentDate = value; }
        }

        /// <summary>
        /// Adds a table named TABLE_NAME with one column per property and one row of this object's
        /// values, with nulls stored as DBNull. Its column names must match the SourceColumn names
        /// set in Update(DbTransaction).
        /// </summary>
        protected void MapTo(DataSet ds)
        {
            if (ds == null)
                ds = new DataSet();
            if (ds.Tables["TABLE_NAME"] == null)
                ds.Tables.Add(TABLE_NAME);

            DataTable table = ds.Tables[TABLE_NAME];
            table.Columns.Add("PaymentID", typeof(string));
            table.Columns.Add("SchoolID", typeof(string));
            table.Columns.Add("TermID", typeof(string));
            table.Columns.Add("Amount", typeof(double));
            table.Columns.Add("PaymentTypeID", typeof(string));
            table.Columns.Add("Descr", typeof(string));
            table.Columns.Add("ReceiptNo", typeof(string));
            table.Columns.Add("CashierID", typeof(string));
            table.Columns.Add("PaymentDate", typeof(DateTime));

            DataRow row = table.NewRow();
            row["PaymentID"] = PaymentID == null ? (object)DBNull.Value : PaymentID;
            row["SchoolID"] = SchoolID == null ? (object)DBNull.Value : SchoolID;
            row["TermID"] = TermID == null ? (object)DBNull.Value : TermID;
            row["Amount"] = Amount.HasValue ? (object)Amount.Value : DBNull.Value;
            row["PaymentTypeID"] = PaymentTypeID == null ? (object)DBNull.Value : PaymentTypeID;
            row["Descr"] = Descr == null ? (object)DBNull.Value : Descr;
            row["ReceiptNo"] = ReceiptNo == null ? (object)DBNull.Value : ReceiptNo;
            row["CashierID"] = CashierID == null ? (object)DBNull.Value : CashierID;
            row["PaymentDate"] = PaymentDate.HasValue ? (object)PaymentDate.Value : DBNull.Value;
            table.Rows.Add(row);
        }

        /// <summary>
        /// Every column read here must exist in dr or the indexer throws. DBNull becomes null and
        /// other values go through Convert, so a decimal 12.50 comes back as the double 12.5.
        /// </summary>
        protected void MapFrom(DataRow dr)
        {
            PaymentID = dr["PaymentID"] == DBNull.Value ? null : Convert.ToString(dr["PaymentID"]);
            SchoolID = dr["SchoolID"] == DBNull.Value ? null : Convert.ToString(dr["SchoolID"]);
            TermID = dr["TermID"] == DBNull.Value ? null : Convert.ToString(dr["TermID"]);
            Amount = dr["Amount"] == DBNull.Value ? (double?)null : Convert.ToDouble(dr["Amount"]);
            PaymentTypeID = dr["PaymentTypeID"] == DBNull.Value ? null : Convert.ToString(dr["PaymentTypeID"]);
            Descr = dr["Descr"] == DBNull.Value ? null : Convert.ToString(dr["Descr"]);
            ReceiptNo = dr["ReceiptNo"] == DBNull.Value ? null : Convert.ToString(dr["ReceiptNo"]);
            CashierID = dr["CashierID"] == DBNull.Value ? null : Convert.ToString(dr["CashierID"]);
            PaymentDate = dr["PaymentDate"] == DBNull.Value ? (DateTime?)null : Convert.ToDateTime(dr["PaymentDate"]);
        }

        /// <summary>
        /// Returns one object per row of the table named TABLE_NAME, in row order, or an empty
        /// array when it has no rows. The result table must be renamed first, as Search does.
        /// </summary>
        public static FundIncomePay[] MapFrom(DataSet ds)
        {
            List<FundIncomePay> items = new List<FundIncomePay>();

            if (ds == null)
                throw new ApplicationException("Cannot map to dataset null.");
            if (ds.Tables[TABLE_NAME].Rows.Count == 0)
                return items.ToArray();
            if (ds.Tables[TABLE_NAME] == null)
                throw new ApplicationException("Cannot find table [myfinance].[FundIncomePay] in DataSet.");
            if (ds.Tables[TABLE_NAME].Rows.Count < 1)
                throw new ApplicationException("Table [myfinance].[FundIncomePay] is empty.");

            // Each row gets a fresh instance, so no values carry over from one row to the next.
            foreach (DataRow row in ds.Tables[TABLE_NAME].Rows)
            {
                FundIncomePay item = new FundIncomePay();
                item.MapFrom(row);
                items.Add(item);
            }
            return items.ToArray();
        }

        /// <summary>
        /// Maps only the first row the SELECT procedure returns and throws when there is none, so
        /// it never returns null. The key values are joined without separators in the message, so
        /// keys 1, 2 and 3 read as ID:123.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static FundIncomePay Get(string paymentID, string schoolID, string termID)
        {
            FundIncomePay item = new FundIncomePay();
            Database db = DatabaseFactory.CreateDatabase();
            // This GetStoredProcCommand overload assigns the values to the procedure's parameters
            // by position, so their order must match the procedure's. Insert, Delete and Search
            // rely on the same rule.
            DbCommand cmd = db.GetStoredProcCommand("[myfinance].FundIncomePay_SELECT",
                paymentID, schoolID, termID);
            DataSet ds = db.ExecuteDataSet(cmd);

            if (ds == null || ds.Tables[0].Rows.Count == 0)
            {
                throw new ApplicationException("Could not get FundIncomePay ID:"
                    + paymentID.ToString() + schoolID.ToString() + termID.ToString()
                    + " from Database.");
            }

            ds.Tables[0].TableName = TABLE_NAME;
            item.MapFrom(ds.Tables[0].Rows[0]);
            return item;
        }

        /// <summary>
        /// Runs the INSERT procedure, inside transaction when one is given. The scalar it returns
        /// is discarded, so nothing the procedure generates reaches this object.
        /// </summary>
        public void Insert(string paymentID, string schoolID, string termID, double? amount, string paymentTypeID, string descr, string receiptNo, string cashierID, DateTime? paymentDate, DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();
            DbCommand cmd = db.GetStoredProcCommand("[myfinance].FundIncomePay_INSERT",
                paymentID, schoolID, termID, amount, paymentTypeID, descr, receiptNo, cashierID, paymentDate);
            if (transaction == null)
                db.ExecuteScalar(cmd);
            else
                db.ExecuteScalar(cmd, transaction);
        }

        /// <summary>
        /// Default Insert for data-bound controls; it runs without a transaction.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Insert, true)]
        public void Insert(string paymentID, string schoolID, string termID, double? amount, string paymentTypeID, string descr, string receiptNo, string cashierID, DateTime? paymentDate)
        {
            Insert(paymentID, schoolID, termID, amount, paymentTypeID, descr, receiptNo, cashierID, paymentDate, null);
        }

        /// <summary>
        /// Inserts the current property values.
        /// </summary>
        public void Insert(DbTransaction transaction)
        {
            Insert(PaymentID, SchoolID, TermID, Amount, PaymentTypeID, Descr, ReceiptNo, CashierID, PaymentDate, transaction);
        }

        public void Insert()
        {
            Insert((DbTransaction)null);
        }

        /// <summary>
        /// Unlike Insert, this fetches the procedure's parameter list and sets each parameter by
        /// name, so the procedure must declare these @-names or the indexer throws. Nulls are sent
        /// as DBNull.
        /// </summary>
        public static void Update(string paymentID, string schoolID, string termID, double? amount, string paymentTypeID, string descr, string receiptNo, string cashierID, DateTime? paymentDate, DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();
            DbCommand cmd = db.GetStoredProcCommand("[myfinance].FundIncomePay_UPDATE");
            db.DiscoverParameters(cmd);
            cmd.Parameters["@paymentID"].Value = (object)paymentID ?? DBNull.Value;
            cmd.Parameters["@schoolID"].Value = (object)schoolID ?? DBNull.Value;
            cmd.Parameters["@termID"].Value = (object)termID ?? DBNull.Value;
            cmd.Parameters["@amount"].Value = (object)amount ?? DBNull.Value;
            cmd.Parameters["@paymentTypeID"].Value = (object)paymentTypeID ?? DBNull.Value;
            cmd.Parameters["@descr"].Value = (object)descr ?? DBNull.Value;
            cmd.Parameters["@receiptNo"].Value = (object)receiptNo ?? DBNull.Value;
            cmd.Parameters["@cashierID"].Value = (object)cashierID ?? DBNull.Value;
            cmd.Parameters["@paymentDate"].Value = (object)paymentDate ?? DBNull.Value;
            if (transaction == null)
                db.ExecuteNonQuery(cmd);
            else
                db.ExecuteNonQuery(cmd, transaction);
        }

        [DataObjectMethod(DataObjectMethodType.Update, true)]
        public static void Update(string paymentID, string schoolID, string termID, double? amount, string paymentTypeID, string descr, string receiptNo, string cashierID, DateTime? paymentDate)
        {
            Update(paymentID, schoolID, termID, amount, paymentTypeID, descr, receiptNo, cashierID, paymentDate, null);
        }

        /// <summary>
        /// Forwards to the instance Update, so fundIncomePay must not be null.
        /// </summary>
        public static void Update(FundIncomePay fundIncomePay)
        {
            fundIncomePay.Update();
        }

        public static void Update(FundIncomePay fundIncomePay, DbTransaction transaction)
        {
            fundIncomePay.Update(transaction);
        }

        /// <summary>
        /// Sends this object's values through a DataSet update instead of direct parameter values:
        /// each parameter reads its value from the like-named column of the row MapTo builds.
        /// </summary>
        public void Update(DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();
            DbCommand cmd = db.GetStoredProcCommand("[myfinance].FundIncomePay_UPDATE");
            db.DiscoverParameters(cmd);
            cmd.Parameters["@paymentID"].SourceColumn = "PaymentID";
            cmd.Parameters["@schoolID"].SourceColumn = "SchoolID";
            cmd.Parameters["@termID"].SourceColumn = "TermID";
            cmd.Parameters["@amount"].SourceColumn = "Amount";
            cmd.Parameters["@paymentTypeID"].SourceColumn = "PaymentTypeID";
            cmd.Parameters["@descr"].SourceColumn = "Descr";
            cmd.Parameters["@receiptNo"].SourceColumn = "ReceiptNo";
            cmd.Parameters["@cashierID"].SourceColumn = "CashierID";
            cmd.Parameters["@paymentDate"].SourceColumn = "PaymentDate";

            DataSet ds = new DataSet();
            MapTo(ds);
            // AcceptChanges turns the newly added row from Added to Unchanged, and SetModified
            // accepts only an Unchanged row. The resulting Modified state makes UpdateDataSet run
            // the update command, whereas an Added row would go to the insert command, which is
            // passed as null here.
            ds.AcceptChanges();
            ds.Tables[0].Rows[0].SetModified();

            // With a transaction, the transaction overload is used instead of
            // UpdateBehavior.Standard; the row goes through the same update command either way.
            if (transaction == null)
                db.UpdateDataSet(ds, TABLE_NAME, null, cmd, null, UpdateBehavior.Standard);
            else
                db.UpdateDataSet(ds, TABLE_NAME, null, cmd, null, transaction);
        }

        public void Update()
        {
            this.Update((DbTransaction)null);
        }

        /// <summary>
        /// Runs the DELETE procedure with the three key values. The affected-row count is not
        /// checked, so a key matching no row gives no error here.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Delete, false)]
        public static void Delete(string paymentID, string schoolID, string termID, DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();
            DbCommand cmd = db.GetStoredProcCommand("[myfinance].FundIncomePay_DELETE",
                paymentID, schoolID, termID);
            if (transaction != null)
                db.ExecuteNonQuery(cmd, transaction);
            else
                db.ExecuteNonQuery(cmd);
        }

        /// <summary>
        /// Default Delete for data-bound controls, without a transaction.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Delete, true)]
        public static void Delete(string paymentID, string schoolID, string termID)
        {
            Delete(paymentID, schoolID, termID, null);
        }

        /// <summary>
        /// Deletes by this object's PaymentID, SchoolID and TermID; the other properties are
        /// ignored.
        /// </summary>
        public void Delete(DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();
            DbCommand cmd = db.GetStoredProcCommand("[myfinance].FundIncomePay_DELETE",
                PaymentID, SchoolID, TermID);
            if (transaction != null)
                db.ExecuteNonQuery(cmd, transaction);
            else
                db.ExecuteNonQuery(cmd);
        }

        public void Delete()
        {
            this.Delete((DbTransaction)null);
        }

        /// <summary>
        /// Passes all nine filters to the SEARCH procedure, which decides how nulls filter, then
        /// renames the first result table so MapFrom(DataSet) can find it.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static FundIncomePay[] Search(string paymentID, string schoolID, string termID, double? amount, string paymentTypeID, string descr, string receiptNo, string cashierID, DateTime? paymentDate)
        {
            Database db = DatabaseFactory.CreateDatabase();
            DbCommand cmd = db.GetStoredProcCommand("[myfinance].FundIncomePay_SEARCH",
                paymentID, schoolID, termID, amount, paymentTypeID, descr, receiptNo, cashierID, paymentDate);
            DataSet ds = db.ExecuteDataSet(cmd);
            ds.Tables[0].TableName = TABLE_NAME;
            return MapFrom(ds);
        }

        /// <summary>
        /// Uses searchObject's properties as filters, so a new instance with only SchoolID set
        /// sends that value and nulls for the other eight.
        /// </summary>
        public static FundIncomePay[] Search(FundIncomePay searchObject)
        {
            return Search(searchObject.PaymentID, searchObject.SchoolID, searchObject.TermID, searchObject.Amount, searchObject.PaymentTypeID, searchObject.Descr, searchObject.ReceiptNo, searchObject.CashierID, searchObject.PaymentDate);
        }

        /// <summary>
        /// Default select for data-bound controls, sending null for all nine filters.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, true)]
        public static FundIncomePay[] Search()
        {
            return Search(null, null, null, null, null, null, null, null, null);
        }
    }
}
