/*
 * Stores and fetches FinSignatures records in the myfinance schema, each holding a Title,
 * Signature bytes, a ContentType, a Descr text and an OnBill flag. Get and Delete are keyed by
 * SchoolID alone. Every database call creates an Enterprise Library Database from the default
 * configuration and runs one stored procedure, optionally in a caller's DbTransaction. Results are
 * renamed to TABLE_NAME and mapped back by the MapFrom pair, with DBNull becoming null. The
 * instance Update builds a one-row DataSet with MapTo and sends it through UpdateDataSet.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Data.Common;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
    /// <summary>
    /// DataObject lets design-time data-source tools list this class, and the DataObjectMethod
    /// flags below choose the default Select, Insert, Update and Delete methods.
    /// </summary>
    [Serializable()]
    [DataObject()]
    public class FinSignatures
    {
#region Properties
        private string _schoolID;

        public string SchoolID
        {
            get { return _schoolID; }
            set { _schoolID = value; }
        }


		/// <summary>
		/// This is the DataTable name that Get, Search, MapFrom(DataSet), MapTo and Update must
		/// share. Result tables are renamed to it before mapping.
		/// </summary>
		private static readonly string TABLE_NAME = "[myfinance].[FinSignatures]" ;
		private string _title;

        public string Title
        {
            get { return _title; }
            set { _title = value; }
        }
		private byte[] _signature;

        /// <summary>
        /// The getter returns the same array that was set, so later changes to that array show up
        /// here and in what Insert or Update sends.
        /// </summary>
        public byte[] Signature
        {
            get { return _signature; }
            set { _signature = value; }
        }
		private string _contentType;

        public string ContentType
        {
            get { return _contentType; }
            set { _contentType = value; }
        }
		private string _descr;

        public string Descr
        {
            get { return _descr; }
            set { _descr = value; }
        }
		private System.Nullable<bool> _onBill;

        /// <summary>
        /// The DataTable column for this property is spelled onBill. MapTo, MapFrom and Update's
        /// SourceColumn all use that spelling.
        /// </summary>
        public System.Nullable<bool> OnBill
        {
            get { return _onBill; }
            set { _onBill = value; }
        }

#endregion
#region Mapping Methods

		/// <summary>
		/// Adds a table named TABLE_NAME with one typed column per property, including a byte[]
		/// column for Signature, and one row of this object's values, writing nulls as DBNull.
		/// These column names are what Update(DbTransaction) binds to.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			if (ds == null) ds = new DataSet();
			if (ds.Tables["TABLE_NAME"] == null) ds.Tables.Add(TABLE_NAME);
			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Title", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Signature", typeof(byte[]));
			ds.Tables[TABLE_NAME].Columns.Add("ContentType", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Descr", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("onBill", typeof(bool));
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
			if (!(this.SchoolID == null)) dr["SchoolID"] = this.SchoolID; else dr["SchoolID"] = DBNull.Value;
			if (!(this.Title == null)) dr["Title"] = this.Title; else dr["Title"] = DBNull.Value;
			if (!(this.Signature == null)) dr["Signature"] = this.Signature; else dr["Signature"] = DBNull.Value;
			if (!(this.ContentType == null)) dr["ContentType"] = this.ContentType; else dr["ContentType"] = DBNull.Value;
			if (!(this.Descr == null)) dr["Descr"] = this.Descr; else dr["Descr"] = DBNull.Value;
			if (!(this.OnBill == null)) dr["onBill"] = this.OnBill; else dr["onBill"] = DBNull.Value;
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}

		/// <summary>
		/// Signature is cast directly to byte[] rather than converted, so the column must hold a
		/// byte array or the cast throws InvalidCastException. OnBill goes through
		/// Convert.ToBoolean, so a stored 1 becomes true.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
			this.SchoolID = (dr["SchoolID"] == DBNull.Value) ? this.SchoolID = null : Convert.ToString(dr["SchoolID"]);
			this.Title = (dr["Title"] == DBNull.Value) ? this.Title = null : Convert.ToString(dr["Title"]);
			this.Signature = (dr["Signature"] == DBNull.Value) ? this.Signature = null : (byte[])dr["Signature"];
			this.ContentType = (dr["ContentType"] == DBNull.Value) ? this.ContentType = null : Convert.ToString(dr["ContentType"]);
			this.Descr = (dr["Descr"] == DBNull.Value) ? this.Descr = null : Convert.ToString(dr["Descr"]);
			this.OnBill = (dr["onBill"] == DBNull.Value) ? this.OnBill = null : Convert.ToBoolean(dr["onBill"]);
		}

		/// <summary>
		/// Creates one FinSignatures per row of the TABLE_NAME table, in row order. A null DataSet
		/// raises ApplicationException, and an empty table gives an empty array.
		/// </summary>
		public static FinSignatures[] MapFrom(DataSet ds)
		{
			List<FinSignatures> col = new List<FinSignatures>();
			if (ds == null) throw new System.ApplicationException("Cannot map to dataset null.");
			if (ds.Tables[TABLE_NAME].Rows.Count == 0) return col.ToArray(); 
			if (ds.Tables[TABLE_NAME] == null) throw new System.ApplicationException("Cannot find table [myfinance].[FinSignatures] in DataSet.");
			if (ds.Tables[TABLE_NAME].Rows.Count < 1 ) throw new System.ApplicationException("Table [myfinance].[FinSignatures] is empty.");
			foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
				FinSignatures newFinSignatures = new FinSignatures();
				newFinSignatures.MapFrom(dr);
				col.Add(newFinSignatures);
			}
			return col.ToArray();
		}
#endregion
#region Get Method
       /// <summary>
       /// Runs FinSignatures_SELECT with schoolID as its only argument and maps only the first row.
       /// No rows raises ApplicationException with the ID in its message.
       /// </summary>
       [DataObjectMethod(DataObjectMethodType.Select, false)]
       public static FinSignatures Get(string schoolID)
        {

            FinSignatures temp = new FinSignatures();

			DataSet ds;
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].FinSignatures_SELECT";

			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, schoolID);
			ds = db.ExecuteDataSet(dbCommand);
			if (ds == null || ds.Tables[0].Rows.Count == 0) throw new System.ApplicationException("Could not get FinSignatures ID:" + schoolID.ToString() + " from Database.");
			ds.Tables[0].TableName = TABLE_NAME;
			temp.MapFrom(ds.Tables[0].Rows[0]);
            return temp;
			
        }

#endregion
#region Insert Methods 
		/// <summary>
		/// Sends the arguments positionally, so their order must follow FinSignatures_INSERT's
		/// parameters. This instance is not read or changed, and the scalar result is discarded.
		/// </summary>
		public void Insert(string schoolID, string title, byte[] signature, string contentType, string descr, System.Nullable<bool> onBill, DbTransaction transaction)
		{
			//  Create an instance of a database object
			Database db = DatabaseFactory.CreateDatabase();

			string sqlCommand = "[myfinance].FinSignatures_INSERT";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, 
				schoolID,
				title,
				signature,
				contentType,
				descr,
				onBill);
			if (transaction == null) db.ExecuteScalar(dbCommand); else db.ExecuteScalar(dbCommand, transaction);
		} 
		[DataObjectMethod(DataObjectMethodType.Insert, true)]
        public void Insert(	string schoolID,string title,byte[] signature,string contentType,string descr,System.Nullable<bool> onBill)
        {
			 Insert(schoolID, title, signature, contentType, descr, onBill, null);

        }
        /// <summary>
        /// Inserts the current property values, including the Signature array as it is held.
        /// </summary>
        public void Insert(DbTransaction transaction)
        {
			 Insert(SchoolID, Title, Signature, ContentType, Descr, OnBill, transaction);
        }
        public void Insert()
        {
			 Insert(null);
        }

#endregion
#region Update Methods

		/// <summary>
		/// Discovers the procedure's parameters from the database and sets them by name, so it must
		/// declare exactly these six names. A null argument, including a null Signature array, is
		/// sent as DBNull.
		/// </summary>
		public static void Update(	string schoolID, string title, byte[] signature, string contentType, string descr, System.Nullable<bool> onBill, DbTransaction transaction)
		{

			//  Create an instance of a database object
			Database db = DatabaseFactory.CreateDatabase();

			string sqlCommand = "[myfinance].FinSignatures_UPDATE";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand) ;
			db.DiscoverParameters(dbCommand);
			dbCommand.Parameters["@schoolID"].Value = (object)schoolID ?? DBNull.Value;
			dbCommand.Parameters["@title"].Value = (object)title ?? DBNull.Value;
			dbCommand.Parameters["@signature"].Value = (object)signature ?? DBNull.Value;
			dbCommand.Parameters["@contentType"].Value = (object)contentType ?? DBNull.Value;
			dbCommand.Parameters["@descr"].Value = (object)descr ?? DBNull.Value;
			// A nullable bool without a value boxes to null, so ?? substitutes DBNull.
			dbCommand.Parameters["@onBill"].Value = (object)onBill ?? DBNull.Value;

            if (transaction == null) db.ExecuteNonQuery(dbCommand); else db.ExecuteNonQuery(dbCommand, transaction);			

		}
		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string schoolID, string title, byte[] signature, string contentType, string descr, System.Nullable<bool> onBill)
		{
			 Update(schoolID, title, signature, contentType, descr, onBill, null);
		}

		public static void Update(FinSignatures finSignatures)
		{
			finSignatures.Update();
		}

		/// <summary>
		/// Delegates to the instance Update, so the object's properties supply the values.
		/// </summary>
		public static void Update(FinSignatures finSignatures, DbTransaction transaction)
		{
			finSignatures.Update(transaction);
		}

		/// <summary>
		/// Binds each discovered parameter to a column of the DataSet built by MapTo, then runs the
		/// update command for its single row. AcceptChanges followed by SetModified moves the row
		/// from Added to Modified, because no insert command is supplied and SetModified throws on
		/// a row that is not Unchanged.
		/// </summary>
		public void Update(DbTransaction transaction)
		{

			//  Create an instance of a database object
			Database db = DatabaseFactory.CreateDatabase();
			DataSet ds;

			string sqlCommand = "[myfinance].FinSignatures_UPDATE";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand) ;
			db.DiscoverParameters(dbCommand);
			dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
			dbCommand.Parameters["@title"].SourceColumn = "Title";
			dbCommand.Parameters["@signature"].SourceColumn = "Signature";
			dbCommand.Parameters["@contentType"].SourceColumn = "ContentType";
			dbCommand.Parameters["@descr"].SourceColumn = "Descr";
			// Must read onBill, the same spelling MapTo uses.
			dbCommand.Parameters["@onBill"].SourceColumn = "onBill";

			// A new DataSet is used because MapTo adds its table and columns to what it is given.
			ds = new DataSet();
			MapTo(ds);
			ds.AcceptChanges();
			// Change the only record we have to a state of DataRowState.Modified
			ds.Tables[0].Rows[0].SetModified();
			// Update the database record
			if (transaction == null) db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard); else db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
		}

		public void Update()
		{
			 // The cast selects this overload, since a bare null would also fit the static
			 // Update(FinSignatures).
			 Update((DbTransaction)null);
		}

#endregion
#region Delete Methods

		/// <summary>
		/// Deletes by schoolID alone. The affected-row count is dropped.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(  string schoolID, DbTransaction transaction)
		{
			//  Create an instance of a database object
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].FinSignatures_DELETE";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, 
				schoolID 
				);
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
		public static void Delete(string schoolID)
		{
			Delete(schoolID, null);
		}

		/// <summary>
		/// Uses this object's SchoolID as the only key.
		/// </summary>
		public void Delete(DbTransaction transaction)
		{
			//  Create an instance of a database object
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].FinSignatures_DELETE";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, 
				SchoolID 
				);
			if (transaction != null)
			{
				db.ExecuteNonQuery(dbCommand, transaction);
			}
			else
			{
				db.ExecuteNonQuery(dbCommand);
			}
		}

		public void Delete()
		{
			this.Delete(null);
		}
	
#endregion
#region Search Methods

		/// <summary>
		/// Passes all six criteria positionally, including the Signature bytes, and the procedure
		/// decides how nulls filter. The rename lets MapFrom(DataSet) find the table.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static FinSignatures[] Search(string schoolID, string title, byte[] signature, string contentType, string descr, System.Nullable<bool> onBill)
		{
			//  Create an instance of a database object
			DataSet ds;
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].FinSignatures_SEARCH";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, 
				schoolID,
				title,
				signature,
				contentType,
				descr,
				onBill);
			ds = db.ExecuteDataSet(dbCommand);
			ds.Tables[0].TableName = TABLE_NAME;
			return MapFrom(ds); 
		}

		public static FinSignatures[] Search(FinSignatures searchObject)
		{
			return Search(searchObject.SchoolID,searchObject.Title,searchObject.Signature,searchObject.ContentType,searchObject.Descr,searchObject.OnBill);
		}

		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static FinSignatures[] Search()
		{
			return Search(null,null,null,null,null,null);
		}
#endregion
	}
}
