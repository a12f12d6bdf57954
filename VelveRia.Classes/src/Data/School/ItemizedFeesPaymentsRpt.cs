using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using System.ComponentModel;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
	/// <summary>
	/// This object represents the properties and methods of a ItemizedFeesPaymentsRpt.
	/// </summary>
	[Serializable]
	[DataObject]
	public class ItemizedFeesPaymentsRpt
	{
		private static readonly string TABLE_NAME = "[myfinance].[ItemizedFeesPaymentsRpt]";
		
		private string _itemID;
		private string _schoolID;
		private string _studentID;
		private string _feesItemID;
		private string _itemDesc;
		private string _termID;
		private Nullable<double> _amount;
		private string _receiptNo;
		private Nullable<DateTime> _datePaid;
		private Nullable<double> _paid;

		/// <summary>
		/// The ItemID property.
		/// </summary>
		public string ItemID
		{
			get { return _itemID; }
			set { _itemID = value; }
		}

		/// <summary>
		/// The SchoolID property.
		/// </summary>
		public string SchoolID
		{
			get { return _schoolID; }
			set { _schoolID = value; }
		}

		/// <summary>
		/// The StudentID property.
		/// </summary>
		public string StudentID
		{
			get { return _studentID; }
			set { _studentID = value; }
		}

		/// <summary>
		/// The FeesItemID property.
		/// </summary>
		public string FeesItemID
		{
			get { return _feesItemID; }
			set { _feesItemID = value; }
		}

		/// <summary>
		/// The ItemDesc property.
		/// </summary>
		public string ItemDesc
		{
			get { return _itemDesc; }
			set { _itemDesc = value; }
		}

		/// <summary>
		/// The TermID property.
		/// </summary>
		public string TermID
		{
			get { return _termID; }
			set { _termID = value; }
		}

		/// <summary>
		/// The Amount property.
		/// </summary>
		public Nullable<double> Amount
		{
			get { return _amount; }
			set { _amount = value; }
		}

		/// <summary>
		/// The ReceiptNo property.
		/// </summary>
		public string ReceiptNo
		{
			get { return _receiptNo; }
			set { _receiptNo = value; }
		}

		/// <summary>
		/// The DatePaid property.
		/// </summary>
		public Nullable<DateTime> DatePaid
		{
			get { return _datePaid; }
			set { _datePaid = value; }
		}

		/// <summary>
		/// The Paid property.
		/// </summary>
		public Nullable<double> Paid
		{
			get { return _paid; }
			set { _paid = value; }
		}
		

		/// <summary>
		/// Maps this object to a DataSet.
		/// </summary>
		protected void MapTo(DataSet ds) 
		{
			// A null argument is replaced only inside this method. The caller cannot see the new
			// DataSet, so Update always passes one in.
			if (ds == null)
				ds = new DataSet();
			if (ds.Tables["TABLE_NAME"] == null)
				ds.Tables.Add(TABLE_NAME);
			ds.Tables[TABLE_NAME].Columns.Add("ItemID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("StudentID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("FeesItemID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("ItemDesc", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("TermID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Amount", typeof(double));
			ds.Tables[TABLE_NAME].Columns.Add("ReceiptNo", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("DatePaid", typeof(DateTime));
			ds.Tables[TABLE_NAME].Columns.Add("Paid", typeof(double));
			// Exactly one row is added, holding this instance's values. Nullable and null values
			// are stored as DBNull.
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
			if (this.ItemID == null)
				dr["ItemID"] = DBNull.Value;
			else
				dr["ItemID"] = this.ItemID;
			if (this.SchoolID == null)
				dr["SchoolID"] = DBNull.Value;
			else
				dr["SchoolID"] = this.SchoolID;
			if (this.StudentID == null)
				dr["StudentID"] = DBNull.Value;
			else
				dr["StudentID"] = this.StudentID;
			if (this.FeesItemID == null)
				dr["FeesItemID"] = DBNull.Value;
			else
				dr["FeesItemID"] = this.FeesItemID;
			if (this.ItemDesc == null)
				dr["ItemDesc"] = DBNull.Value;
			else
				dr["ItemDesc"] = this.ItemDesc;
			if (this.TermID == null)
				dr["TermID"] = DBNull.Value;
			else
				dr["TermID"] = this.TermID;
			// Amount, DatePaid and Paid are nullable, so HasValue decides between DBNull and the
			// value. The string fields test for null instead.
			if (!this.Amount.HasValue)
				dr["Amount"] = DBNull.Value;
			else
				dr["Amount"] = this.Amount;
			if (this.ReceiptNo == null)
				dr["ReceiptNo"] = DBNull.Value;
			else
				dr["ReceiptNo"] = this.ReceiptNo;
			if (!this.DatePaid.HasValue)
				dr["DatePaid"] = DBNull.Value;
			else
				dr["DatePaid"] = this.DatePaid;
			if (!this.Paid.HasValue)
				dr["Paid"] = DBNull.Value;
			else
				dr["Paid"] = this.Paid;
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}

		/// <summary>
		/// Maps this object from a DataRow.
		/// </summary>
		protected void MapFrom(DataRow dr) 
		{
			// Column names here must match those returned by the SELECT and SEARCH procedures.
			// DBNull becomes null, so a database NULL stays distinguishable from an empty string
			// or zero.
			if (dr["ItemID"] == DBNull.Value)
				ItemID = null;
			else
				ItemID = Convert.ToString(dr["ItemID"]);
			if (dr["SchoolID"] == DBNull.Value)
				SchoolID = null;
			else
				SchoolID = Convert.ToString(dr["SchoolID"]);
			if (dr["StudentID"] == DBNull.Value)
				StudentID = null;
			else
				StudentID = Convert.ToString(dr["StudentID"]);
			if (dr["FeesItemID"] == DBNull.Value)
				FeesItemID = null;
			else
				FeesItemID = Convert.ToString(dr["FeesItemID"]);
			if (dr["ItemDesc"] == DBNull.Value)
				ItemDesc = null;
			else
				ItemDesc = Convert.ToString(dr["ItemDesc"]);
			if (dr["TermID"] == DBNull.Value)
				TermID = null;
			else
				TermID = Convert.ToString(dr["TermID"]);
			if (dr["Amount"] == DBNull.Value)
				Amount = null;
			else
				Amount = Convert.ToDouble(dr["Amount"]);
			if (dr["ReceiptNo"] == DBNull.Value)
				ReceiptNo = null;
			else
				ReceiptNo = Convert.ToString(dr["ReceiptNo"]);
			if (dr["DatePaid"] == DBNull.Value)
				DatePaid = null;
			else
				DatePaid = Convert.ToDateTime(dr["DatePaid"]);
			if (dr["Paid"] == DBNull.Value)
				Paid = null;
			else
				Paid = Convert.ToDouble(dr["Paid"]);
		}
		
		/// <summary>
		/// Maps multiple rows in a dataset to an array of ItemizedFeesPaymentsRpt.
		/// </summary>
		public static ItemizedFeesPaymentsRpt[] MapFrom(DataSet ds)
		{
			List<ItemizedFeesPaymentsRpt> list = new List<ItemizedFeesPaymentsRpt>();
		
			if (ds == null)
				throw new ApplicationException("Cannot map to dataset null.");
			// An empty result table gives an empty array rather than an exception, so a search
			// with no matches returns zero elements.
			if (ds.Tables[TABLE_NAME].Rows.Count == 0)
				return list.ToArray();
			if (ds.Tables[TABLE_NAME] == null)
				throw new ApplicationException("Cannot find table " + TABLE_NAME + " in DataSet.");
			if (ds.Tables[TABLE_NAME].Rows.Count < 1)
				throw new ApplicationException("Table [myfinance].[ItemizedFeesPaymentsRpt] is empty.");
			// One object is built per row, in the row order the procedure returns.
			foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
				ItemizedFeesPaymentsRpt o = new ItemizedFeesPaymentsRpt();
				o.MapFrom(dr);
				list.Add(o);
			}
			return list.ToArray();
		}

		/// <summary>
		/// Selects a single record from the database and returns a ItemizedFeesPaymentsRpt object that 
		/// represents the record.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static ItemizedFeesPaymentsRpt Get(string itemID, string schoolID, string studentID)
		{
			ItemizedFeesPaymentsRpt o = new ItemizedFeesPaymentsRpt();
			
			// Create database object.
			Database db = DatabaseFactory.CreateDatabase();
			// The key of a record is the triple itemID, schoolID, studentID. Get, Delete and the
			// parameter order all rely on it.
			string SQL = "[myfinance].ItemizedFeesPaymentsRpt_SELECT";
			// The values are matched to the procedure's parameters by position, not by name. The
			// order itemID, schoolID, studentID must follow the order the procedure declares.
			DbCommand dbCommand = db.GetStoredProcCommand(SQL
				, itemID
				, schoolID
				, studentID
				);
			// The procedure result is loaded into a DataSet, and its first table holds the record.
			DataSet ds = db.ExecuteDataSet(dbCommand);


			// Map to object.
			if (ds != null && ds.Tables[0].Rows.Count > 0)
			{
				// The first result set is renamed to TABLE_NAME to match the table naming used
				// elsewhere in this class. Only the first row is mapped, even when the procedure
				// returns several.
				ds.Tables[0].TableName = TABLE_NAME;
				o.MapFrom(ds.Tables[0].Rows[0]);
			}
			else
				throw new ApplicationException("Could not get ItemizedFeesPaymentsRpt ID:"
			+ itemID.ToString()+ schoolID.ToString()+ studentID.ToString()
			+ " from Database.");
			// Return.
			return o;
		}

		/// <summary>
		/// Inserts a row in the database using the
		/// supplied values.
		/// Executes the command using the supplied transaction.
		/// </summary>
		public void Insert(
			string itemID
			, string schoolID
			, string studentID
			, string feesItemID
			, string itemDesc
			, string termID
			, Nullable<double> amount
			, string receiptNo
			, Nullable<DateTime> datePaid
			, Nullable<double> paid
			, DbTransaction transaction
			)
		{
			// Create database object.
			Database db = DatabaseFactory.CreateDatabase();
			string SQL = "[myfinance].ItemizedFeesPaymentsRpt_INSERT";
			// The followinfg method sets the parameter values.
			DbCommand dbCommand = db.GetStoredProcCommand(SQL
				,itemID
				,schoolID
				,studentID
				,feesItemID
				,itemDesc
				,termID
				,amount
				,receiptNo
				,datePaid
				,paid
				);

			// ##### Execute the insert, using the transaction if available.
			if (transaction == null)
				db.ExecuteScalar(dbCommand); 
			else
				db.ExecuteScalar(dbCommand, transaction);
		}

		/// <summary>
		/// Inserts a row in the database using the
		/// supplied values.		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert
		(
			string itemID
			, string schoolID
			, string studentID
			, string feesItemID
			, string itemDesc
			, string termID
			, Nullable<double> amount
			, string receiptNo
			, Nullable<DateTime> datePaid
			, Nullable<double> paid
			)
		{
			// This overload passes a null transaction, so the command runs on its own connection.
			Insert(
			itemID
			,schoolID
			,studentID
			,feesItemID
			,itemDesc
			,termID
			,amount
			,receiptNo
			,datePaid
			,paid
				, null);
		}
		
		/// <summary>
		/// Inserts a row in the database using the
		/// property values of this instance.
		/// Executes the command using the supplied transaction.
		/// </summary>
		public void Insert(DbTransaction transaction)
		{
			this.Insert(
			this.ItemID
			,this.SchoolID
			,this.StudentID
			,this.FeesItemID
			,this.ItemDesc
			,this.TermID
			,this.Amount
			,this.ReceiptNo
			,this.DatePaid
			,this.Paid
				, transaction);
		}
		
		/// <summary>
		/// Inserts a row in the database using the
		/// property values of this instance.
		/// </summary>
		public void Insert()
		{
			// The cast to DbTransaction picks the transaction overload; a bare null would be
			// ambiguous with no other single-argument Insert.
			this.Insert((DbTransaction)null);
		}

		/// <summary>
		/// Updates a row in the database with the
		/// supplied values.
		/// Executes the command using the supplied transaction.
		/// </summary>
		public static void Update(
			string itemID
			, string schoolID
			, string studentID
			, string feesItemID
			, string itemDesc
			, string termID
			, Nullable<double> amount
			, string receiptNo
			, Nullable<DateTime> datePaid
			, Nullable<double> paid
			, DbTransaction transaction
			)
		{

			// Create database object.
			Database db = DatabaseFactory.CreateDatabase();
			string SQL = "[myfinance].ItemizedFeesPaymentsRpt_UPDATE";
			// The followinfg method takes care of setting the parameter names for us.
			DbCommand dbCommand = db.GetStoredProcCommand(SQL);
			// DiscoverParameters queries the database for the procedure's parameters, which costs
			// an extra round trip on every call.
			db.DiscoverParameters(dbCommand);			// ##### Set the parameter values.
			dbCommand.Parameters["@itemID"].Value = (object)itemID ?? DBNull.Value;
			dbCommand.Parameters["@schoolID"].Value = (object)schoolID ?? DBNull.Value;
			dbCommand.Parameters["@studentID"].Value = (object)studentID ?? DBNull.Value;
			dbCommand.Parameters["@feesItemID"].Value = (object)feesItemID ?? DBNull.Value;
			dbCommand.Parameters["@itemDesc"].Value = (object)itemDesc ?? DBNull.Value;
			dbCommand.Parameters["@termID"].Value = (object)termID ?? DBNull.Value;
			dbCommand.Parameters["@amount"].Value = (object)amount ?? DBNull.Value;
			dbCommand.Parameters["@receiptNo"].Value = (object)receiptNo ?? DBNull.Value;
			dbCommand.Parameters["@datePaid"].Value = (object)datePaid ?? DBNull.Value;
			dbCommand.Parameters["@paid"].Value = (object)paid ?? DBNull.Value;

			// ###### Execute the update, using the transaction if available.
			if (transaction == null)
				db.ExecuteNonQuery(dbCommand);				else
				db.ExecuteNonQuery(dbCommand, transaction);
		}

		/// <summary>
		/// Updates a row in the database with the
		/// supplied values.		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(
			string itemID
			, string schoolID
			, string studentID
			, string feesItemID
			, string itemDesc
			, string termID
			, Nullable<double> amount
			, string receiptNo
			, Nullable<DateTime> datePaid
			, Nullable<double> paid
			)
		{
			Update(
			itemID
			,schoolID
			,studentID
			,feesItemID
			,itemDesc
			,termID
			,amount
			,receiptNo
			,datePaid
			,paid
				, null);
		}
		
		/// <summary>
		/// Updates a row in the database with the
		/// property values of the object supplied.		/// </summary>
		public static void Update(ItemizedFeesPaymentsRpt itemizedFeesPaymentsRpt)
		{
			// This delegates to the instance method, so the object's current property values are
			// what gets written.
			itemizedFeesPaymentsRpt.Update();
		}
		
		/// <summary>
		/// Updates a row in the database with the
		/// property values of the object supplied.
		/// Executes the update using the supplied transaction.
		/// </summary>
		public static void Update(ItemizedFeesPaymentsRpt itemizedFeesPaymentsRpt, DbTransaction transaction)
		{
			itemizedFeesPaymentsRpt.Update(transaction);
		}

		/// <summary>
		/// Updates a row in the database with the
		/// property values of this instance.
		/// Executes the update using the supplied transaction.
		/// </summary>
		public void Update(DbTransaction transaction)
		{
			// Create database object.
			Database db = DatabaseFactory.CreateDatabase();
			string SQL = "[myfinance].ItemizedFeesPaymentsRpt_UPDATE";
			// The followinfg method takes care of setting the parameter names for us.
			DbCommand dbCommand = db.GetStoredProcCommand(SQL);
			// The parameter names set below must match the names the UPDATE procedure declares. A
			// renamed procedure parameter makes the indexer lookup fail at run time.
			db.DiscoverParameters(dbCommand);

			// ##### Set the source columns for the parameters, so we 
			// can call UpdateDataSet().
			dbCommand.Parameters["@itemID"].SourceColumn = "ItemID";
			dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
			dbCommand.Parameters["@studentID"].SourceColumn = "StudentID";
			dbCommand.Parameters["@feesItemID"].SourceColumn = "FeesItemID";
			dbCommand.Parameters["@itemDesc"].SourceColumn = "ItemDesc";
			dbCommand.Parameters["@termID"].SourceColumn = "TermID";
			dbCommand.Parameters["@amount"].SourceColumn = "Amount";
			dbCommand.Parameters["@receiptNo"].SourceColumn = "ReceiptNo";
			dbCommand.Parameters["@datePaid"].SourceColumn = "DatePaid";
			dbCommand.Parameters["@paid"].SourceColumn = "Paid";

			// A new DataSet is used so MapTo adds its columns to a table that does not yet have
			// them. Calling MapTo twice on one table would add the same column names again.
			DataSet ds = new DataSet();
			this.MapTo(ds);

			// AcceptChanges followed by SetModified turns the freshly added row into a Modified
			// row. A data adapter runs the update command only for Modified rows. Left as Added,
			// the row would be sent to the insert command, which is null here.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();

			// ##### Execute the update, using the transaction if available.
			if (transaction == null)
				db.UpdateDataSet(
					ds,
					TABLE_NAME,
					null,
					dbCommand,
					null,
					UpdateBehavior.Standard
					);
			else
				db.UpdateDataSet(
					ds,
					TABLE_NAME,
					null,
					dbCommand,
					null,
					transaction
					);

		}
		
		/// <summary>
		/// Updates a row in the database with the
		/// property values of this instance.
		/// </summary>
		public void Update()
		{
			// The cast selects the DbTransaction overload, so the update runs without a
			// transaction.
			this.Update((DbTransaction)null);
		}

		/// <summary>
		/// Deletes a row in the database using the
		/// supplied key values.		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(
			string itemID
			, string schoolID
			, string studentID
			, DbTransaction transaction
			)
		{
			// Create database object.
			Database db = DatabaseFactory.CreateDatabase();
			string SQL = "[myfinance].ItemizedFeesPaymentsRpt_DELETE";

			// Only the three key values are sent; the other fields play no part in which row is
			// deleted.
			DbCommand dbCommand = db.GetStoredProcCommand(SQL
				,itemID
				,schoolID
				,studentID
				);

			// ##### Execute the delete, using the transaction if available.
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
		/// Deletes a row in the database using the
		/// supplied key values.		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Delete, true)]
		public static void Delete(
			string itemID
			, string schoolID
			, string studentID
			)
		{
			Delete(
			itemID
			,schoolID
			,studentID
				, null);
		}
	
		/// <summary>
		/// Deletes a row in the database using the
		/// key property values of this instance.
		/// Executes the command using the supplied transaction.
		/// </summary>
		public void Delete(DbTransaction transaction)
		{
			// Create database object.
			Database db = DatabaseFactory.CreateDatabase();
			string SQL = "[myfinance].ItemizedFeesPaymentsRpt_DELETE";

			// This uses the instance's key properties. They must hold the key of an existing row
			// for anything to be removed.
			DbCommand dbCommand = db.GetStoredProcCommand(SQL
				,this.ItemID
				,this.SchoolID
				,this.StudentID
				);

			// ##### Execute the delete, using the transaction if available.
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
		/// Deletes a row in the database using the
		/// key property values of this instance.
		/// </summary>
		public void Delete()
		{
			// The cast selects the DbTransaction overload, so the delete runs without a
			// transaction.
			this.Delete((DbTransaction)null);
		}

		/// <summary>
		/// Returns all rows in the ItemizedFeesPaymentsRpt table that match the supplied criteria.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static ItemizedFeesPaymentsRpt[] Search(
			string itemID
			, string schoolID
			, string studentID
			, string feesItemID
			, string itemDesc
			, string termID
			, Nullable<double> amount
			, string receiptNo
			, Nullable<DateTime> datePaid
			, Nullable<double> paid
			)
		{
			// Create database object.
			Database db = DatabaseFactory.CreateDatabase();
			string SQL = "[myfinance].ItemizedFeesPaymentsRpt_SEARCH";
			// The values are matched to the SEARCH procedure's parameters by position. A null
			// value is passed for any criterion the caller leaves unset.
			DbCommand dbCommand = db.GetStoredProcCommand(SQL
				,itemID
				,schoolID
				,studentID
				,feesItemID
				,itemDesc
				,termID
				,amount
				,receiptNo
				,datePaid
				,paid
				);

			DataSet ds = db.ExecuteDataSet(dbCommand);
			// MapFrom(DataSet) looks the table up by TABLE_NAME. The first result set is renamed
			// so that lookup finds it.
			ds.Tables[0].TableName = TABLE_NAME;

			return MapFrom(ds);
		}
		
		/// <summary>
		/// Returns all rows in the ItemizedFeesPaymentsRpt table that match the criteria of the supplied
		/// ItemizedFeesPaymentsRpt instance. 
		/// </summary>		
		public static ItemizedFeesPaymentsRpt[] Search(ItemizedFeesPaymentsRpt searchObject)
		{
// Every property of searchObject is passed through as a criterion, so a property left null is not
// used to narrow the search.
return Search(
			searchObject.ItemID
,			searchObject.SchoolID
,			searchObject.StudentID
,			searchObject.FeesItemID
,			searchObject.ItemDesc
,			searchObject.TermID
,			searchObject.Amount
,			searchObject.ReceiptNo
,			searchObject.DatePaid
,			searchObject.Paid
			
			);		
		}
		
		/// <summary>
		/// Returns all rows in the ItemizedFeesPaymentsRpt table.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, true)]
public static ItemizedFeesPaymentsRpt[] Search(
)
{
// Passing null for every criterion asks the SEARCH procedure for all rows, as the summary states.
return Search(
			
			(string)null,	(string)null,	(string)null,	(string)null,	(string)null,	(string)null,	(Nullable<double>)null,	(string)null,	(Nullable<DateTime>)null,	(Nullable<double>)null			);		
}
	}
}
