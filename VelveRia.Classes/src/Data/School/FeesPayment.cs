/*
 * Moves fee-payment records between FeesPayment objects, ADO.NET DataSets and stored procedures
 * reached through Enterprise Library's default configured Database. Get and Search run a select
 * procedure, rename the first result table to TABLE_NAME and pass its rows to MapFrom, which fills
 * the properties. Insert, Update and Delete each have an overload taking a DbTransaction so
 * several calls can share one transaction, and their shorter overloads pass null for it. The
 * instance Update works differently from the rest: it builds a one-row DataSet with MapTo and lets
 * a data adapter send that row through the update procedure. Get and Delete identify a record by
 * PaymentID, StudentID, SchoolID and TermID together.
 */
using System;
using System.Data;
using System.Collections.Generic;
using System.Data.Common;
using System.Data.SqlClient;
using Microsoft.Practices.EnterpriseLibrary.Data;
using System.ComponentModel;

namespace VelveRia.Classes.Data.School
{
	/// <summary>
	/// Serializable lets instances be serialized. DataObject(true) and the DataObjectMethod
	/// attributes below expose the class and its default select, insert, update and delete methods
	/// to data-source designers such as ObjectDataSource.
	/// </summary>
	[Serializable()]
	[DataObject(true)]
	public class FeesPayment
	{
		/// <summary>
		/// Name of the DataSet table that holds the rows. Get and Search rename their first result
		/// table to it, MapFrom(DataSet) looks it up, and the instance Update passes it to
		/// UpdateDataSet as the source table, so all of these must agree.
		/// </summary>
		private static readonly string TABLE_NAME = "[myfinance].[FeesPayment]";

		#region Data Map

		/// <summary>
		/// The value fields are nullable so that "not set" stays distinct from 0, false or a
		/// default date. A null in any field becomes DBNull in MapTo and in the update parameters.
		/// </summary>
		private string _paymentID;
		private string _studentID;
		private string _schoolID;
		private string _termID;
		private double? _amount;
		private string _payee;
		private string _paymentAs;
		private string _paymentType;
		private bool? _credit;
		private DateTime? _paymentDate;
		private string _receiptNo;
		private string _cashierID;
		private double? _balance;
		private string _bankID;
		private string _paymentVoucher;

		public string PaymentID
		{
			get { return _paymentID; }
			set
			{
				_paymentID = value;
			}
		}
		
		public string StudentID
		{
			get { return _studentID; }
			set
			{
				_studentID = value;
			}
		}
		
		public string SchoolID
		{
			get { return _schoolID; }
			set
			{
				_schoolID = value;
			}
		}
		
		public string TermID
		{
			get { return _termID; }
			set
			{
				_termID = value;
			}
		}
		
		public double? Amount
		{
			get { return _amount; }
			set
			{
				_amount = value;
			}
		}
		
		public string Payee
		{
			get { return _payee; }
			set
			{
				_payee = value;
			}
		}
		
		public string PaymentAs
		{
			get { return _paymentAs; }
			set
			{
				_paymentAs = value;
			}
		}
		
		public string PaymentType
		{
			get { return _paymentType; }
			set
			{
				_paymentType = value;
			}
		}
		
		public bool? Credit
		{
			get { return _credit; }
			set
			{
				_credit = value;
			}
		}
		
		public DateTime? PaymentDate
		{
			get { return _paymentDate; }
			set
			{
				_paymentDate = value;
			}
		}
		
		public string ReceiptNo
		{
			get { return _receiptNo; }
			set
			{
				_receiptNo = value;
			}
		}
		
		public string CashierID
		{
			get { return _cashierID; }
			set
			{
				_cashierID = value;
			}
		}
		
		public double? Balance
		{
			get { return _balance; }
			set
			{
				_balance = value;
			}
		}
		
		public string BankID
		{
			get { return _bankID; }
			set
			{
				_bankID = value;
			}
		}
		
		public string PaymentVoucher
		{
			get { return _paymentVoucher; }
			set
			{
				_paymentVoucher = value;
			}
		}
		

		//Map to Row
		protected void MapTo(DataSet ds)
		{
			if (ds == null)
				ds = new DataSet();
			if (ds.Tables["TABLE_NAME"] == null)
				ds.Tables.Add(FeesPayment.TABLE_NAME);
			
			// Column names repeat the property names exactly. The SourceColumn bindings in the
			// instance Update refer to these names, so renaming one here needs the matching change
			// there.
			ds.Tables[TABLE_NAME].Columns.Add("PaymentID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("StudentID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("TermID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Amount", typeof(double));
			ds.Tables[TABLE_NAME].Columns.Add("Payee", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("PaymentAs", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("PaymentType", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Credit", typeof(bool));
			ds.Tables[TABLE_NAME].Columns.Add("PaymentDate", typeof(DateTime));
			ds.Tables[TABLE_NAME].Columns.Add("ReceiptNo", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("CashierID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Balance", typeof(double));
			ds.Tables[TABLE_NAME].Columns.Add("BankID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("PaymentVoucher", typeof(string));
			
			// Null properties are stored as DBNull.Value, the DataRow marker for a missing value,
			// which the adapter sends as SQL NULL. For example, Amount null stores DBNull, while
			// Amount 250.5 stores the boxed double 250.5.
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
			if (PaymentID == null)
				dr["PaymentID"] = DBNull.Value;
			else
				dr["PaymentID"] = PaymentID;
			if (StudentID == null)
				dr["StudentID"] = DBNull.Value;
			else
				dr["StudentID"] = StudentID;
			if (SchoolID == null)
				dr["SchoolID"] = DBNull.Value;
			else
				dr["SchoolID"] = SchoolID;
			if (TermID == null)
				dr["TermID"] = DBNull.Value;
			else
				dr["TermID"] = TermID;
			if (Amount == null)
				dr["Amount"] = DBNull.Value;
			else
				dr["Amount"] = Amount;
			if (Payee == null)
				dr["Payee"] = DBNull.Value;
			else
				dr["Payee"] = Payee;
			if (PaymentAs == null)
				dr["PaymentAs"] = DBNull.Value;
			else
				dr["PaymentAs"] = PaymentAs;
			if (PaymentType == null)
				dr["PaymentType"] = DBNull.Value;
			else
				dr["PaymentType"] = PaymentType;
			if (Credit == null)
				dr["Credit"] = DBNull.Value;
			else
				dr["Credit"] = Credit;
			if (PaymentDate == null)
				dr["PaymentDate"] = DBNull.Value;
			else
				dr["PaymentDate"] = PaymentDate;
			if (ReceiptNo == null)
				dr["ReceiptNo"] = DBNull.Value;
			else
				dr["ReceiptNo"] = ReceiptNo;
			if (CashierID == null)
				dr["CashierID"] = DBNull.Value;
			else
				dr["CashierID"] = CashierID;
			if (Balance == null)
				dr["Balance"] = DBNull.Value;
			else
				dr["Balance"] = Balance;
			if (BankID == null)
				dr["BankID"] = DBNull.Value;
			else
				dr["BankID"] = BankID;
			if (PaymentVoucher == null)
				dr["PaymentVoucher"] = DBNull.Value;
			else
				dr["PaymentVoucher"] = PaymentVoucher;
			
			// The row enters the table in the Added state. The instance Update depends on that
			// state before it calls AcceptChanges and SetModified.
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}

		//Map from Row
		protected void MapFrom(DataRow dr)
		{
			// Each column is read by name, so the row must contain all fifteen columns or the
			// indexer throws. A DBNull becomes null and any other value is converted; for example,
			// a decimal 99.50 in Amount becomes the double 99.5.
			PaymentID = (dr["PaymentID"] == DBNull.Value) ? null : Convert.ToString(dr["PaymentID"]);
			StudentID = (dr["StudentID"] == DBNull.Value) ? null : Convert.ToString(dr["StudentID"]);
			SchoolID = (dr["SchoolID"] == DBNull.Value) ? null : Convert.ToString(dr["SchoolID"]);
			TermID = (dr["TermID"] == DBNull.Value) ? null : Convert.ToString(dr["TermID"]);
			// The cast to double? gives both branches of the conditional one type, so the null
			// branch and the converted value can share a single expression.
			Amount = (dr["Amount"] == DBNull.Value) ? null : (double?)Convert.ToDouble(dr["Amount"]);
			Payee = (dr["Payee"] == DBNull.Value) ? null : Convert.ToString(dr["Payee"]);
			PaymentAs = (dr["PaymentAs"] == DBNull.Value) ? null : Convert.ToString(dr["PaymentAs"]);
			PaymentType = (dr["PaymentType"] == DBNull.Value) ? null : Convert.ToString(dr["PaymentType"]);
			Credit = (dr["Credit"] == DBNull.Value) ? null : (bool?)Convert.ToBoolean(dr["Credit"]);
			PaymentDate = (dr["PaymentDate"] == DBNull.Value) ? null : (DateTime?)Convert.ToDateTime(dr["PaymentDate"]);
			ReceiptNo = (dr["ReceiptNo"] == DBNull.Value) ? null : Convert.ToString(dr["ReceiptNo"]);
			CashierID = (dr["CashierID"] == DBNull.Value) ? null : Convert.ToString(dr["CashierID"]);
			Balance = (dr["Balance"] == DBNull.Value) ? null : (double?)Convert.ToDouble(dr["Balance"]);
			BankID = (dr["BankID"] == DBNull.Value) ? null : Convert.ToString(dr["BankID"]);
			PaymentVoucher = (dr["PaymentVoucher"] == DBNull.Value) ? null : Convert.ToString(dr["PaymentVoucher"]);
		}
		
		/// <summary>
		/// Builds one FeesPayment per row of the table named TABLE_NAME and returns an empty array
		/// when that table has no rows. A null DataSet throws ApplicationException. Callers must
		/// rename the result table to TABLE_NAME before calling, as Get and Search do.
		/// </summary>
		public static FeesPayment[] MapFrom(DataSet ds)
		{
			List<FeesPayment> FeesPaymentList = new List<FeesPayment>();
			if (ds == null)
				throw new ApplicationException("Cannot map to dataset null.");
			if (ds.Tables[TABLE_NAME].Rows.Count == 0)
					return FeesPaymentList.ToArray();
			if (ds.Tables[TABLE_NAME] == null)
				throw new ApplicationException("Cannot find table [myfinance].[FeesPayment] in DataSet.");
			if (ds.Tables[TABLE_NAME].Rows.Count < 1)
				throw new ApplicationException("Table [myfinance].[FeesPayment] is empty.");
			
			// A new object is created for each row so that no two array entries share state.
			foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
				FeesPayment feesPayment = new FeesPayment();
				feesPayment.MapFrom(dr);
				FeesPaymentList.Add(feesPayment);
			}
			return FeesPaymentList.ToArray();
		}
		
		#endregion

		#region Feed

		
		/// <summary>
		/// Passes the four IDs by position, and Enterprise Library assigns them to the procedure's
		/// parameters in that order, so the argument order must match the procedure. Only the first
		/// returned row is mapped. An empty result throws ApplicationException instead of returning
		/// null.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static FeesPayment Get(string paymentID, string studentID, string schoolID, string termID)
		{
			FeesPayment feesPayment = new FeesPayment();
			Database dataBase = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].FeesPayment_SELECT";
			DbCommand dbCommand = dataBase.GetStoredProcCommand(sqlCommand, paymentID, studentID, schoolID, termID);

			DataSet ds = dataBase.ExecuteDataSet(dbCommand);
			if (ds == null || ds.Tables[0].Rows.Count == 0)
				throw new ApplicationException("Could not get FeesPayment ID:" + paymentID.ToString() + studentID.ToString() + schoolID.ToString() + termID.ToString() + " from Database.");

			// ExecuteDataSet gives its first table a generic name. Without this rename, the lookup
			// by TABLE_NAME on the next line would not find the table.
			ds.Tables[0].TableName = TABLE_NAME;
			feesPayment.MapFrom(ds.Tables[TABLE_NAME].Rows[0]);

			return feesPayment;

		}
		
		/// <summary>
		/// The core insert that the other Insert overloads call. All fifteen values go to the
		/// procedure by position, so their order must match its parameter list. The scalar result
		/// is discarded. With a transaction, the command runs on that transaction's connection, so
		/// it commits or rolls back with the other work.
		/// </summary>
		public void Insert(
			string paymentID, 
			string studentID, 
			string schoolID, 
			string termID, 
			double? amount, 
			string payee, 
			string paymentAs, 
			string paymentType, 
			bool? credit, 
			DateTime? paymentDate, 
			string receiptNo, 
			string cashierID, 
			double? balance, 
			string bankID, 
			string paymentVoucher, 
			DbTransaction transaction)
		{
			Database dataBase = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].FeesPayment_INSERT";
			DbCommand dbCommand = dataBase.GetStoredProcCommand(sqlCommand, paymentID, studentID, schoolID, termID, amount, payee, paymentAs, paymentType, credit, paymentDate, receiptNo, cashierID, balance, bankID, paymentVoucher);


			if (transaction == null)
				dataBase.ExecuteScalar(dbCommand);
			else
				dataBase.ExecuteScalar(dbCommand, transaction);
		}
		
		/// <summary>
		/// The designer's default insert. It is the same as the core overload with no transaction.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(
			string paymentID, 
			string studentID, 
			string schoolID, 
			string termID, 
			double? amount, 
			string payee, 
			string paymentAs, 
			string paymentType, 
			bool? credit, 
			DateTime? paymentDate, 
			string receiptNo, 
			string cashierID, 
			double? balance, 
			string bankID, 
			string paymentVoucher)
		{
			this.Insert(paymentID, studentID, schoolID, termID, amount, payee, paymentAs, paymentType, credit, paymentDate, receiptNo, cashierID, balance, bankID, paymentVoucher, null);
		}
		
		/// <summary>
		/// Inserts the object's current property values, in the same positional order as the core
		/// overload.
		/// </summary>
		public void Insert(DbTransaction transaction)
		{
			this.Insert(this.PaymentID, this.StudentID, this.SchoolID, this.TermID, this.Amount, this.Payee, this.PaymentAs, this.PaymentType, this.Credit, this.PaymentDate, this.ReceiptNo, this.CashierID, this.Balance, this.BankID, this.PaymentVoucher, transaction);
		}
		
		public void Insert()
		{
			this.Insert(null);
		}

		/// <summary>
		/// Unlike Insert, this overload discovers the procedure's parameters and sets each one by
		/// name. The argument order therefore does not matter, but the names must match the
		/// procedure's parameter names exactly or the indexer throws.
		/// </summary>
		public static void Update(string paymentID, string studentID, string schoolID, string termID, double? amount, string payee, string paymentAs, string paymentType, bool? credit, DateTime? paymentDate, string receiptNo, string cashierID, double? balance, string bankID, string paymentVoucher, DbTransaction transaction)
		{	
			Database dataBase = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].FeesPayment_UPDATE";
			DbCommand dbCommand = dataBase.GetStoredProcCommand(sqlCommand);
			dataBase.DiscoverParameters(dbCommand);
			
			// The (object) cast boxes each value, and a nullable with no value boxes to null, so
			// ?? substitutes DBNull.Value. For example, credit null sends DBNull and credit true
			// sends true. A parameter whose Value is null counts as not supplied, which is why
			// DBNull is used to send SQL NULL.
			dbCommand.Parameters["@paymentID"].Value = (object)paymentID ?? DBNull.Value;
			dbCommand.Parameters["@studentID"].Value = (object)studentID ?? DBNull.Value;
			dbCommand.Parameters["@schoolID"].Value = (object)schoolID ?? DBNull.Value;
			dbCommand.Parameters["@termID"].Value = (object)termID ?? DBNull.Value;
			dbCommand.Parameters["@amount"].Value = (object)amount ?? DBNull.Value;
			dbCommand.Parameters["@payee"].Value = (object)payee ?? DBNull.Value;
			dbCommand.Parameters["@paymentAs"].Value = (object)paymentAs ?? DBNull.Value;
			dbCommand.Parameters["@paymentType"].Value = (object)paymentType ?? DBNull.Value;
			dbCommand.Parameters["@credit"].Value = (object)credit ?? DBNull.Value;
			dbCommand.Parameters["@paymentDate"].Value = (object)paymentDate ?? DBNull.Value;
			dbCommand.Parameters["@receiptNo"].Value = (object)receiptNo ?? DBNull.Value;
			dbCommand.Parameters["@cashierID"].Value = (object)cashierID ?? DBNull.Value;
			dbCommand.Parameters["@balance"].Value = (object)balance ?? DBNull.Value;
			dbCommand.Parameters["@bankID"].Value = (object)bankID ?? DBNull.Value;
			dbCommand.Parameters["@paymentVoucher"].Value = (object)paymentVoucher ?? DBNull.Value;

			if (transaction == null)
				dataBase.ExecuteNonQuery(dbCommand);
			else
				dataBase.ExecuteNonQuery(dbCommand, transaction);
			
		}

		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string paymentID, string studentID, string schoolID, string termID, double? amount, string payee, string paymentAs, string paymentType, bool? credit, DateTime? paymentDate, string receiptNo, string cashierID, double? balance, string bankID, string paymentVoucher)
		{
			Update(paymentID, studentID, schoolID, termID, amount, payee, paymentAs, paymentType, credit, paymentDate, receiptNo, cashierID, balance, bankID, paymentVoucher, null);
		}


		/// <summary>
		/// Both static wrappers call the instance Update, which takes every value from the object's
		/// properties. The object must not be null.
		/// </summary>
		public static void Update(FeesPayment feesPayment)
		{
			feesPayment.Update();
		}

		public static void Update(FeesPayment feesPayment, DbTransaction transaction)
		{
			feesPayment.Update(transaction);
		}

		/// <summary>
		/// Instead of setting parameter values directly, this binds each parameter to a DataSet
		/// column through SourceColumn. The data adapter then reads the values from the row that
		/// MapTo builds.
		/// </summary>
		public void Update(DbTransaction transaction)
		{
			Database dataBase = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].FeesPayment_UPDATE";
			DbCommand dbCommand = dataBase.GetStoredProcCommand(sqlCommand);
			dataBase.DiscoverParameters(dbCommand);
			
			dbCommand.Parameters["@paymentID"].SourceColumn = "PaymentID";
			dbCommand.Parameters["@studentID"].SourceColumn = "StudentID";
			dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
			dbCommand.Parameters["@termID"].SourceColumn = "TermID";
			dbCommand.Parameters["@amount"].SourceColumn = "Amount";
			dbCommand.Parameters["@payee"].SourceColumn = "Payee";
			dbCommand.Parameters["@paymentAs"].SourceColumn = "PaymentAs";
			dbCommand.Parameters["@paymentType"].SourceColumn = "PaymentType";
			dbCommand.Parameters["@credit"].SourceColumn = "Credit";
			dbCommand.Parameters["@paymentDate"].SourceColumn = "PaymentDate";
			dbCommand.Parameters["@receiptNo"].SourceColumn = "ReceiptNo";
			dbCommand.Parameters["@cashierID"].SourceColumn = "CashierID";
			dbCommand.Parameters["@balance"].SourceColumn = "Balance";
			dbCommand.Parameters["@bankID"].SourceColumn = "BankID";
			dbCommand.Parameters["@paymentVoucher"].SourceColumn = "PaymentVoucher";

			DataSet ds = new DataSet();
			MapTo(ds);
			// AcceptChanges moves the new row from Added to Unchanged, and SetModified, which is
			// only allowed on an Unchanged row, marks it Modified. The adapter then routes the row
			// to the update command. Left as Added, the row would need the insert command, which
			// is passed as null below.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();

			// The insert and delete commands are null because the only row is Modified, so only
			// the update command runs. The transaction overload of UpdateDataSet makes the
			// adapter's command join the caller's transaction.
			if (transaction == null)
				dataBase.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
			else
				dataBase.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
		}
		/// <summary>
		/// The cast selects the instance Update(DbTransaction). A bare null would also match the
		/// static Update(FeesPayment), making the call ambiguous.
		/// </summary>
		public void Update()
		{
			this.Update((DbTransaction)null);
		}
		
		
		
		/// <summary>
		/// Deletes by the four IDs, passed by position in the procedure's parameter order. The
		/// transaction, if given, is used for the command.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string paymentID, string studentID, string schoolID, string termID, DbTransaction transaction)
		{
			Database dataBase = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].FeesPayment_DELETE";
			DbCommand dbCommand = dataBase.GetStoredProcCommand(sqlCommand, paymentID, studentID, schoolID, termID);

			if (transaction != null)
				dataBase.ExecuteNonQuery(dbCommand, transaction);
			else
				dataBase.ExecuteNonQuery(dbCommand);
		}

		/// <summary>
		/// The designer's default delete, with no transaction.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Delete, true)]
		public static void Delete(string paymentID, string studentID, string schoolID, string termID)
		{
			Delete(paymentID, studentID, schoolID, termID, null);
		}

		/// <summary>
		/// Deletes the record identified by this object's current four ID properties. All other
		/// properties are ignored.
		/// </summary>
		public void Delete(DbTransaction transaction)
		{
			Database dataBase = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].FeesPayment_DELETE";
			DbCommand dbCommand = dataBase.GetStoredProcCommand(sqlCommand, PaymentID, StudentID, SchoolID, TermID);

			if (transaction != null)
				dataBase.ExecuteNonQuery(dbCommand, transaction);
			else
				dataBase.ExecuteNonQuery(dbCommand);
		}

		public void Delete()
		{
			this.Delete(null);
		}

		/// <summary>
		/// Sends all fifteen criteria by position to the search procedure and maps every returned
		/// row. A result with no rows gives an empty array, not an exception.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static FeesPayment[] Search(string paymentID, string studentID, string schoolID, string termID, double? amount, string payee, string paymentAs, string paymentType, bool? credit, DateTime? paymentDate, string receiptNo, string cashierID, double? balance, string bankID, string paymentVoucher)
		{
			Database dataBase = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].FeesPayment_SEARCH";
			DbCommand dbCommand = dataBase.GetStoredProcCommand(sqlCommand, paymentID, studentID, schoolID, termID, amount, payee, paymentAs, paymentType, credit, paymentDate, receiptNo, cashierID, balance, bankID, paymentVoucher);

			DataSet ds = dataBase.ExecuteDataSet(dbCommand);
			ds.Tables[0].TableName = TABLE_NAME;

			return MapFrom(ds);
		}
		
		/// <summary>
		/// Uses a FeesPayment as a bag of search criteria, so callers can set only the properties
		/// they care about. The object must not be null.
		/// </summary>
		public static FeesPayment[] Search(FeesPayment searchObject)
		{
			return Search(searchObject.PaymentID, searchObject.StudentID, searchObject.SchoolID, searchObject.TermID, searchObject.Amount, searchObject.Payee, searchObject.PaymentAs, searchObject.PaymentType, searchObject.Credit, searchObject.PaymentDate, searchObject.ReceiptNo, searchObject.CashierID, searchObject.Balance, searchObject.BankID, searchObject.PaymentVoucher);
		}

		/// <summary>
		/// The designer's default select. It passes null for every criterion, and what the
		/// procedure does with nulls decides which rows come back.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static FeesPayment[] Search()
		{
			return Search(null, null, null, null, null, null, null, null, null, null, null, null, null, null, null);
		}
		
		#endregion

	}
}
