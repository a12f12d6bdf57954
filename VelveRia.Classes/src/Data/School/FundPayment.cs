/*
 * Maps one record of the [myfinance].[FundPayment] table onto an object with nullable fields and
 * moves it to and from the database through stored procedures run by the Enterprise Library
 * Database class. Reads go from a stored procedure into a DataSet whose first table is renamed to
 * TABLE_NAME and turned into objects by MapFrom, with DBNull becoming null. Insert, Delete and the
 * static Update pass values straight to the procedures, while the instance Update writes the
 * object into a one-row DataSet with MapTo and lets a data adapter send it. The write operations
 * come in overloads that take a DbTransaction, and a null transaction runs the command without
 * one.
 */
using System;
using System.Data;
using System.Data.Common;
using System.Collections.Generic;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School {
	#region helper
	/// <summary>
	/// Holds one payment record and its data access; the attributes let designer-bound data sources
	/// find the Select, Insert, Update and Delete methods marked below, with the methods flagged
	/// true offered as the defaults.
	/// </summary>
	[Serializable]
	[System.ComponentModel.DataObject]
	public class FundPayment {
		/// <summary>
		/// Used as the DataTable name in every DataSet built or read here; MapFrom(DataSet) and the
		/// instance Update look the table up by this exact name, so both depend on it.
		/// </summary>
		private static readonly string TABLE_NAME = "[myfinance].[FundPayment]";
		
				private string _paymentID;
				
				private string _studentID;
				
				private string _schoolID;
				
				private string _termID;
				
				/// <summary>
				/// Amount, PaymentDate and Balance are nullable so that a database NULL can
				/// round-trip as null instead of as 0 or DateTime.MinValue.
				/// </summary>
				private double? _amount;
				
				private string _payee;
				
				private string _paymentAs;
				
				private string _paymentType;
				
				private DateTime? _paymentDate;
				
				private string _receiptNo;
				
				private string _cashierID;
				
				private double? _balance;
				
				private string _bankID;
				
				private string _paymentVoucher;
				

		#region accessors
				
			public string PaymentID
			{
				get
				{
				    return _paymentID;
				}
				set
				{
					_paymentID = value;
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
				
			public string Payee
			{
				get
				{
				    return _payee;
				}
				set
				{
					_payee = value;
				}
			}
				
			public string PaymentAs
			{
				get
				{
				    return _paymentAs;
				}
				set
				{
					_paymentAs = value;
				}
			}
				
			public string PaymentType
			{
				get
				{
				    return _paymentType;
				}
				set
				{
					_paymentType = value;
				}
			}
				
			public DateTime? PaymentDate
			{
				get
				{
				    return _paymentDate;
				}
				set
				{
					_paymentDate = value;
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
				
			public string CashierID
			{
				get
				{
				    return _cashierID;
				}
				set
				{
					_cashierID = value;
				}
			}
				
			public double? Balance
			{
				get
				{
				    return _balance;
				}
				set
				{
					_balance = value;
				}
			}
				
			public string BankID
			{
				get
				{
				    return _bankID;
				}
				set
				{
					_bankID = value;
				}
			}
				
			public string PaymentVoucher
			{
				get
				{
				    return _paymentVoucher;
				}
				set
				{
					_paymentVoucher = value;
				}
			}
				
		#endregion

		/// <summary>
		/// Adds the table if missing, then adds all fourteen columns and one row holding this
		/// object's values. Columns are added unconditionally, so a DataSet that already has these
		/// columns under TABLE_NAME makes Columns.Add throw DuplicateNameException; the instance
		/// Update passes a fresh DataSet for that reason.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			DataRow dr;
			if( ds == null ) ds = new DataSet();
			if (ds.Tables[TABLE_NAME] == null)
			{
				ds.Tables.Add(TABLE_NAME);
			}
			ds.Tables[TABLE_NAME].Columns.Add("PaymentID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("StudentID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("TermID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Amount", typeof(double));
			ds.Tables[TABLE_NAME].Columns.Add("Payee", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("PaymentAs", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("PaymentType", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("PaymentDate", typeof(DateTime));
			ds.Tables[TABLE_NAME].Columns.Add("ReceiptNo", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("CashierID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Balance", typeof(double));
			ds.Tables[TABLE_NAME].Columns.Add("BankID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("PaymentVoucher", typeof(string));
			dr = ds.Tables[TABLE_NAME].NewRow();
			// Each null property becomes DBNull.Value, the value a DataRow uses for a missing
			// entry; a nullable value that has a value is stored as its underlying double or
			// DateTime.
			if(this.PaymentID != null)
				dr["PaymentID"] = this.PaymentID;
			else
				dr["PaymentID"] = System.DBNull.Value;
			if(this.StudentID != null)
				dr["StudentID"] = this.StudentID;
			else
				dr["StudentID"] = System.DBNull.Value;
			if(this.SchoolID != null)
				dr["SchoolID"] = this.SchoolID;
			else
				dr["SchoolID"] = System.DBNull.Value;
			if(this.TermID != null)
				dr["TermID"] = this.TermID;
			else
				dr["TermID"] = System.DBNull.Value;
			if(this.Amount != null)
				dr["Amount"] = this.Amount;
			else
				dr["Amount"] = System.DBNull.Value;
			if(this.Payee != null)
				dr["Payee"] = this.Payee;
			else
				dr["Payee"] = System.DBNull.Value;
			if(this.PaymentAs != null)
				dr["PaymentAs"] = this.PaymentAs;
			else
				dr["PaymentAs"] = System.DBNull.Value;
			if(this.PaymentType != null)
				dr["PaymentType"] = this.PaymentType;
			else
				dr["PaymentType"] = System.DBNull.Value;
			if(this.PaymentDate != null)
				dr["PaymentDate"] = this.PaymentDate;
			else
				dr["PaymentDate"] = System.DBNull.Value;
			if(this.ReceiptNo != null)
				dr["ReceiptNo"] = this.ReceiptNo;
			else
				dr["ReceiptNo"] = System.DBNull.Value;
			if(this.CashierID != null)
				dr["CashierID"] = this.CashierID;
			else
				dr["CashierID"] = System.DBNull.Value;
			if(this.Balance != null)
				dr["Balance"] = this.Balance;
			else
				dr["Balance"] = System.DBNull.Value;
			if(this.BankID != null)
				dr["BankID"] = this.BankID;
			else
				dr["BankID"] = System.DBNull.Value;
			if(this.PaymentVoucher != null)
				dr["PaymentVoucher"] = this.PaymentVoucher;
			else
				dr["PaymentVoucher"] = System.DBNull.Value;
			// The row enters the table in the Added state; callers that need another state, like
			// the instance Update, change it afterwards.
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}

		/// <summary>
		/// Reads every column by name, so the row must carry all fourteen columns or the indexer
		/// throws. DBNull gives null; anything else goes through Convert, so for example a decimal
		/// 125.50 from the database becomes the double 125.5.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
			if(dr["PaymentID"] != System.DBNull.Value)
				this.PaymentID = Convert.ToString(dr["PaymentID"]);
			else				
				this.PaymentID = null;

			if(dr["StudentID"] != System.DBNull.Value)
				this.StudentID = Convert.ToString(dr["StudentID"]);
			else				
				this.StudentID = null;

			if(dr["SchoolID"] != System.DBNull.Value)
				this.SchoolID = Convert.ToString(dr["SchoolID"]);
			else				
				this.SchoolID = null;

			if(dr["TermID"] != System.DBNull.Value)
				this.TermID = Convert.ToString(dr["TermID"]);
			else				
				this.TermID = null;

			if(dr["Amount"] != System.DBNull.Value)
				this.Amount = Convert.ToDouble(dr["Amount"]);
			else				
				this.Amount = null;

			if(dr["Payee"] != System.DBNull.Value)
				this.Payee = Convert.ToString(dr["Payee"]);
			else				
				this.Payee = null;

			if(dr["PaymentAs"] != System.DBNull.Value)
				this.PaymentAs = Convert.ToString(dr["PaymentAs"]);
			else				
				this.PaymentAs = null;

			if(dr["PaymentType"] != System.DBNull.Value)
				this.PaymentType = Convert.ToString(dr["PaymentType"]);
			else				
				this.PaymentType = null;

			// Convert.ToDateTime accepts a DateTime directly and parses strings using the current
			// culture.
			if(dr["PaymentDate"] != System.DBNull.Value)
				this.PaymentDate = Convert.ToDateTime(dr["PaymentDate"]);
			else				
				this.PaymentDate = null;

			if(dr["ReceiptNo"] != System.DBNull.Value)
				this.ReceiptNo = Convert.ToString(dr["ReceiptNo"]);
			else				
				this.ReceiptNo = null;

			if(dr["CashierID"] != System.DBNull.Value)
				this.CashierID = Convert.ToString(dr["CashierID"]);
			else				
				this.CashierID = null;

			if(dr["Balance"] != System.DBNull.Value)
				this.Balance = Convert.ToDouble(dr["Balance"]);
			else				
				this.Balance = null;

			if(dr["BankID"] != System.DBNull.Value)
				this.BankID = Convert.ToString(dr["BankID"]);
			else				
				this.BankID = null;

			if(dr["PaymentVoucher"] != System.DBNull.Value)
				this.PaymentVoucher = Convert.ToString(dr["PaymentVoucher"]);
			else				
				this.PaymentVoucher = null;

		}
		
		/// <summary>
		/// Turns every row of the TABLE_NAME table into a new FundPayment, in row order; the table
		/// must already carry that name, which is why Get and Search rename the first result table
		/// before calling here.
		/// </summary>
		public static FundPayment[] MapFrom(DataSet ds)
		{
			List<FundPayment> ar = new List<FundPayment>();
			// A null DataSet is rejected with ApplicationException instead of a
			// NullReferenceException further down.
			if (ds == null) throw new System.ApplicationException("Cannot map to dataset null.");
			// An empty result table yields an empty array, not an exception, so Search with no
			// matches returns a zero-length array.
			if (ds.Tables[TABLE_NAME].Rows.Count ==0) return ar.ToArray();
			if (ds.Tables[TABLE_NAME] == null) throw new System.ApplicationException("Cannot find table [myfinance].[FundPayment] in DataSet.");
			if (ds.Tables[TABLE_NAME].Rows.Count < 1) throw new System.ApplicationException("Table [myfinance].[FundPayment] is empty.");
			foreach(DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
				FundPayment rec = new FundPayment();
				rec.MapFrom(dr);
				ar.Add(rec);
			}
			return ar.ToArray();
		}
	
		#region Get
		/// <summary>
		/// Fetches one record by the four identifying values. The procedure parameters are
		/// discovered and filled by position, so the argument order must match the procedure's
		/// parameter order.
		/// </summary>
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, false)]
		public static FundPayment Get(string paymentID, string studentID, string schoolID, string termID)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].FundPayment_SELECT";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, paymentID, studentID, schoolID, termID);
			DataSet ds = database.ExecuteDataSet(dbCommand);
			// No row, or no DataSet, throws ApplicationException; when several rows come back only
			// the first one is mapped.
			if (ds == null || ds.Tables[0].Rows.Count == 0)			
				throw new System.ApplicationException("Could not get FundPayment ID:" + paymentID.ToString() + studentID.ToString() + schoolID.ToString() + termID.ToString() + " from Database.");
			// Renaming keeps the table consistent with TABLE_NAME, though MapFrom(DataRow) itself
			// only reads column names.
			ds.Tables[0].TableName = TABLE_NAME;
			FundPayment fundPayment = new FundPayment();
			fundPayment.MapFrom(ds.Tables[0].Rows[0]);
			return fundPayment;
		}
		#endregion
		
		#region Insert
		/// <summary>
		/// Sends all fourteen values by position to the insert procedure, inside the given
		/// transaction when one is passed. ExecuteScalar's return value is discarded, so nothing
		/// the procedure selects reaches the caller.
		/// </summary>
		public void Insert(string paymentID, string studentID, string schoolID, string termID, double? amount, string payee, string paymentAs, string paymentType, DateTime? paymentDate, string receiptNo, string cashierID, double? balance, string bankID, string paymentVoucher, System.Data.Common.DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].FundPayment_INSERT";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, 
				paymentID, studentID, schoolID, termID, amount, payee, paymentAs, paymentType, paymentDate, receiptNo, cashierID, balance, bankID, paymentVoucher);
				{
					if (transaction == null) database.ExecuteScalar(dbCommand);
					else database.ExecuteScalar(dbCommand, transaction);
				}
		}
		
		/// <summary>
		/// Same as the overload above but outside any transaction.
		/// </summary>
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Insert, true)]
		public void Insert(string paymentID, string studentID, string schoolID, string termID, double? amount, string payee, string paymentAs, string paymentType, DateTime? paymentDate, string receiptNo, string cashierID, double? balance, string bankID, string paymentVoucher)
		{
			Insert(paymentID, studentID, schoolID, termID, amount, payee, paymentAs, paymentType, paymentDate, receiptNo, cashierID, balance, bankID, paymentVoucher, null);
		}
		
		/// <summary>
		/// Inserts the current property values of this object, in the same positional order as the
		/// parameter list of the full overload.
		/// </summary>
		public void Insert(System.Data.Common.DbTransaction transaction)
		{
			Insert(PaymentID, StudentID, SchoolID, TermID, Amount, Payee, PaymentAs, PaymentType, PaymentDate, ReceiptNo, CashierID, Balance, BankID, PaymentVoucher, transaction);
		}
		
		/// <summary>
		/// Inserts this object without a transaction.
		/// </summary>
		public void Insert()
		{
			Insert(null);
		}
		#endregion
		
		#region Update
		/// <summary>
		/// Unlike Insert, this looks parameters up by name after DiscoverParameters, so the
		/// procedure must declare exactly these fourteen names or the indexer throws; null
		/// arguments are sent as DBNull.Value, so passing null writes NULL instead of leaving the
		/// column unchanged.
		/// </summary>
		public static void Update(string paymentID, string studentID, string schoolID, string termID, double? amount, string payee, string paymentAs, string paymentType, DateTime? paymentDate, string receiptNo, string cashierID, double? balance, string bankID, string paymentVoucher, System.Data.Common.DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].FundPayment_UPDATE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
			database.DiscoverParameters(dbCommand);
			// The cast to object is needed so that ?? can combine a string or nullable value with
			// DBNull.Value; for amount = null the parameter gets DBNull.Value, for amount = 10.0
			// it gets the boxed double 10.
			dbCommand.Parameters["@paymentID"].Value = (object)paymentID ?? System.DBNull.Value;
			dbCommand.Parameters["@studentID"].Value = (object)studentID ?? System.DBNull.Value;
			dbCommand.Parameters["@schoolID"].Value = (object)schoolID ?? System.DBNull.Value;
			dbCommand.Parameters["@termID"].Value = (object)termID ?? System.DBNull.Value;
			dbCommand.Parameters["@amount"].Value = (object)amount ?? System.DBNull.Value;
			dbCommand.Parameters["@payee"].Value = (object)payee ?? System.DBNull.Value;
			dbCommand.Parameters["@paymentAs"].Value = (object)paymentAs ?? System.DBNull.Value;
			dbCommand.Parameters["@paymentType"].Value = (object)paymentType ?? System.DBNull.Value;
			dbCommand.Parameters["@paymentDate"].Value = (object)paymentDate ?? System.DBNull.Value;
			dbCommand.Parameters["@receiptNo"].Value = (object)receiptNo ?? System.DBNull.Value;
			dbCommand.Parameters["@cashierID"].Value = (object)cashierID ?? System.DBNull.Value;
			dbCommand.Parameters["@balance"].Value = (object)balance ?? System.DBNull.Value;
			dbCommand.Parameters["@bankID"].Value = (object)bankID ?? System.DBNull.Value;
			dbCommand.Parameters["@paymentVoucher"].Value = (object)paymentVoucher ?? System.DBNull.Value;
			if (transaction == null) database.ExecuteNonQuery(dbCommand);
			else database.ExecuteNonQuery(dbCommand, transaction);
		}

		/// <summary>
		/// Same as the overload above but outside any transaction.
		/// </summary>
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Update, true)]
		public static void Update(string paymentID, string studentID, string schoolID, string termID, double? amount, string payee, string paymentAs, string paymentType, DateTime? paymentDate, string receiptNo, string cashierID, double? balance, string bankID, string paymentVoucher)
		{
			Update(paymentID, studentID, schoolID, termID, amount, payee, paymentAs, paymentType, paymentDate, receiptNo, cashierID, balance, bankID, paymentVoucher, null);
		}

		/// <summary>
		/// Calls the instance Update, so a null fundPayment throws NullReferenceException.
		/// </summary>
		public static void Update(FundPayment fundPayment)
		{
			fundPayment.Update();
		}

		/// <summary>
		/// Calls the instance Update inside the given transaction.
		/// </summary>
		public static void Update(FundPayment fundPayment, System.Data.Common.DbTransaction transaction)
		{
			fundPayment.Update(transaction);
		}

		/// <summary>
		/// Sends this object through a data adapter instead of setting parameter values directly:
		/// each parameter's SourceColumn names the DataRow column it reads from when the adapter
		/// runs the update command.
		/// </summary>
		public void Update(System.Data.Common.DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].FundPayment_UPDATE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
			database.DiscoverParameters(dbCommand);			
			// These column names must match the ones MapTo creates, otherwise the adapter cannot
			// find a value for the parameter when it runs the update command.
			dbCommand.Parameters["@paymentID"].SourceColumn = "PaymentID";
			dbCommand.Parameters["@studentID"].SourceColumn = "StudentID";
			dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
			dbCommand.Parameters["@termID"].SourceColumn = "TermID";
			dbCommand.Parameters["@amount"].SourceColumn = "Amount";
			dbCommand.Parameters["@payee"].SourceColumn = "Payee";
			dbCommand.Parameters["@paymentAs"].SourceColumn = "PaymentAs";
			dbCommand.Parameters["@paymentType"].SourceColumn = "PaymentType";
			dbCommand.Parameters["@paymentDate"].SourceColumn = "PaymentDate";
			dbCommand.Parameters["@receiptNo"].SourceColumn = "ReceiptNo";
			dbCommand.Parameters["@cashierID"].SourceColumn = "CashierID";
			dbCommand.Parameters["@balance"].SourceColumn = "Balance";
			dbCommand.Parameters["@bankID"].SourceColumn = "BankID";
			dbCommand.Parameters["@paymentVoucher"].SourceColumn = "PaymentVoucher";
			// A fresh DataSet is required because MapTo adds its columns unconditionally.
			DataSet ds = new DataSet();
			MapTo(ds);
			// AcceptChanges moves the new row from Added to Unchanged; SetModified only works on
			// an Unchanged row and throws on an Added one, so this order is needed. The row then
			// ends up Modified, which makes the adapter run the update command; left Added, it
			// would go to the insert command, which is passed as null here.
			ds.AcceptChanges(); 
			ds.Tables[0].Rows[0].SetModified(); 
			// Only the update command is supplied; insert and delete are null. With a transaction
			// the overload takes the transaction in place of an UpdateBehavior.
			if (transaction == null) database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
			else database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
		}
		/// <summary>
		/// The cast picks the DbTransaction overload, since a bare null would also match the static
		/// Update(FundPayment).
		/// </summary>
		public void Update() { this.Update((DbTransaction)null); }
		#endregion
		
		#region Delete
		/// <summary>
		/// Deletes by the four identifying values, passed by position to the delete procedure,
		/// within the transaction when one is given.
		/// </summary>
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Delete, false)]
		public static void Delete(string paymentID, string studentID, string schoolID, string termID, System.Data.Common.DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].FundPayment_DELETE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, paymentID, studentID, schoolID, termID);
			if (transaction != null)
			{
				database.ExecuteNonQuery(dbCommand, transaction);
			}
			else
			{
				database.ExecuteNonQuery(dbCommand);
			}
		}

		/// <summary>
		/// Same as the overload above but outside any transaction.
		/// </summary>
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Delete, true)]
		public static void Delete(string paymentID, string studentID, string schoolID, string termID)
		{
			Delete(paymentID, studentID, schoolID, termID, null);
		}
		
		/// <summary>
		/// Uses this object's current key properties, so changing any of the four before calling
		/// targets a different record.
		/// </summary>
		public void Delete(System.Data.Common.DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].FundPayment_DELETE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, PaymentID, StudentID, SchoolID, TermID);
			if (transaction != null)
			{
				database.ExecuteNonQuery(dbCommand, transaction);
			}
			else
			{
				database.ExecuteNonQuery(dbCommand);
			}
		}

		/// <summary>
		/// Deletes this object's record without a transaction.
		/// </summary>
		public void Delete()
		{
			Delete(null);
		}
		#endregion 

		#region Search	
		/// <summary>
		/// Passes all fourteen values by position as filters to the search procedure and maps every
		/// returned row; how the procedure treats null filters is decided there. The first result
		/// table is renamed so MapFrom(DataSet) can find it under TABLE_NAME.
		/// </summary>
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, false)]
		public static FundPayment[] Search(string paymentID, string studentID, string schoolID, string termID, double? amount, string payee, string paymentAs, string paymentType, DateTime? paymentDate, string receiptNo, string cashierID, double? balance, string bankID, string paymentVoucher)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].FundPayment_SEARCH";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, 
				paymentID, studentID, schoolID, termID, amount, payee, paymentAs, paymentType, paymentDate, receiptNo, cashierID, balance, bankID, paymentVoucher);			
			DataSet ds = database.ExecuteDataSet(dbCommand);
			ds.Tables[0].TableName = TABLE_NAME;
			return MapFrom(ds);
		}
		
		/// <summary>
		/// Uses a FundPayment as a filter template: each of its properties is passed as the
		/// matching search argument, nulls included.
		/// </summary>
		public static FundPayment[] Search(FundPayment searchObject)
		{
			return Search(searchObject.PaymentID, searchObject.StudentID, searchObject.SchoolID, searchObject.TermID, searchObject.Amount, searchObject.Payee, searchObject.PaymentAs, searchObject.PaymentType, searchObject.PaymentDate, searchObject.ReceiptNo, searchObject.CashierID, searchObject.Balance, searchObject.BankID, searchObject.PaymentVoucher);
		}
		
		/// <summary>
		/// Passes null for every filter; this is the default Select method the designer offers.
		/// </summary>
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, true)]
		public static FundPayment[] Search()
		{
			return Search(null, null, null, null, null, null, null, null, null, null, null, null, null, null);
		}
		#endregion
	}
	#endregion helper
}
