/*
 * Moves one stored signature record, including its binary image and content type, between seven
 * properties and ADO.NET rows, and wraps the Signatures stored procedures. Get and Search fill a
 * DataSet, rename its first table to TABLE_NAME and map its rows through MapFrom; the instance
 * Update maps the other way with MapTo so that the adapter reads parameter values from columns.
 * The static Update and the Insert overloads take values as arguments instead. Insert, Update and
 * Delete overloads without a transaction argument chain to ones with one, passing null, and a null
 * transaction means the library opens its own connection for that call.
 */
using System;
using System.Data;
using System.Data.Common;
using System.Collections.Generic;
using System.ComponentModel;
using Microsoft.Practices.EnterpriseLibrary.Data;


namespace VelveRia.Classes.Data.School {
	/// <summary>
	/// Data access for one [velveria].[Signatures] row. Every call opens the default database from
	/// DatabaseFactory and goes through a stored procedure.
	/// </summary>
	[Serializable]
	[DataObject]
	public class Signatures {
		
		// Fields
		private string _signID;
		private string _schoolID;
		private string _title;
		/// <summary>
		/// Raw bytes of the signature; null maps to DBNull in both directions, while an empty array
		/// is a distinct non-null value.
		/// </summary>
		private byte[] _signature;
		/// <summary>
		/// Stored beside the bytes as plain text; nothing here checks it against the byte content.
		/// </summary>
		private string _contentType;
		private string _descr;
		/// <summary>
		/// Null stands for a database NULL, as with every property here.
		/// </summary>
		private Nullable<bool> _terminalReport;

		/// <summary>
		/// Name of the DataSet table used on both read and write paths; the column names MapTo adds
		/// to it are the ones the instance Update binds parameters to.
		/// </summary>
		private static readonly string TABLE_NAME="[velveria].[Signatures]";
		
		// Public Properties
		public string SignID{
			get{
				return _signID;}
			set{
				 _signID=value;}
		}
		
		public string SchoolID{
			get{
				return _schoolID;}
			set{
				 _schoolID=value;}
		}
		
		public string Title{
			get{
				return _title;}
			set{
				 _title=value;}
		}
		
		public byte[] Signature{
			get{
				return _signature;}
			set{
				 _signature=value;}
		}
		
		public string ContentType{
			get{
				return _contentType;}
			set{
				 _contentType=value;}
		}
		
		public string Descr{
			get{
				return _descr;}
			set{
				 _descr=value;}
		}
		
		public Nullable<bool> TerminalReport{
			get{
				return _terminalReport;}
			set{
				 _terminalReport=value;}
		}
	
		
		/// <summary>
		/// Adds seven columns plus one row of current values to the TABLE_NAME table. The column
		/// names must be new to that table, since a repeated name throws DuplicateNameException.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			if(ds == null)
				ds = new DataSet();
			
			if (ds.Tables[TABLE_NAME] == null)
				ds.Tables.Add(TABLE_NAME);
			
			ds.Tables[TABLE_NAME].Columns.Add("SignID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Title", typeof(string));
			// A byte[] column holds the array reference as given; the bytes reach the database
			// when the adapter sends the row.
			ds.Tables[TABLE_NAME].Columns.Add("Signature", typeof(byte[]));
			ds.Tables[TABLE_NAME].Columns.Add("ContentType", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Descr", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("TerminalReport", typeof(bool));
			
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
			if(SignID == null)
				dr["SignID"] = DBNull.Value;
			else
				dr["SignID"] = SignID;
			if(SchoolID == null)
				dr["SchoolID"] = DBNull.Value;
			else
				dr["SchoolID"] = SchoolID;
			if(Title == null)
				dr["Title"] = DBNull.Value;
			else
				dr["Title"] = Title;
			if(Signature == null)
				dr["Signature"] = DBNull.Value;
			else
				dr["Signature"] = Signature;
			if(ContentType == null)
				dr["ContentType"] = DBNull.Value;
			else
				dr["ContentType"] = ContentType;
			if(Descr == null)
				dr["Descr"] = DBNull.Value;
			else
				dr["Descr"] = Descr;
			// When not null, the nullable bool is stored as its boxed value, true or false.
			if(TerminalReport == null)
				dr["TerminalReport"] = DBNull.Value;
			else
				dr["TerminalReport"] = TerminalReport;
			
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}
		
		/// <summary>
		/// Reads all seven named columns, so the result set must carry each of them; DBNull becomes
		/// null. Signature is cast, not converted, so that column must come back as a byte array or
		/// the cast throws InvalidCastException. TerminalReport goes through Convert.ToBoolean,
		/// which also takes numbers, e.g. 1 maps to true and 0 to false.
		/// </summary>
		protected void MapFrom(DataRow dr) 
		{		
			 //Map SignID
			SignID = (dr["SignID"] == DBNull.Value ? null : Convert.ToString(dr["SignID"]));
			
			 //Map SchoolID
			SchoolID = (dr["SchoolID"] == DBNull.Value ? null : Convert.ToString(dr["SchoolID"]));
			
			 //Map Title
			Title = (dr["Title"] == DBNull.Value ? null : Convert.ToString(dr["Title"]));
			
			 //Map Signature
			Signature = (dr["Signature"] == DBNull.Value ? null : (byte[])dr["Signature"]);
			
			 //Map ContentType
			ContentType = (dr["ContentType"] == DBNull.Value ? null : Convert.ToString(dr["ContentType"]));
			
			 //Map Descr
			Descr = (dr["Descr"] == DBNull.Value ? null : Convert.ToString(dr["Descr"]));
			
			 //Map TerminalReport
			TerminalReport = (dr["TerminalReport"] == DBNull.Value ? null : new Nullable<bool>(Convert.ToBoolean(dr["TerminalReport"])));
		}
		
		/// <summary>
		/// Builds one new Signatures per row, in row order; a table with no rows gives an empty
		/// array.
		/// </summary>
		public static Signatures[] MapFrom(DataSet ds)
		{
			List<Signatures> items = new List<Signatures>();
			if(ds == null)
				throw new ApplicationException("Cannot map to dataset null.");

			if(ds.Tables[TABLE_NAME].Rows.Count == 0)
				return items.ToArray();
			if(ds.Tables[TABLE_NAME] == null)
				throw new ApplicationException("Cannot find table [velveria].[Signatures] in DataSet.");
			if(ds.Tables[TABLE_NAME].Rows.Count < 1)
				throw new ApplicationException("Table [velveria].[Signatures] is empty.");
			
			foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
				Signatures tmp = new Signatures();
				tmp.MapFrom(dr);
				items.Add(tmp);
			}
			
			return items.ToArray();
		}

		/// <summary>
		/// Looks up one signature by both keys; throws ApplicationException when the procedure
		/// returns no row, and maps only the first row otherwise.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static Signatures Get(string signID, string schoolID) 
		{ 
			Signatures item = new Signatures();
			DataSet ds;
			Database dbSmartLedgerMinor = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].Signatures_SELECT";
			// Values are matched to the discovered procedure parameters by position, so signID
			// must come before schoolID as in the procedure.
			DbCommand dbCommand = dbSmartLedgerMinor.GetStoredProcCommand(sqlCommand, signID, schoolID);
			
			ds = dbSmartLedgerMinor.ExecuteDataSet(dbCommand);
			if(ds == null || ds.Tables[0].Rows.Count == 0)
				throw new ApplicationException("Could not get Signatures ID:" + signID.ToString() + schoolID.ToString() + " from Database.");
			
			ds.Tables[0].TableName = TABLE_NAME;
			item.MapFrom(ds.Tables[0].Rows[0]);
			return item;
		}
		
		/// <summary>
		/// Writes the arguments rather than this object's properties, in the positional order the
		/// procedure declares; the ExecuteScalar result is discarded.
		/// </summary>
		public void Insert(string signID, string schoolID, string title, byte[] signature, string contentType, string descr, Nullable<bool> terminalReport, System.Data.Common.DbTransaction transaction) 
		{
			Database db = DatabaseFactory.CreateDatabase();
			string spName = "[velveria].Signatures_INSERT";
			DbCommand dbCommand = db.GetStoredProcCommand(spName, signID, schoolID, title, signature, contentType, descr, terminalReport);
			
			if (transaction != null)
				db.ExecuteScalar(dbCommand, transaction);
			else
				db.ExecuteScalar(dbCommand);
		}

		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string signID, string schoolID, string title, byte[] signature, string contentType, string descr, Nullable<bool> terminalReport)
		{
			Insert(signID, schoolID, title, signature, contentType, descr, terminalReport, null);
		}

		/// <summary>
		/// Inserts the values this object currently holds, on the given transaction when it is not
		/// null.
		/// </summary>
		public void Insert(System.Data.Common.DbTransaction transaction)
		{
			Insert(SignID, SchoolID, Title, Signature, ContentType, Descr, TerminalReport, transaction);
		}
		
		public void Insert()
		{
			Insert(null);
		}

		/// <summary>
		/// Sets parameters by name after DiscoverParameters, so the procedure must declare these
		/// seven names; every null argument, keys included, is sent as DBNull.Value.
		/// </summary>
		public static void Update(string signID, string schoolID, string title, byte[] signature, string contentType, string descr, Nullable<bool> terminalReport, System.Data.Common.DbTransaction transaction) 
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].Signatures_UPDATE";

			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand);

			db.DiscoverParameters(dbCommand);
			
			dbCommand.Parameters["@signID"].Value				= (object)signID ?? DBNull.Value;
			dbCommand.Parameters["@schoolID"].Value				= (object)schoolID ?? DBNull.Value;
			dbCommand.Parameters["@title"].Value				= (object)title ?? DBNull.Value;
			// For a byte[], ?? only tests the reference: a null array becomes DBNull.Value, while
			// an empty array is sent as zero bytes.
			dbCommand.Parameters["@signature"].Value			= (object)signature ?? DBNull.Value;
			dbCommand.Parameters["@contentType"].Value			= (object)contentType ?? DBNull.Value;
			dbCommand.Parameters["@descr"].Value				= (object)descr ?? DBNull.Value;
			// Boxing a null Nullable<bool> gives null, so a missing TerminalReport also becomes
			// DBNull.Value.
			dbCommand.Parameters["@terminalReport"].Value		= (object)terminalReport ?? DBNull.Value;

			if (transaction != null)
				db.ExecuteNonQuery(dbCommand, transaction);
			else
				db.ExecuteNonQuery(dbCommand);
		}

		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string signID, string schoolID, string title, byte[] signature, string contentType, string descr, Nullable<bool> terminalReport)
		{
			Update(signID, schoolID, title, signature, contentType, descr, terminalReport, null);
		}
		
		/// <summary>
		/// Both static overloads delegate to the instance Update of the object passed in.
		/// </summary>
		public static void Update(Signatures signatures)
		{
			signatures.Update();
		}
		
		public static void Update(Signatures signatures, System.Data.Common.DbTransaction transaction)
		{
			signatures.Update(transaction);
		}
		
		/// <summary>
		/// Binds each parameter to a column through SourceColumn and lets the adapter read values
		/// from the one-row table MapTo builds, rather than assigning parameter values directly.
		/// </summary>
		public void Update(System.Data.Common.DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].Signatures_UPDATE";
 
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand);
 
			db.DiscoverParameters(dbCommand);

			dbCommand.Parameters["@signID"].SourceColumn = "SignID";
			dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
			dbCommand.Parameters["@title"].SourceColumn = "Title";
			dbCommand.Parameters["@signature"].SourceColumn = "Signature";
			dbCommand.Parameters["@contentType"].SourceColumn = "ContentType";
			dbCommand.Parameters["@descr"].SourceColumn = "Descr";
			dbCommand.Parameters["@terminalReport"].SourceColumn = "TerminalReport";
			
			DataSet ds = new DataSet();
			MapTo(ds);
			// AcceptChanges makes the new row Unchanged and SetModified then marks it Modified, so
			// the adapter routes it to the update command, the only command given; insert and
			// delete are passed as null.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();

			// Without a transaction, UpdateBehavior.Standard is named explicitly.
			if (transaction == null)
				db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
			else
				db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
		}
		
		public void Update()
		{
			this.Update((System.Data.Common.DbTransaction)null);
		}
		
		/// <summary>
		/// Deletes by the two key arguments, passed to the procedure by position.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string signID, string schoolID, System.Data.Common.DbTransaction transaction)
		{
            Database db = DatabaseFactory.CreateDatabase();
            string spName = "[velveria].Signatures_DELETE";
			DbCommand dbCommand = db.GetStoredProcCommand(spName, signID, schoolID);
            if (transaction != null)
            {
                db.ExecuteNonQuery(dbCommand, transaction);
            }
            else
            {
                db.ExecuteNonQuery(dbCommand);
            }
		}

		[DataObjectMethod(DataObjectMethodType.Delete, true)]
		public static void Delete(string signID, string schoolID)
		{
			Delete(signID, schoolID, null);
		}

		/// <summary>
		/// Deletes the record named by this object's SignID and SchoolID; the object keeps its
		/// values afterwards.
		/// </summary>
		public void Delete(System.Data.Common.DbTransaction transaction)
		{
			 Database db = DatabaseFactory.CreateDatabase();
			string spName = "[velveria].Signatures_DELETE";
			DbCommand dbCommand = db.GetStoredProcCommand(spName, SignID, SchoolID);
			if(transaction != null)	 {
				db.ExecuteNonQuery(dbCommand, transaction);
			}
			else	 {
				db.ExecuteNonQuery(dbCommand);
			}
		}
		
		public void Delete()
		{
			this.Delete(null);
		}

		/// <summary>
		/// Passes all seven values positionally, the signature bytes included, as criteria to the
		/// search procedure; what a null criterion means is decided there. Rows come back through
		/// MapFrom(DataSet).
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static Signatures[] Search(string signID, string schoolID, string title, byte[] signature, string contentType, string descr, Nullable<bool> terminalReport)
		{ 
			Database dbSmartLedgerMinor = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].Signatures_SEARCH";
			
			DbCommand dbCommand = dbSmartLedgerMinor.GetStoredProcCommand(sqlCommand, signID, schoolID, title, signature, contentType, descr, terminalReport);
			
			DataSet ds = dbSmartLedgerMinor.ExecuteDataSet(dbCommand);
			
			ds.Tables[0].TableName = TABLE_NAME;
			return MapFrom(ds);
		}

		
		/// <summary>
		/// Uses the properties of searchObject as the criteria; searchObject itself is not changed.
		/// </summary>
		public static Signatures[] Search(Signatures searchObject)
		{
			return Search(searchObject.SignID, searchObject.SchoolID, searchObject.Title, searchObject.Signature, searchObject.ContentType, searchObject.Descr, searchObject.TerminalReport);
		}

		/// <summary>
		/// Searches with all seven criteria null.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static Signatures[] Search()
		{
			return Search(null, null, null, null, null, null, null);
		}

	}
}
