using System;
using System.Data;
using System.Collections.Generic;
using System.Data.Common;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
	#region Banks
	/// <summary>
	/// banks
	/// </summary>
	[Serializable]
	[System.ComponentModel.DataObject]
	public class Banks
	{
		#region private members

		/// <summary>
		/// Each instance carries one row of the banks table. BankID and SchoolID together pick the
		/// row in Get and Delete, so both must be set before an instance Delete or Update.
		/// </summary>
		private string _bankID;
		private string _schoolID;
		private string _bankName;
		private string _address;
		private string _tel;
		#endregion

		#region private static members
		/// <summary>
		/// Every DataSet here uses this as its table name. Get and Search rename the first result
		/// table to it because MapFrom(DataSet) looks the table up by this name. Update passes it
		/// to UpdateDataSet as the source table.
		/// </summary>
		private static readonly string TABLE_NAME = "[myfinance].[Banks]";
		#endregion

		#region internal properties
		public string BankID
		{
			get { return _bankID;  }
			set { _bankID = value;}
		}
		public string SchoolID
		{
			get { return _schoolID;  }
			set { _schoolID = value;}
		}
		public string BankName
		{
			get { return _bankName;  }
			set { _bankName = value;}
		}
		public string Address
		{
			get { return _address;  }
			set { _address = value;}
		}
		public string Tel
		{
			get { return _tel;  }
			set { _tel = value;}
		}
		#endregion
		#region mapping methods


		/// <summary>
		/// Maps the class to a DataSet.
		/// </summary>
		/// <param name="ds">DataSet to map to.</param>
		protected void MapTo(DataSet ds)
		{
			// Builds a one-row table for UpdateDataSet. The column names must match the
			// SourceColumn values set in Update(DbTransaction). The DataSet must not already hold
			// these columns, since adding a column name twice throws.
			if (ds==null)
				ds = new DataSet();

			if (ds.Tables[TABLE_NAME]==null)
				ds.Tables.Add(TABLE_NAME);

			ds.Tables[TABLE_NAME].Columns.Add("BankID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("BankName", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Address", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Tel", typeof(string));

			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
			// A null property is stored as DBNull so the update parameter carries a database NULL.
			if (BankID==null)
				dr["BankID"] = System.DBNull.Value;
			else
				dr["BankID"] = BankID;			if (SchoolID==null)
				dr["SchoolID"] = System.DBNull.Value;
			else
				dr["SchoolID"] = SchoolID;			if (BankName==null)
				dr["BankName"] = System.DBNull.Value;
			else
				dr["BankName"] = BankName;			if (Address==null)
				dr["Address"] = System.DBNull.Value;
			else
				dr["Address"] = Address;			if (Tel==null)
				dr["Tel"] = System.DBNull.Value;
			else
				dr["Tel"] = Tel;

			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}
		

		/// <summary>
		/// Maps a DataRow to this class.
		/// </summary>
		/// <param name="dr">DataRow to map from.</param>
		protected void MapFrom(DataRow dr)
		{
			// All five columns must exist in the row, or the indexer throws. DBNull becomes null
			// and any other value goes through Convert.ToString.
			BankID = (dr["BankID"]==System.DBNull.Value) ? (string)(BankID = null) : (string)Convert.ToString(dr["BankID"]);
			SchoolID = (dr["SchoolID"]==System.DBNull.Value) ? (string)(SchoolID = null) : (string)Convert.ToString(dr["SchoolID"]);
			BankName = (dr["BankName"]==System.DBNull.Value) ? (string)(BankName = null) : (string)Convert.ToString(dr["BankName"]);
			Address = (dr["Address"]==System.DBNull.Value) ? (string)(Address = null) : (string)Convert.ToString(dr["Address"]);
			Tel = (dr["Tel"]==System.DBNull.Value) ? (string)(Tel = null) : (string)Convert.ToString(dr["Tel"]);

		}
		
		/// <summary>
		/// Maps DataSet to an Array of this class.
		/// </summary>
		/// <param name="ds">DataSet to map from</param>
		/// <returns>Collection of this class.</returns>
		public static Banks[] MapFrom(DataSet ds)
		{
			List<Banks> banksList = new List<Banks>();
			// A null DataSet throws. A table with no rows gives an empty array, not null.
			// Otherwise there is one object per row, in row order.
			if (ds == null )
				throw (new ApplicationException("Cannot map to dataset null." ));
			if (ds.Tables[TABLE_NAME].Rows.Count == 0)
				return banksList.ToArray();
			if (ds.Tables[TABLE_NAME] == null)
				throw (new ApplicationException("Cannot find table [myfinance].[Banks] in DataSet." ));
			else if (ds.Tables[TABLE_NAME].Rows.Count < 1)
				throw (new ApplicationException("Table [myfinance].[Banks] is empty.")); 
			foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
				Banks banks = new Banks();
				banks.MapFrom(dr);
				banksList.Add(banks);
			}
			return banksList.ToArray();
		}
		#endregion


		/// <summary>
		/// Loads the class.
		/// </summary>
		/// <returns>Object.</returns>
		[System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Select, false)]
		public static Banks Get(string bankID, string schoolID)
		{
			Banks banks = new Banks();
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].Banks_SELECT";
			// The values are matched to the procedure's parameters by position, so their order
			// must follow Banks_SELECT.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, bankID, schoolID);

			DataSet ds = database.ExecuteDataSet(dbCommand);

			// Only the first returned row is used, and no row at all throws ApplicationException.
			// The two IDs are joined with no separator, so "B1" and "S1" read as "B1S1".
			if (ds==null || ds.Tables[0].Rows.Count == 0)
				throw( new ApplicationException("Could not get Banks ID:" + bankID.ToString() + schoolID.ToString() + " from Database." ));
			ds.Tables[0].TableName = TABLE_NAME;
			banks.MapFrom(ds.Tables[0].Rows[0]);
			return banks;
		}
		
		
		/// <summary>
		/// Inserts a record into the database.
		/// </summary>
		/// <param name="transaction">The optional transaction.</param>
		public void Insert(string bankID, string schoolID, string bankName, string address, string tel, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].Banks_INSERT";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, bankID, schoolID, bankName, address, tel);
			// The scalar result is discarded. Without a transaction the command runs on its own
			// connection.
			if (transaction == null) database.ExecuteScalar(dbCommand);
			else database.ExecuteScalar(dbCommand, transaction);
		}
		[System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Insert, true)]
		public void Insert(string bankID, string schoolID, string bankName, string address, string tel)
		{
			Insert( bankID, schoolID, bankName, address, tel, null );
		}
		/// <summary>
		/// Inserts a record into the database.
		/// </summary>
		/// <param name="transaction">The optional transaction.</param>		
		public void Insert(DbTransaction transaction)
		{
			// Sends the current property values in the parameter order of Banks_INSERT.
			Insert( BankID, SchoolID, BankName, Address, Tel, transaction);
		}



		/// <summary>
		/// Inserts a record into the database.
		/// </summary>
		public void Insert()
		{
			Insert(null);
		}



		/// <summary>
		/// Updates a record in the database.
		/// </summary>
		/// <param name="transaction">The optional transaction.</param>
		public static void Update(string bankID, string schoolID, string bankName, string address, string tel, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].Banks_UPDATE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
			// DiscoverParameters asks the server for the procedure's parameters, so the names set
			// below must match those declared in Banks_UPDATE.
			database.DiscoverParameters(dbCommand);
			dbCommand.Parameters["@bankID"].Value=bankID;	
			dbCommand.Parameters["@schoolID"].Value=schoolID;	
			dbCommand.Parameters["@bankName"].Value=(object)bankName ?? DBNull.Value;	
			dbCommand.Parameters["@address"].Value=(object)address ?? DBNull.Value;	
			dbCommand.Parameters["@tel"].Value=(object)tel ?? DBNull.Value;
			if (transaction == null) database.ExecuteNonQuery(dbCommand);
			else database.ExecuteNonQuery(dbCommand, transaction);
		}

		/// <summary>
		/// Updates the record in the database.
		/// </summary>
		[System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Update, true)] 
		public static void Update(string bankID, string schoolID, string bankName, string address, string tel)
		{
			Update( bankID, schoolID, bankName, address, tel, null);
		}

		/// <summary>
		/// Updates the record in the database.
		/// </summary>
		/// <param name="banks">The Banks instance.</param>
		public static void Update(Banks banks)
		{
			banks.Update();
		}

		/// <summary>
		/// Updates the record in the database.
		/// </summary>
		/// <param name="banks">The Banks instance.</param>
		/// <param name="transaction">The optional transaction.</param>
		public static void Update(Banks banks, DbTransaction transaction)
		{
			banks.Update(transaction);
		}
		
		/// <summary>
		/// Updates the record in the database.
		/// </summary>
		/// <param name="transaction">The optional transaction.</param>		
		public void Update(DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].Banks_UPDATE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
			database.DiscoverParameters(dbCommand);
			// Each parameter takes its value from the MapTo column named here.
			dbCommand.Parameters["@bankID"].SourceColumn="BankID";
			dbCommand.Parameters["@schoolID"].SourceColumn="SchoolID";
			dbCommand.Parameters["@bankName"].SourceColumn="BankName";
			dbCommand.Parameters["@address"].SourceColumn="Address";
			dbCommand.Parameters["@tel"].SourceColumn="Tel";
			DataSet ds = new DataSet();
			MapTo(ds);
			// AcceptChanges first makes the new row Unchanged, because SetModified throws on an
			// Added row. The row is then the only Modified one, so the adapter runs just the
			// update command; no insert or delete command is given.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();
			if (transaction == null) database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
			else database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
		}

	
		/// <summary>
		/// Updates the record in the database.
		/// </summary>
		public void Update()
		{
			// The cast picks this overload; a bare null would also match the static Update(Banks).
			Update((DbTransaction)null);
		}

		/// <summary>
		///  Deletes this instance of Banks.
		/// </summary>
		/// <param name="transaction">The optional transaction.</param>
		[System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Delete, false)]	
		public static void Delete(string bankID, string schoolID, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].Banks_DELETE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, bankID, schoolID);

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
		///  Deletes this instance of Banks.
		/// </summary>
		[System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Delete, true)]
		public static void Delete(string bankID, string schoolID)
		{
			Delete( bankID, schoolID, null );
		}

		/// <summary>
		///  Deletes this instance of Banks.
		/// </summary>
		/// <param name="transaction">The optional transaction.</param>		
		public void Delete(DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].Banks_DELETE";
			// Deletes by the current BankID and SchoolID.
			DbCommand dbCommand = database.GetStoredProcCommand(
				sqlCommand, 	BankID,	SchoolID	);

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
		///  Deletes this instance of Banks.
		/// </summary>
		public void Delete()
		{
			Delete(null);			
		}
		/// <summary>
		/// Searches for banks.
		/// </summary>
		[System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Select, false)]
		public static Banks[] Search(string bankID, string schoolID, string bankName, string address, string tel)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].Banks_SEARCH";
			DbCommand dbCommand = database.GetStoredProcCommand(
				sqlCommand, 	bankID, schoolID, bankName, address, tel	);
			DataSet ds = database.ExecuteDataSet(dbCommand);
			// The procedure must return at least one result set. It is renamed so MapFrom(DataSet)
			// can find it.
			ds.Tables[0].TableName = TABLE_NAME;
			return MapFrom(ds);
		}

		/// <summary>
		/// Searches this instance of Banks.
		/// </summary>
		/// <param name="searchObject">The object to match the filter criteria.</param>
		public static Banks[] Search(Banks searchObject)
		{
		// searchObject must not be null. Each property is sent as a filter value, nulls included.
		return Search ( searchObject.BankID, searchObject.SchoolID, searchObject.BankName, searchObject.Address, searchObject.Tel );
		}
		/// <summary>
		/// get all data
		/// </summary>
		[System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Select,  true)]
		public static Banks[] Search()
		{
		// Every filter is null; which rows come back depends on how Banks_SEARCH treats null.
		return Search ( null, null, null, null, null );
		}
	}
	#endregion
}
