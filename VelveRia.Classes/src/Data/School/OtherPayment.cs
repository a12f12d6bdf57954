/*
 * Maps rows of the [myfinance].[OtherPayment] table to objects with nullable fields and back, and
 * runs stored procedures in the myfinance schema to select, insert, update, delete and search
 * those rows through an Enterprise Library Database made by DatabaseFactory. Reads flow from a
 * DataSet returned by a procedure through MapFrom into new objects. The instance Update goes the
 * other way: MapTo builds a one-row DataSet, which is handed to UpdateDataSet. Each operation
 * makes its own Database and command and shares no state but the table name, and each write has an
 * overload taking a DbTransaction, where null means running without one.
 */
using System;
using System.Data;
using System.Collections.Generic;
using System.Data.Common;
using System.ComponentModel;

using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
	/// <summary>
	/// DataObject, together with the DataObjectMethod attributes below, lets data-source designers
	/// list this class and pick the methods flagged true as the default select, insert, update and
	/// delete.
	/// </summary>
	[Serializable()]
	[DataObject()]
	public class OtherPayment
	{
		/// <summary>
		/// Used as the DataTable name both in DataSets built by MapTo and in results renamed by Get
		/// and Search, so MapFrom(DataSet) and UpdateDataSet look the table up under this one name.
		/// </summary>
		private static readonly string TABLE_NAME = "[myfinance].[OtherPayment]";

		#region Properties
		private string _paymentID;
		public string PaymentID
		{
			get{ return _paymentID; }
			set{ _paymentID = value; }
		}

		private string _schoolID;
		public string SchoolID
		{
			get{ return _schoolID; }
			set{ _schoolID = value; }
		}

		private string _termID;
		public string TermID
		{
			get{ return _termID; }
			set{ _termID = value; }
		}

		/// <summary>
		/// Nullable so that a database NULL survives a round trip instead of turning into 0.
		/// </summary>
		private double? _amount;
		public double? Amount
		{
			get{ return _amount; }
			set{ _amount = value; }
		}

		private string _paymentTypeID;
		public string PaymentTypeID
		{
			get{ return _paymentTypeID; }
			set{ _paymentTypeID = value; }
		}

		private string _descr;
		public string Descr
		{
			get{ return _descr; }
			set{ _descr = value; }
		}

		private string _receiptNo;
		public string ReceiptNo
		{
			get{ return _receiptNo; }
			set{ _receiptNo = value; }
		}

		private string _cashierID;
		public string CashierID
		{
			get{ return _cashierID; }
			set{ _cashierID = value; }
		}

		/// <summary>
		/// Nullable for the same reason as Amount, so a missing date stays null rather than
		/// becoming DateTime.MinValue.
		/// </summary>
		private DateTime? _paymentDate;
		public DateTime? PaymentDate
		{
			get{ return _paymentDate; }
			set{ _paymentDate = value; }
		}
       #endregion

		#region Methods
		/// <summary>
		/// Adds nine columns named after the properties, which are the same names
		/// Update(DbTransaction) sets as SourceColumn, then appends one row holding the current
		/// values; Update passes a fresh DataSet each time, since adding a column name that already
		/// exists throws.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			if(ds == null)
				ds = new DataSet();

			if(ds.Tables["TABLE_NAME"] == null)
				ds.Tables.Add(TABLE_NAME);

			// The Double and DateTime column types below match the nullable property types, so a
			// stored value needs no conversion when the row is written.
			ds.Tables[TABLE_NAME].Columns.Add("PaymentID", System.Type.GetType("System.String"));
			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", System.Type.GetType("System.String"));
			ds.Tables[TABLE_NAME].Columns.Add("TermID", System.Type.GetType("System.String"));
			ds.Tables[TABLE_NAME].Columns.Add("Amount", System.Type.GetType("System.Double"));
			ds.Tables[TABLE_NAME].Columns.Add("PaymentTypeID", System.Type.GetType("System.String"));
			ds.Tables[TABLE_NAME].Columns.Add("Descr", System.Type.GetType("System.String"));
			ds.Tables[TABLE_NAME].Columns.Add("ReceiptNo", System.Type.GetType("System.String"));
			ds.Tables[TABLE_NAME].Columns.Add("CashierID", System.Type.GetType("System.String"));
			ds.Tables[TABLE_NAME].Columns.Add("PaymentDate", System.Type.GetType("System.DateTime"));

			DataRow dr = ds.Tables[TABLE_NAME].NewRow();

			// Each null property is stored as DBNull, because a DataRow refuses a plain null.
			if(PaymentID == null)
				dr["PaymentID"] = System.DBNull.Value;
			else
				dr["PaymentID"] = PaymentID;

			if(SchoolID == null)
				dr["SchoolID"] = System.DBNull.Value;
			else
				dr["SchoolID"] = SchoolID;

			if(TermID == null)
				dr["TermID"] = System.DBNull.Value;
			else
				dr["TermID"] = TermID;

			// A non-null Amount is boxed as its underlying double, which fits the Double column.
			if(Amount == null)
				dr["Amount"] = System.DBNull.Value;
			else
				dr["Amount"] = Amount;

			if(PaymentTypeID == null)
				dr["PaymentTypeID"] = System.DBNull.Value;
			else
				dr["PaymentTypeID"] = PaymentTypeID;

			if(Descr == null)
				dr["Descr"] = System.DBNull.Value;
			else
				dr["Descr"] = Descr;

			if(ReceiptNo == null)
				dr["ReceiptNo"] = System.DBNull.Value;
			else
				dr["ReceiptNo"] = ReceiptNo;

			if(CashierID == null)
				dr["CashierID"] = System.DBNull.Value;
			else
				dr["CashierID"] = CashierID;

			if(PaymentDate == null)
				dr["PaymentDate"] = System.DBNull.Value;
			else
				dr["PaymentDate"] = PaymentDate;

			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}

		/// <summary>
		/// Reads the nine columns by name, so the row must contain all of them or the indexer
		/// throws; a DBNull cell sets the property to null and any other value is converted.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
			if(dr["PaymentID"] == System.DBNull.Value)
				PaymentID = null;
			else
				PaymentID = Convert.ToString(dr["PaymentID"]);

			if(dr["SchoolID"] == System.DBNull.Value)
				SchoolID = null;
			else
				SchoolID = Convert.ToString(dr["SchoolID"]);

			if(dr["TermID"] == System.DBNull.Value)
				TermID = null;
			else
				TermID = Convert.ToString(dr["TermID"]);

			if(dr["Amount"] == System.DBNull.Value)
				Amount = null;
			else
				Amount = Convert.ToDouble(dr["Amount"]);

			if(dr["PaymentTypeID"] == System.DBNull.Value)
				PaymentTypeID = null;
			else
				PaymentTypeID = Convert.ToString(dr["PaymentTypeID"]);

			if(dr["Descr"] == System.DBNull.Value)
				Descr = null;
			else
				Descr = Convert.ToString(dr["Descr"]);

			if(dr["ReceiptNo"] == System.DBNull.Value)
				ReceiptNo = null;
			else
				ReceiptNo = Convert.ToString(dr["ReceiptNo"]);

			if(dr["CashierID"] == System.DBNull.Value)
				CashierID = null;
			else
				CashierID = Convert.ToString(dr["CashierID"]);

			if(dr["PaymentDate"] == System.DBNull.Value)
				PaymentDate = null;
			else
				PaymentDate = Convert.ToDateTime(dr["PaymentDate"]);

		}

		/// <summary>
		/// Builds one new object per row of the table named TABLE_NAME, in row order, each filled
		/// by the row overload of MapFrom; a table with no rows yields an empty array rather than
		/// null.
		/// </summary>
		public static OtherPayment[] MapFrom(DataSet ds)
		{
			List<OtherPayment> ar = new List<OtherPayment>();

			if(ds == null)
				throw new System.ApplicationException("Cannot map to dataset null.");

			if(ds.Tables[TABLE_NAME].Rows.Count == 0)
				return ar.ToArray();

			if(ds.Tables[TABLE_NAME] == null)
				throw new System.ApplicationException("Cannot find table [myfinance].[OtherPayment] in DataSet.");

			if(ds.Tables[TABLE_NAME].Rows.Count < 1)
				throw new System.ApplicationException("Table [myfinance].[OtherPayment] is empty.");

			foreach(DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
				OtherPayment otherPayment= new OtherPayment();
				otherPayment.MapFrom(dr);
				ar.Add(otherPayment);
			}

			return ar.ToArray();
		}
		#endregion

		#region Get
		/// <summary>
		/// Calls the SELECT procedure with the three key values, which GetStoredProcCommand assigns
		/// to the procedure's parameters by position, so the argument order must match the
		/// procedure. If several rows come back, only the first is mapped; none throws.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static OtherPayment Get(string paymentID, string schoolID, string termID)
		{
			DataSet ds;
			OtherPayment otherPayment = new OtherPayment();
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].OtherPayment_SELECT";
			System.Data.Common.DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand ,paymentID , schoolID , termID );
			ds = db.ExecuteDataSet(dbCommand);

			if(ds == null || ds.Tables[0].Rows.Count == 0)
				throw new System.ApplicationException("Could not get OtherPayment ID:" + paymentID.ToString() + schoolID.ToString() + termID.ToString() + " from Database.");

			ds.Tables[0].TableName = TABLE_NAME;
			otherPayment.MapFrom(ds.Tables[0].Rows[0]);
			return otherPayment;
		}
		#endregion

		#region Add
		/// <summary>
		/// Sends the nine arguments by position to the INSERT procedure, so their order must match
		/// its parameters. Only the arguments are used, not this object's properties, and the
		/// scalar result is discarded.
		/// </summary>
		public void Insert(string paymentID, string schoolID, string termID, double? amount, string paymentTypeID, string descr, string receiptNo, string cashierID, DateTime? paymentDate, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].OtherPayment_INSERT";
			DbCommand cmd = db.GetStoredProcCommand(sqlCommand ,paymentID, schoolID, termID, amount, paymentTypeID, descr, receiptNo, cashierID, paymentDate);

			// With a transaction the command runs on that transaction's connection, so it commits
			// or rolls back with the rest of the caller's work; without one the Database opens and
			// closes its own connection.
			if(transaction == null)
				db.ExecuteScalar(cmd);
			else
				db.ExecuteScalar(cmd, transaction);
		}

		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string paymentID, string schoolID, string termID, double? amount, string paymentTypeID, string descr, string receiptNo, string cashierID, DateTime? paymentDate)
		{
			Insert(paymentID, schoolID, termID, amount, paymentTypeID, descr, receiptNo, cashierID, paymentDate, (DbTransaction)null);
		}

		/// <summary>
		/// Writes this object's current property values.
		/// </summary>
		public void Insert(DbTransaction transaction)
		{
			Insert(PaymentID, SchoolID, TermID, Amount, PaymentTypeID, Descr, ReceiptNo, CashierID, PaymentDate, transaction);
		}

		public void Insert()
		{
			Insert((DbTransaction)null);
		}
		#endregion

		#region Update
		/// <summary>
		/// DiscoverParameters asks the database for the procedure's parameters so each value can be
		/// set by name instead of by position; the procedure must declare exactly these names or
		/// the lookup throws.
		/// </summary>
		public static void Update(string paymentID, string schoolID, string termID, double? amount, string paymentTypeID, string descr, string receiptNo, string cashierID, DateTime? paymentDate, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].OtherPayment_UPDATE";
			System.Data.Common.DbCommand cmd = db.GetStoredProcCommand(sqlCommand);
			db.DiscoverParameters(cmd);
            
			// Casting to object boxes the nullable, and a null value becomes a null reference that
			// ?? replaces with DBNull, so the parameter sends SQL NULL; for example a null amount
			// goes out as NULL, not 0.
			cmd.Parameters["@paymentID"].Value = (object)paymentID ?? System.DBNull.Value;
			cmd.Parameters["@schoolID"].Value = (object)schoolID ?? System.DBNull.Value;
			cmd.Parameters["@termID"].Value = (object)termID ?? System.DBNull.Value;
			cmd.Parameters["@amount"].Value = (object)amount ?? System.DBNull.Value;
			cmd.Parameters["@paymentTypeID"].Value = (object)paymentTypeID ?? System.DBNull.Value;
			cmd.Parameters["@descr"].Value = (object)descr ?? System.DBNull.Value;
			cmd.Parameters["@receiptNo"].Value = (object)receiptNo ?? System.DBNull.Value;
			cmd.Parameters["@cashierID"].Value = (object)cashierID ?? System.DBNull.Value;
			cmd.Parameters["@paymentDate"].Value = (object)paymentDate ?? System.DBNull.Value;

			if(transaction == null)
				db.ExecuteNonQuery(cmd);
			else
				db.ExecuteNonQuery(cmd, transaction);
		}

		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string paymentID, string schoolID, string termID, double? amount, string paymentTypeID, string descr, string receiptNo, string cashierID, DateTime? paymentDate)
		{
			Update(paymentID, schoolID, termID, amount, paymentTypeID, descr, receiptNo, cashierID, paymentDate, (DbTransaction)null);
		}
		
		public static void Update(OtherPayment otherPayment)
		{
			otherPayment.Update();
		}
		
		public static void Update(OtherPayment otherPayment, DbTransaction transaction)
		{
			otherPayment.Update(transaction);
		}
		
		/// <summary>
		/// Binds each procedure parameter to a column through SourceColumn, then has MapTo build a
		/// one-row DataSet from the properties so the adapter fills the parameters from that row.
		/// </summary>
		public void Update(DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].OtherPayment_UPDATE";
			System.Data.Common.DbCommand cmd = db.GetStoredProcCommand(sqlCommand);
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
			// The freshly added row is in the Added state; AcceptChanges makes it Unchanged and
			// SetModified then flips it to Modified, so the adapter runs only the update command
			// for it instead of looking for an insert command.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();
			// The insert and delete commands are null, as the only row is Modified and needs
			// neither.
			if(transaction == null)
				db.UpdateDataSet(ds, TABLE_NAME, null, cmd, null, UpdateBehavior.Standard);
			else
				db.UpdateDataSet(ds, TABLE_NAME, null, cmd, null, transaction);
		}
		
		public void Update()
		{
			this.Update((DbTransaction)null);
		}
		#endregion

		#region Delete
		/// <summary>
		/// Passes the three key values by position to the DELETE procedure, as Get does for the
		/// SELECT.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string paymentID, string schoolID, string termID, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].OtherPayment_DELETE";
			DbCommand cmd = db.GetStoredProcCommand(sqlCommand ,paymentID , schoolID , termID );

			if(transaction != null)
			{
				db.ExecuteNonQuery(cmd, transaction);
			}
			else
			{
				db.ExecuteNonQuery(cmd);
			}
		}

		[DataObjectMethod(DataObjectMethodType.Delete, true)]
		public static void Delete(string paymentID, string schoolID, string termID)
		{
			Delete(paymentID , schoolID , termID , (DbTransaction)null);
		}

		/// <summary>
		/// Deletes by this object's current key properties, so they must already be set, for
		/// example after Get or a Search.
		/// </summary>
		public void Delete(DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].OtherPayment_DELETE";
			DbCommand cmd = db.GetStoredProcCommand(sqlCommand ,PaymentID , SchoolID , TermID );

			if(transaction != null)
			{
				db.ExecuteNonQuery(cmd, transaction);
			}
			else
			{
				db.ExecuteNonQuery(cmd);
			}
		}

		public void Delete()
		{
			this.Delete((DbTransaction)null);
		}
		#endregion

		#region Search
		/// <summary>
		/// Passes all nine filters by position to the SEARCH procedure; how it treats null filters
		/// is decided by the procedure. The first result table is renamed to TABLE_NAME so that
		/// MapFrom(DataSet) can find it.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static OtherPayment[] Search(string paymentID, string schoolID, string termID, double? amount, string paymentTypeID, string descr, string receiptNo, string cashierID, DateTime? paymentDate)
		{
			DataSet ds;
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].OtherPayment_SEARCH";
			System.Data.Common.DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand ,paymentID , schoolID , termID , amount , paymentTypeID , descr , receiptNo , cashierID , paymentDate );
			ds = db.ExecuteDataSet(dbCommand);

			ds.Tables[0].TableName = TABLE_NAME;
			return MapFrom(ds);
		}

		/// <summary>
		/// Uses the given object as a filter template, copying each of its properties into the
		/// matching argument.
		/// </summary>
		public static OtherPayment[] Search(OtherPayment searchObject)
		{
			return Search(searchObject.PaymentID, searchObject.SchoolID, searchObject.TermID, searchObject.Amount, searchObject.PaymentTypeID, searchObject.Descr, searchObject.ReceiptNo, searchObject.CashierID, searchObject.PaymentDate);
		}

		/// <summary>
		/// Passes null for every filter; this is the designer's default select.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static OtherPayment[] Search()
		{
			return Search((string)null, (string)null , (string)null , (double?)null , (string)null , (string)null , (string)null , (string)null , (DateTime?)null );
		}
		#endregion
	}
}
