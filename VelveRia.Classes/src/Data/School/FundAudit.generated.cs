/*
 * Reads and writes rows of the [myfinance].[FundAudit] table through stored procedures, using the
 * Enterprise Library Database class that DatabaseFactory.CreateDatabase() builds from the default
 * configured database on every call. Reads go through ExecuteDataSet. The result table is renamed
 * to TABLE_NAME, and MapFrom then copies each DataRow into a new instance, turning DBNull into
 * null. Insert, Delete, Get and Search pass values by position to GetStoredProcCommand. Update
 * discovers the procedure's parameters and binds them by name, either directly or through a
 * one-row DataSet built by MapTo. Each write has overloads that take a DbTransaction, and the
 * overloads without one pass null so the command runs outside any transaction.
 */
namespace VelveRia.Classes.Data.School
{
	/// <summary>
	/// A middle tier object representing stored procedure(s):<br/>
	/// 
	/// FundAudit_DELETE<br/>
	/// FundAudit_INSERT<br/>
	/// FundAudit_SEARCH<br/>
	/// FundAudit_SELECT<br/>
	/// FundAudit_UPDATE<br/>
	/// </summary>
	[System.ComponentModel.DataObject] 
	[System.Serializable()]
	public  class FundAudit
	{
		#region Enclosed Types
		#endregion
		
		#region Fields
		/// <summary>
		/// Key value passed to the SELECT and DELETE procedures and read by the instance Delete and
		/// Update methods.
		/// </summary>
		private string _auditID;
		private string _effectedBy;
		private string _auditType;
		private string _paymentID;
		/// <summary>
		/// The nullable amount and date fields use null for a missing value; MapTo and both Update
		/// paths send that null to the database as DBNull.Value.
		/// </summary>
		private System.Nullable<double> _oldAmount;
		private System.Nullable<System.DateTime> _oldRecordDate;
		private string _receiptNo;
		private System.Nullable<double> _newAmount;
		private System.Nullable<System.DateTime> _changeDate;
		private string _comments;
		#endregion
		/// <summary>
		/// Name of the DataTable that MapTo builds and MapFrom reads. Get and Search rename the
		/// first returned table to this so the same name finds it.
		/// </summary>
		private static readonly string TABLE_NAME = @"[myfinance].[FundAudit]";
		
		#region Private Properties
		#endregion
		#region Public Properties
		/// <issue>PK</issue>
		
		public  string AuditID
		{
			get { return _auditID; }
			set { _auditID = value; }
		}
				
		public  string EffectedBy
		{
			get { return _effectedBy; }
			set { _effectedBy = value; }
		}
				
		public  string AuditType
		{
			get { return _auditType; }
			set { _auditType = value; }
		}
				
		public  string PaymentID
		{
			get { return _paymentID; }
			set { _paymentID = value; }
		}
				
		public  System.Nullable<double> OldAmount
		{
			get { return _oldAmount; }
			set { _oldAmount = value; }
		}
				
		public  System.Nullable<System.DateTime> OldRecordDate
		{
			get { return _oldRecordDate; }
			set { _oldRecordDate = value; }
		}
				
		public  string ReceiptNo
		{
			get { return _receiptNo; }
			set { _receiptNo = value; }
		}
				
		public  System.Nullable<double> NewAmount
		{
			get { return _newAmount; }
			set { _newAmount = value; }
		}
				
		public  System.Nullable<System.DateTime> ChangeDate
		{
			get { return _changeDate; }
			set { _changeDate = value; }
		}
				
		public  string Comments
		{
			get { return _comments; }
			set { _comments = value; }
		}
				
		#endregion
		#region Public Methods
		#region MapTo, MapFrom
		/// <summary>
		/// Builds the column schema and then adds one row holding the current property values.
		/// Every null property is written as DBNull.Value. Four column names start in lowercase
		/// (oldAmount, oldRecordDate, newAmount, changeDate), and they must match the names that
		/// MapFrom reads and that Update uses as SourceColumn.
		/// </summary>
		protected void MapTo(System.Data.DataSet ds)
		{
			// Create empty table which matches stored procedure output parameters
			if (ds == null) ds = new System.Data.DataSet();
			// The table is created only when absent, but Columns.Add throws on a duplicate name,
			// so the DataSet passed in must not already hold these columns; the instance Update
			// always passes a new DataSet.
			if (ds.Tables[TABLE_NAME] == null) ds.Tables.Add(TABLE_NAME);
			ds.Tables[TABLE_NAME].Columns.Add("AuditID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("EffectedBy", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("AuditType", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("PaymentID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("oldAmount", typeof(double));
			ds.Tables[TABLE_NAME].Columns.Add("oldRecordDate", typeof(System.DateTime));
			ds.Tables[TABLE_NAME].Columns.Add("ReceiptNo", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("newAmount", typeof(double));
			ds.Tables[TABLE_NAME].Columns.Add("changeDate", typeof(System.DateTime));
			ds.Tables[TABLE_NAME].Columns.Add("Comments", typeof(string));
			// NewRow gives a row with this table's schema that stays detached until Rows.Add at
			// the end, so a conversion error while filling it leaves the table without a row.
			System.Data.DataRow	dataRow = ds.Tables[TABLE_NAME].NewRow();
			if (this.AuditID == null) { dataRow["AuditID"] = System.DBNull.Value; } else { dataRow["AuditID"] = AuditID; }
			if (this.EffectedBy == null) { dataRow["EffectedBy"] = System.DBNull.Value; } else { dataRow["EffectedBy"] = EffectedBy; }
			if (this.AuditType == null) { dataRow["AuditType"] = System.DBNull.Value; } else { dataRow["AuditType"] = AuditType; }
			if (this.PaymentID == null) { dataRow["PaymentID"] = System.DBNull.Value; } else { dataRow["PaymentID"] = PaymentID; }
			if (this.OldAmount == null) { dataRow["oldAmount"] = System.DBNull.Value; } else { dataRow["oldAmount"] = OldAmount; }
			if (this.OldRecordDate == null) { dataRow["oldRecordDate"] = System.DBNull.Value; } else { dataRow["oldRecordDate"] = OldRecordDate; }
			if (this.ReceiptNo == null) { dataRow["ReceiptNo"] = System.DBNull.Value; } else { dataRow["ReceiptNo"] = ReceiptNo; }
			if (this.NewAmount == null) { dataRow["newAmount"] = System.DBNull.Value; } else { dataRow["newAmount"] = NewAmount; }
			if (this.ChangeDate == null) { dataRow["changeDate"] = System.DBNull.Value; } else { dataRow["changeDate"] = ChangeDate; }
			if (this.Comments == null) { dataRow["Comments"] = System.DBNull.Value; } else { dataRow["Comments"] = Comments; }
			ds.Tables[TABLE_NAME].Rows.Add(dataRow);
		}
		
		/// <summary>
		/// Expects all ten columns named exactly as in MapTo; the DataRow indexer throws
		/// ArgumentException for a missing column. DBNull becomes null, and other values go through
		/// Convert, so a decimal column value of 12.50 arrives as the double 12.5.
		/// </summary>
		protected void MapFrom(System.Data.DataRow dr)
		{
			this.AuditID = dr["AuditID"] == System.DBNull.Value ? null : System.Convert.ToString(dr["AuditID"]);
			this.EffectedBy = dr["EffectedBy"] == System.DBNull.Value ? null : System.Convert.ToString(dr["EffectedBy"]);
			this.AuditType = dr["AuditType"] == System.DBNull.Value ? null : System.Convert.ToString(dr["AuditType"]);
			this.PaymentID = dr["PaymentID"] == System.DBNull.Value ? null : System.Convert.ToString(dr["PaymentID"]);
			this.OldAmount = dr["oldAmount"] == System.DBNull.Value ? new System.Nullable<double>(): new System.Nullable<double>(System.Convert.ToDouble(dr["oldAmount"]));
			this.OldRecordDate = dr["oldRecordDate"] == System.DBNull.Value ? new System.Nullable<System.DateTime>(): new System.Nullable<System.DateTime>(System.Convert.ToDateTime(dr["oldRecordDate"]));
			this.ReceiptNo = dr["ReceiptNo"] == System.DBNull.Value ? null : System.Convert.ToString(dr["ReceiptNo"]);
			this.NewAmount = dr["newAmount"] == System.DBNull.Value ? new System.Nullable<double>(): new System.Nullable<double>(System.Convert.ToDouble(dr["newAmount"]));
			this.ChangeDate = dr["changeDate"] == System.DBNull.Value ? new System.Nullable<System.DateTime>(): new System.Nullable<System.DateTime>(System.Convert.ToDateTime(dr["changeDate"]));
			this.Comments = dr["Comments"] == System.DBNull.Value ? null : System.Convert.ToString(dr["Comments"]);
		}
		
		/// <summary>
		/// Returns one new instance per row, in table order, each filled by the DataRow overload of
		/// MapFrom.
		/// </summary>
		public static FundAudit[] MapFrom(System.Data.DataSet ds)
		{
			System.Collections.Generic.List<FundAudit> list = new System.Collections.Generic.List<FundAudit>();
			if (ds == null) throw new System.ApplicationException("Cannot map to dataset null.");
			// A table with no rows yields an empty array rather than an exception.
			if (ds.Tables[TABLE_NAME].Rows.Count == 0) return list.ToArray();
			if (ds.Tables[TABLE_NAME] == null) throw new System.ApplicationException("Cannot find table [myfinance].[FundAudit] in DataSet.");
			if (ds.Tables[TABLE_NAME].Rows.Count < 1) throw new System.ApplicationException("Table [myfinance].[FundAudit] is empty.");
			foreach (System.Data.DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
				FundAudit c = new FundAudit();
				c.MapFrom(dr);
				list.Add(c);
			}
			return list.ToArray();
		}
		#endregion
		#region Get
		/// <summary>
		/// Returns a single record by key and throws ApplicationException when the procedure
		/// returns no rows.
		/// </summary>
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, false)]
		public static FundAudit Get(string auditID)
		{
			// Get the dataset from db.
			System.Data.DataSet ds;
			Microsoft.Practices.EnterpriseLibrary.Data.Database db = Microsoft.Practices.EnterpriseLibrary.Data.DatabaseFactory.CreateDatabase();
			string cmdText = @"[myfinance].FundAudit_SELECT";
			// When GetStoredProcCommand receives parameter values, it discovers the procedure's
			// parameters and assigns the values by position, so here auditID fills the first
			// parameter.
			System.Data.Common.DbCommand dbcmd = db.GetStoredProcCommand(cmdText
				, auditID
			);
			ds = db.ExecuteDataSet(dbcmd);
			if (!(ds != null && ds.Tables[0].Rows.Count != 0)) throw new System.ApplicationException("Could not get FundAudit ID:" + auditID.ToString() + " from Database.");
			ds.Tables[0].TableName = TABLE_NAME;
			FundAudit item = new FundAudit();
			// Only the first returned row is mapped; any further rows are ignored.
			item.MapFrom(ds.Tables[0].Rows[0]);
			return item;
		}		
		#endregion
		#region Insert
		/// <summary>
		/// The ten values are assigned by position to the INSERT procedure's parameters, so their
		/// order must match the procedure's parameter order.
		/// </summary>
		public void Insert(string auditID, string effectedBy, string auditType, string paymentID, System.Nullable<double> oldAmount, System.Nullable<System.DateTime> oldRecordDate, string receiptNo, System.Nullable<double> newAmount, System.Nullable<System.DateTime> changeDate, string comments, System.Data.Common.DbTransaction transaction)
		{
			// Get the dataset from db.
			Microsoft.Practices.EnterpriseLibrary.Data.Database db = Microsoft.Practices.EnterpriseLibrary.Data.DatabaseFactory.CreateDatabase();
			string cmdText = @"[myfinance].FundAudit_INSERT";
			System.Data.Common.DbCommand dbcmd = db.GetStoredProcCommand(cmdText, auditID, effectedBy, auditType, paymentID, oldAmount, oldRecordDate, receiptNo, newAmount, changeDate, comments);
			// The scalar that ExecuteScalar returns is discarded; the method reports failure only
			// through exceptions.
			if (transaction == null) { db.ExecuteScalar(dbcmd); } else { db.ExecuteScalar(dbcmd, transaction); }
		}

		/// <summary>
		/// Marked as the default insert method for data-bound controls; it forwards with no
		/// transaction.
		/// </summary>
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Insert, true)]
		public void Insert(string auditID, string effectedBy, string auditType, string paymentID, System.Nullable<double> oldAmount, System.Nullable<System.DateTime> oldRecordDate, string receiptNo, System.Nullable<double> newAmount, System.Nullable<System.DateTime> changeDate, string comments)
		{
			this.Insert(auditID, effectedBy, auditType, paymentID, oldAmount, oldRecordDate, receiptNo, newAmount, changeDate, comments, null);
		}

		/// <summary>
		/// Inserts the current property values of this instance.
		/// </summary>
		public void Insert(System.Data.Common.DbTransaction transaction)
		{
			this.Insert(AuditID, EffectedBy, AuditType, PaymentID, OldAmount, OldRecordDate, ReceiptNo, NewAmount, ChangeDate, Comments, transaction);
		}

		public void Insert()
		{
			this.Insert(null);
		}
		#endregion
		#region Update
		/// <summary>
		/// Binds each value to a discovered parameter by name, so the names must match the UPDATE
		/// procedure's parameters exactly; a missing name makes the Parameters indexer throw.
		/// </summary>
		public static void Update(string auditID, string effectedBy, string auditType, string paymentID, System.Nullable<double> oldAmount, System.Nullable<System.DateTime> oldRecordDate, string receiptNo, System.Nullable<double> newAmount, System.Nullable<System.DateTime> changeDate, string comments, System.Data.Common.DbTransaction transaction)
		{
			// Get the dataset from db.
			Microsoft.Practices.EnterpriseLibrary.Data.Database db = Microsoft.Practices.EnterpriseLibrary.Data.DatabaseFactory.CreateDatabase();
			string cmdText = @"[myfinance].FundAudit_UPDATE";
			// Create empty command using discovery.
			System.Data.Common.DbCommand cmd = db.GetStoredProcCommand(cmdText);
			// Create all the in-parameters.
			db.DiscoverParameters(cmd);
			// The cast to object makes ?? test for a null reference, so a null string becomes
			// DBNull.Value.
			cmd.Parameters["@auditID"].Value = (object)auditID ?? System.DBNull.Value;
			cmd.Parameters["@effectedBy"].Value = (object)effectedBy ?? System.DBNull.Value;
			cmd.Parameters["@auditType"].Value = (object)auditType ?? System.DBNull.Value;
			cmd.Parameters["@paymentID"].Value = (object)paymentID ?? System.DBNull.Value;
			// A null Nullable is boxed as a null reference, so it is replaced with DBNull.Value.
			cmd.Parameters["@oldAmount"].Value = (object)oldAmount ?? System.DBNull.Value;
			cmd.Parameters["@oldRecordDate"].Value = (object)oldRecordDate ?? System.DBNull.Value;
			cmd.Parameters["@receiptNo"].Value = (object)receiptNo ?? System.DBNull.Value;
			cmd.Parameters["@newAmount"].Value = (object)newAmount ?? System.DBNull.Value;
			cmd.Parameters["@changeDate"].Value = (object)changeDate ?? System.DBNull.Value;
			cmd.Parameters["@comments"].Value = (object)comments ?? System.DBNull.Value;
			if (transaction == null)
			{
				// Not part of a transaction.
				db.ExecuteNonQuery(cmd);
			}
			else
			{
				// Part of a transaction.
				db.ExecuteNonQuery(cmd, transaction);
			}
		}

		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Update, true)]
		public static void Update(string auditID, string effectedBy, string auditType, string paymentID, System.Nullable<double> oldAmount, System.Nullable<System.DateTime> oldRecordDate, string receiptNo, System.Nullable<double> newAmount, System.Nullable<System.DateTime> changeDate, string comments)
		{
			Update(auditID, effectedBy, auditType, paymentID, oldAmount, oldRecordDate, receiptNo, newAmount, changeDate, comments, null);
		}
		
		/// <summary>
		/// Forwards to the instance Update; a null fundAudit throws NullReferenceException.
		/// </summary>
		public static void Update(FundAudit fundAudit)
		{
			fundAudit.Update();
		}
		
		public static void Update(FundAudit fundAudit, System.Data.Common.DbTransaction transaction)
		{
			fundAudit.Update(transaction);
		}

		/// <summary>
		/// Sends this instance's values through DataSet update machinery rather than direct
		/// parameter values. Each discovered parameter gets a SourceColumn, and UpdateDataSet
		/// copies the value of that column from the modified row into the parameter.
		/// </summary>
		public void Update(System.Data.Common.DbTransaction transaction)
		{
			System.Data.DataSet ds;
			// Get the dataset from db.
			Microsoft.Practices.EnterpriseLibrary.Data.Database db = Microsoft.Practices.EnterpriseLibrary.Data.DatabaseFactory.CreateDatabase();
			string cmdText = @"[myfinance].FundAudit_UPDATE";
			// Create empty command using discovery.
			System.Data.Common.DbCommand dbcmd = db.GetStoredProcCommand(cmdText);
			db.DiscoverParameters(dbcmd);
			// SourceColumn names must match MapTo's column names exactly, including the lowercase
			// amount and date columns.
			dbcmd.Parameters["@auditID"].SourceColumn = "AuditID";
			dbcmd.Parameters["@effectedBy"].SourceColumn = "EffectedBy";
			dbcmd.Parameters["@auditType"].SourceColumn = "AuditType";
			dbcmd.Parameters["@paymentID"].SourceColumn = "PaymentID";
			dbcmd.Parameters["@oldAmount"].SourceColumn = "oldAmount";
			dbcmd.Parameters["@oldRecordDate"].SourceColumn = "oldRecordDate";
			dbcmd.Parameters["@receiptNo"].SourceColumn = "ReceiptNo";
			dbcmd.Parameters["@newAmount"].SourceColumn = "newAmount";
			dbcmd.Parameters["@changeDate"].SourceColumn = "changeDate";
			dbcmd.Parameters["@comments"].SourceColumn = "Comments";
			ds = new System.Data.DataSet();
			this.MapTo(ds);
			// AcceptChanges turns the row that MapTo added into an Unchanged row, and SetModified
			// then marks it Modified. The adapter therefore routes the row to the update command;
			// an Added row would be routed to the insert command, which is passed here as null.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();
			if (transaction == null)
			{
				// Not part of a transaction.
				db.UpdateDataSet(ds, TABLE_NAME, null, dbcmd, null, Microsoft.Practices.EnterpriseLibrary.Data.UpdateBehavior.Standard);
			}
			else
			{
				// Part of a transaction.
				db.UpdateDataSet(ds, TABLE_NAME, null, dbcmd, null, transaction);
			}
		}

		public void Update()
		{
			// The cast is needed because a bare null would fit both this instance overload and the
			// static Update(FundAudit), and the call would not compile.
			this.Update((System.Data.Common.DbTransaction)null);
		}
		#endregion
		#region Delete
		/// <summary>
		/// Deletes by key with an optional transaction. The key is passed by position as the DELETE
		/// procedure's first parameter.
		/// </summary>
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Delete, false)]
		public static void Delete(string auditID, System.Data.Common.DbTransaction transaction)
		{
			Microsoft.Practices.EnterpriseLibrary.Data.Database db = Microsoft.Practices.EnterpriseLibrary.Data.DatabaseFactory.CreateDatabase();
			string cmdText = @"[myfinance].FundAudit_DELETE";
			System.Data.Common.DbCommand dbcmd = db.GetStoredProcCommand(cmdText
				, auditID
			);
			if (transaction != null)	
			{
				db.ExecuteNonQuery(dbcmd, transaction);
			}
			else
			{
				db.ExecuteNonQuery(dbcmd);
			}
		}

		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Delete, true)]
		public static void Delete(string auditID)
		{
			Delete(auditID, null);
		}

		/// <summary>
		/// Same as the static Delete, but it takes the key from this instance's AuditID property.
		/// </summary>
		public void Delete(System.Data.Common.DbTransaction transaction)
		{
			Microsoft.Practices.EnterpriseLibrary.Data.Database db = Microsoft.Practices.EnterpriseLibrary.Data.DatabaseFactory.CreateDatabase();
			string cmdText = @"[myfinance].FundAudit_DELETE";
			System.Data.Common.DbCommand dbcmd = db.GetStoredProcCommand(cmdText
				, AuditID
			);
			if (transaction != null)	
			{
				db.ExecuteNonQuery(dbcmd, transaction);
			}
			else
			{
				db.ExecuteNonQuery(dbcmd);
			}
		}

		public void Delete()
		{
			// Without the cast, null would fit both Delete(DbTransaction) and the static
			// Delete(string), and the call would be ambiguous.
			this.Delete((System.Data.Common.DbTransaction)null);
		}
		
		#endregion
		#region Search
		/// <summary>
		/// Passes all ten filters by position to the SEARCH procedure. Null arguments go to the
		/// procedure unchanged, and the procedure decides how to treat them.
		/// </summary>
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, false)]
		public static FundAudit[] Search(string auditID, string effectedBy, string auditType, string paymentID, System.Nullable<double> oldAmount, System.Nullable<System.DateTime> oldRecordDate, string receiptNo, System.Nullable<double> newAmount, System.Nullable<System.DateTime> changeDate, string comments)
		{
			// Get the dataset from db.
			System.Data.DataSet ds;
			Microsoft.Practices.EnterpriseLibrary.Data.Database db = Microsoft.Practices.EnterpriseLibrary.Data.DatabaseFactory.CreateDatabase();
			string cmdText = @"[myfinance].FundAudit_SEARCH";
			System.Data.Common.DbCommand dbcmd = db.GetStoredProcCommand(cmdText
				, auditID
				, effectedBy
				, auditType
				, paymentID
				, oldAmount
				, oldRecordDate
				, receiptNo
				, newAmount
				, changeDate
				, comments
			);
			ds = db.ExecuteDataSet(dbcmd);
			// The first returned table is renamed so that MapFrom(DataSet) finds it under
			// TABLE_NAME.
			ds.Tables[0].TableName = TABLE_NAME;
			return MapFrom(ds);
		}

		/// <summary>
		/// Uses the properties of searchObject as the filters; a new FundAudit with no properties
		/// set gives the same call as Search().
		/// </summary>
		public static FundAudit[] Search(FundAudit searchObject)
		{
			return Search(searchObject.AuditID, searchObject.EffectedBy, searchObject.AuditType, searchObject.PaymentID, searchObject.OldAmount, searchObject.OldRecordDate, searchObject.ReceiptNo, searchObject.NewAmount, searchObject.ChangeDate, searchObject.Comments);
		}

		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, true)]
		public static FundAudit[] Search()
		{
			// Marked as the default select for data-bound controls; it passes every filter as
			// null.
			return Search(null, null, null, null, null, null, null, null, null, null);
		}		
		#endregion
		#endregion
	}
}
