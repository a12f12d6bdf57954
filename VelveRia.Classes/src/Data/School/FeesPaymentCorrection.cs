/*
 * Moves fee payment correction records between this object's properties, ADO.NET DataSet rows and
 * stored procedures in the myfinance schema. Each data call creates an Enterprise Library Database
 * from the default configuration. Get and Search run a stored procedure, rename its first result
 * table to TABLE_NAME and fill objects through MapFrom. Insert and Delete pass values by position.
 * The instance Update instead builds a one-row DataSet with MapTo and lets the adapter bind
 * parameters by column name. Overloads that take no transaction pass null, which picks the Execute
 * overload that takes no transaction.
 */
using System;
using Microsoft.Practices.EnterpriseLibrary.Data;
using System.Data.Common;
using System.Data;
using System.Web;
using System.Collections.Generic;
using System.ComponentModel;

namespace VelveRia.Classes.Data.School
{
	/// <summary>
	/// DataObject and the DataObjectMethod attributes below let designer-bound data sources such as
	/// ObjectDataSource list the Select, Insert, Update and Delete methods; a true flag marks that
	/// method as the default for its kind.
	/// </summary>
	[Serializable]
	[DataObject]
	public class FeesPaymentCorrection
	{
		private		string		_id;
		private		string		_correctedBy;
		private		string		_paymentID;
		private		double?		_oldAmount;
		private		DateTime?		_oldPaymentDate;
		private		string		_receiptNo;
		private		double?		_newAmount;
		private		DateTime?		_changeDate;

		public 		string		Id { get { return _id; } set { _id = value; } }
		public 		string		CorrectedBy { get { return _correctedBy; } set { _correctedBy = value; } }
		public 		string		PaymentID { get { return _paymentID; } set { _paymentID = value; } }
		public 		double?		OldAmount { get { return _oldAmount; } set { _oldAmount = value; } }
		public 		DateTime?		OldPaymentDate { get { return _oldPaymentDate; } set { _oldPaymentDate = value; } }
		public 		string		ReceiptNo { get { return _receiptNo; } set { _receiptNo = value; } }
		public 		double?		NewAmount { get { return _newAmount; } set { _newAmount = value; } }
		public 		DateTime?		ChangeDate { get { return _changeDate; } set { _changeDate = value; } }


		/// <summary>
		/// Used as the DataSet table name by MapTo, MapFrom(DataSet) and UpdateDataSet, so all
		/// three must agree on this exact string.
		/// </summary>
		private static readonly string TABLE_NAME = "[myfinance].[FeesPaymentCorrection]";
		/// <summary>
		/// Builds the eight columns and adds one row holding the current property values, with null
		/// strings and empty nullables stored as DBNull. The column names must match the
		/// SourceColumn names set in Update(DbTransaction). The DataSet must not already hold these
		/// columns, since Columns.Add rejects a duplicate name.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			if (ds == null) ds = new DataSet();
			if (ds.Tables["TABLE_NAME"] == null) ds.Tables.Add(TABLE_NAME);
			ds.Tables[TABLE_NAME].Columns.Add("ID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("CorrectedBy", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("PaymentID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("oldAmount", typeof(double));
			ds.Tables[TABLE_NAME].Columns.Add("oldPaymentDate", typeof(DateTime));
			ds.Tables[TABLE_NAME].Columns.Add("ReceiptNo", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("newAmount", typeof(double));
			ds.Tables[TABLE_NAME].Columns.Add("changeDate", typeof(DateTime));
			// NewRow gives a row shaped by the columns just added; it is detached until Rows.Add,
			// which leaves it in the Added state.
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
			if (Id == null) dr["ID"] = System.DBNull.Value; else dr["ID"] = Id;
			if (CorrectedBy == null) dr["CorrectedBy"] = System.DBNull.Value; else dr["CorrectedBy"] = CorrectedBy;
			if (PaymentID == null) dr["PaymentID"] = System.DBNull.Value; else dr["PaymentID"] = PaymentID;
			if (! OldAmount.HasValue) dr["oldAmount"] = System.DBNull.Value; else dr["oldAmount"] = OldAmount;
			if (! OldPaymentDate.HasValue) dr["oldPaymentDate"] = System.DBNull.Value; else dr["oldPaymentDate"] = OldPaymentDate;
			if (ReceiptNo == null) dr["ReceiptNo"] = System.DBNull.Value; else dr["ReceiptNo"] = ReceiptNo;
			if (! NewAmount.HasValue) dr["newAmount"] = System.DBNull.Value; else dr["newAmount"] = NewAmount;
			if (! ChangeDate.HasValue) dr["changeDate"] = System.DBNull.Value; else dr["changeDate"] = ChangeDate;
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}
		/// <summary>
		/// Fills each property from the row, turning DBNull into null and converting other values
		/// with Convert. The row must contain all eight column names, or the indexer throws.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
			Id = (dr["ID"] == System.DBNull.Value) ? Id = null : Id = Convert.ToString(dr["ID"]);
			CorrectedBy = (dr["CorrectedBy"] == System.DBNull.Value) ? CorrectedBy = null : CorrectedBy = Convert.ToString(dr["CorrectedBy"]);
			PaymentID = (dr["PaymentID"] == System.DBNull.Value) ? PaymentID = null : PaymentID = Convert.ToString(dr["PaymentID"]);
			OldAmount = (dr["oldAmount"] == System.DBNull.Value) ? OldAmount = null : OldAmount = Convert.ToDouble(dr["oldAmount"]);
			OldPaymentDate = (dr["oldPaymentDate"] == System.DBNull.Value) ? OldPaymentDate = null : OldPaymentDate = Convert.ToDateTime(dr["oldPaymentDate"]);
			ReceiptNo = (dr["ReceiptNo"] == System.DBNull.Value) ? ReceiptNo = null : ReceiptNo = Convert.ToString(dr["ReceiptNo"]);
			NewAmount = (dr["newAmount"] == System.DBNull.Value) ? NewAmount = null : NewAmount = Convert.ToDouble(dr["newAmount"]);
			ChangeDate = (dr["changeDate"] == System.DBNull.Value) ? ChangeDate = null : ChangeDate = Convert.ToDateTime(dr["changeDate"]);
		}

		/// <summary>
		/// Turns every row of the TABLE_NAME table into a new object, keeping row order. For
		/// example, three rows give an array of three. A table with no rows gives an empty array
		/// rather than an exception.
		/// </summary>
		public static FeesPaymentCorrection[] MapFrom(DataSet ds)
		{
			List<FeesPaymentCorrection> list = new List<FeesPaymentCorrection>();

			if (ds == null) throw (new ApplicationException("Cannot map to dataset null."));
			if (ds.Tables[TABLE_NAME].Rows.Count == 0) return list.ToArray();
			if (ds.Tables[TABLE_NAME] == null) throw (new ApplicationException("Cannot find table [myfinance].[FeesPaymentCorrection] in DataSet."));
			if (ds.Tables[TABLE_NAME].Rows.Count < 1) throw (new ApplicationException("Table [myfinance].[FeesPaymentCorrection] is empty."));

			foreach(DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
				FeesPaymentCorrection o = new FeesPaymentCorrection();
				o.MapFrom(dr);
				list.Add(o);
			}
			return list.ToArray();
		}


		/// <summary>
		/// Passes id by position; Enterprise Library discovers the procedure's parameters and
		/// assigns the values in order. Throws ApplicationException when no row comes back. Only
		/// the first row is mapped if several are returned.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static FeesPaymentCorrection Get(string id)
		{
			FeesPaymentCorrection result = new FeesPaymentCorrection();
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].FeesPaymentCorrection_SELECT";    
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, id);
			DataSet ds = db.ExecuteDataSet(dbCommand);
			if (ds == null || ds.Tables[0].Rows.Count == 0) throw (new ApplicationException("Could not get FeesPaymentCorrection ID:" + id.ToString() + " from Database."));

			ds.Tables[0].TableName = TABLE_NAME;
			result.MapFrom(ds.Tables[0].Rows[0]);
			return result;
		}

		/// <summary>
		/// The eight values are matched to the INSERT procedure's parameters by position, so their
		/// order must follow the procedure's parameter list. The scalar that ExecuteScalar returns
		/// is discarded.
		/// </summary>
		public void Insert(string id, string correctedBy, string paymentID, double? oldAmount, DateTime? oldPaymentDate, string receiptNo, double? newAmount, DateTime? changeDate, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].FeesPaymentCorrection_INSERT";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, id, correctedBy, paymentID, oldAmount, oldPaymentDate, receiptNo, newAmount, changeDate);
			if (transaction == null) db.ExecuteScalar(dbCommand);
			else db.ExecuteScalar(dbCommand, transaction);
		}

        /// <summary>
        /// Passes a null transaction, so the command runs through the Database's own connection.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Insert, true)]
        public void Insert(string id, string correctedBy, string paymentID, double? oldAmount, DateTime? oldPaymentDate, string receiptNo, double? newAmount, DateTime? changeDate)
		{
			Insert(id, correctedBy, paymentID, oldAmount, oldPaymentDate, receiptNo, newAmount, changeDate, null);
		}

		/// <summary>
		/// Inserts using the object's current property values rather than separate arguments.
		/// </summary>
		public void Insert(DbTransaction transaction)
		{
			Insert(Id, CorrectedBy, PaymentID, OldAmount, OldPaymentDate, ReceiptNo, NewAmount, ChangeDate, transaction);
		}
		public void Insert()
		{
			Insert(null);
		}

		/// <summary>
		/// DiscoverParameters asks the server for the procedure's parameter list, so each name used
		/// below must exist there or the indexer throws. An empty nullable boxes to null, so ??
		/// turns it into DBNull; for example, a null oldAmount is sent as DBNull.
		/// </summary>
		public static void Update(string id, string correctedBy, string paymentID, double? oldAmount, DateTime? oldPaymentDate, string receiptNo, double? newAmount, DateTime? changeDate, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].FeesPaymentCorrection_UPDATE";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand);
			db.DiscoverParameters(dbCommand);
			dbCommand.Parameters["@id"].Value = (object)id ?? System.DBNull.Value;
			dbCommand.Parameters["@correctedBy"].Value = (object)correctedBy ?? System.DBNull.Value;
			dbCommand.Parameters["@paymentID"].Value = (object)paymentID ?? System.DBNull.Value;
			dbCommand.Parameters["@oldAmount"].Value = (object)oldAmount ?? System.DBNull.Value;
			dbCommand.Parameters["@oldPaymentDate"].Value = (object)oldPaymentDate ?? System.DBNull.Value;
			dbCommand.Parameters["@receiptNo"].Value = (object)receiptNo ?? System.DBNull.Value;
			dbCommand.Parameters["@newAmount"].Value = (object)newAmount ?? System.DBNull.Value;
			dbCommand.Parameters["@changeDate"].Value = (object)changeDate ?? System.DBNull.Value;
			if (transaction == null) db.ExecuteNonQuery(dbCommand);
			else db.ExecuteNonQuery(dbCommand, transaction);

		}

        [DataObjectMethod(DataObjectMethodType.Update, true)]
        public static void Update(string id, string correctedBy, string paymentID, double? oldAmount, DateTime? oldPaymentDate, string receiptNo, double? newAmount, DateTime? changeDate)
		{
			Update(id, correctedBy, paymentID, oldAmount, oldPaymentDate, receiptNo, newAmount, changeDate, null);
		}

		/// <summary>
		/// Both static object overloads forward to the instance Update, which binds values through
		/// a DataSet rather than by setting parameters directly.
		/// </summary>
		public static void Update(FeesPaymentCorrection feesPaymentCorrection)
		{
			feesPaymentCorrection.Update();
		}
		public static void Update(FeesPaymentCorrection feesPaymentCorrection, DbTransaction transaction)
		{
			feesPaymentCorrection.Update(transaction);
		}
		/// <summary>
		/// Each SourceColumn ties a parameter to a MapTo column, so the adapter reads the value
		/// from the row. After MapTo the row is Added. AcceptChanges makes it Unchanged, and
		/// SetModified makes it Modified, so the adapter runs only the update command for it once.
		/// Without these two steps the row would go to the insert command, which is passed as null.
		/// </summary>
		public void Update(DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].FeesPaymentCorrection_UPDATE";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand);
			db.DiscoverParameters(dbCommand);
			dbCommand.Parameters["@id"].SourceColumn = "ID";
			dbCommand.Parameters["@correctedBy"].SourceColumn = "CorrectedBy";
			dbCommand.Parameters["@paymentID"].SourceColumn = "PaymentID";
			dbCommand.Parameters["@oldAmount"].SourceColumn = "oldAmount";
			dbCommand.Parameters["@oldPaymentDate"].SourceColumn = "oldPaymentDate";
			dbCommand.Parameters["@receiptNo"].SourceColumn = "ReceiptNo";
			dbCommand.Parameters["@newAmount"].SourceColumn = "newAmount";
			dbCommand.Parameters["@changeDate"].SourceColumn = "changeDate";
			DataSet ds = new DataSet();
			this.MapTo(ds);
			// Must come before SetModified, which only works on a row in the Unchanged state.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();
			// UpdateBehavior.Standard applies only without a transaction; the transaction overload
			// takes the transaction in its place.
			if (transaction == null) db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
			else db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
		}
		public void Update()
		{
			this.Update(null);
		}

		/// <summary>
		/// Sends id as the procedure's only positional value, inside the given transaction when one
		/// is passed.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
        public static void Delete(string id, DbTransaction transaction) {
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].FeesPaymentCorrection_DELETE"; 				 
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, id);
			if (transaction != null) db.ExecuteNonQuery(dbCommand, transaction);
			else db.ExecuteNonQuery(dbCommand);
		}

		[DataObjectMethod(DataObjectMethodType.Delete, true)]
		public static void Delete(string id) {
			Delete(id, null);
		}
		/// <summary>
		/// Deletes by the object's current Id, so Id must be set first; other properties are
		/// ignored.
		/// </summary>
		public void Delete(DbTransaction transaction) {
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].FeesPaymentCorrection_DELETE";				 
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, Id);
			if (transaction != null) db.ExecuteNonQuery(dbCommand, transaction);
			else db.ExecuteNonQuery(dbCommand);
		}
		public void Delete()
		{
			this.Delete(null);
		}



		/// <summary>
		/// All eight criteria are passed by position, nulls included. How the procedure matches
		/// null criteria is decided inside the procedure. The result table is renamed so
		/// MapFrom(DataSet) can find it.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static FeesPaymentCorrection[] Search(string id, string correctedBy, string paymentID, double? oldAmount, DateTime? oldPaymentDate, string receiptNo, double? newAmount, DateTime? changeDate)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].FeesPaymentCorrection_SEARCH" ;
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, id, correctedBy, paymentID, oldAmount, oldPaymentDate, receiptNo, newAmount, changeDate);
			DataSet ds = db.ExecuteDataSet(dbCommand);
			ds.Tables[0].TableName = TABLE_NAME;
			return MapFrom(ds);
		}

		/// <summary>
		/// Uses a filled object's properties as the eight criteria, in the same order as the
		/// overload above.
		/// </summary>
		public static FeesPaymentCorrection[] Search(FeesPaymentCorrection searchObject)
		{
			return Search(searchObject.Id, searchObject.CorrectedBy, searchObject.PaymentID, searchObject.OldAmount, searchObject.OldPaymentDate, searchObject.ReceiptNo, searchObject.NewAmount, searchObject.ChangeDate);
		}

		/// <summary>
		/// Sends null for every criterion.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static FeesPaymentCorrection[] Search()
		{
			return Search(null, null, null, null, null, null, null, null);
		}


		/// <summary>
		/// MapFrom(DataSet) and Get create each object through this empty constructor before
		/// filling its properties.
		/// </summary>
		public FeesPaymentCorrection(){}
	}
}
