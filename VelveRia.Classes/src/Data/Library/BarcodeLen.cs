/*
 * Maps rows of the [iLibrary].[BarcodeLen] table to objects that hold a nullable id and length,
 * and maps them back, through Enterprise Library stored-procedure calls. Reads run the SELECT or
 * SEARCH procedure, rename the first result table to TABLE_NAME, and turn each row into an object
 * with MapFrom. Inserts and deletes pass their values by position. The instance Update instead
 * builds a one-row DataSet with MapTo and pushes it through UpdateDataSet. Each overload without a
 * transaction forwards null, and the command then runs outside any transaction.
 */
namespace VelveRia.Classes.Data.Library
{
	using System;
	using System.Data;
	using System.Data.Common;
	using System.Collections.Generic;

	using Microsoft.Practices.EnterpriseLibrary.Data;

	/// <summary>
	/// The DataObject attributes here and on the methods let design-time data-source tools list
	/// this class and pick the default select, insert, update and delete methods, which are the
	/// ones flagged true.
	/// </summary>
	[Serializable()]
	[System.ComponentModel.DataObject()]
	public class BarcodeLen
	{

		#region "Private Data Members"

		private Int32? _id;
		private Int32? _length;

		/// <summary>
		/// Readers rename result table 0 to this name so that MapFrom(DataSet) and the Update
		/// DataSet can find the table by it.
		/// </summary>
		private static readonly string TABLE_NAME = "[iLibrary].[BarcodeLen]";

		#endregion Private Data Members
	
		#region "Public Properties"

		public Int32? Id {
			get {
				return this._id;
			}
			set {
				// The assignment only runs when the value differs; for two nulls, != is false.
				if (this._id != value) {
					this._id = value;
				}
			}
		}

		public Int32? Length {
			get {
				return this._length;
			}
			set {
				if (this._length != value) {
					this._length = value;
				}
			}
		}

		#endregion Public Properties
		#region "Private Functions"
		/// <summary>
		/// Adds the ID and Length columns and one row filled from this object, writing DBNull for
		/// null properties. Update passes a fresh DataSet, so the columns are added only once.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			if (ds == null)
				ds = new DataSet();
			if (ds.Tables["TABLE_NAME"] == null)
				ds.Tables.Add(TABLE_NAME);
			ds.Tables[TABLE_NAME].Columns.Add("ID", typeof(Int32));
			ds.Tables[TABLE_NAME].Columns.Add("Length", typeof(Int32));
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
			if ((this.Id == null)) {
				dr["ID"] = System.DBNull.Value;
			} else {
				dr["ID"] = this.Id;
			}
			if ((this.Length == null)) {
				dr["Length"] = System.DBNull.Value;
			} else {
				dr["Length"] = this.Length;
			}
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}

		/// <summary>
		/// Both columns must be present or the indexer throws. Convert.ToInt32 also accepts other
		/// numeric column types, so a bigint column holding 5 loads as 5.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
			if ((dr["ID"] == System.DBNull.Value)) {
				this.Id = null;
			} else {
				this.Id = Convert.ToInt32(dr["ID"]);
			}
			if ((dr["Length"] == System.DBNull.Value)) {
				this.Length = null;
			} else {
				this.Length = Convert.ToInt32(dr["Length"]);
			}
		}

		/// <summary>
		/// A null DataSet or a missing table raises ApplicationException, and an empty table yields
		/// an empty array. A table with 3 rows gives 3 objects in row order.
		/// </summary>
		public static BarcodeLen[] MapFrom(DataSet ds)
		{

			List<BarcodeLen> cs = new List<BarcodeLen>();

			if (ds == null)
				throw new ApplicationException("Cannot map to dataset null.");
			if (ds.Tables[TABLE_NAME] == null)
				throw new ApplicationException("Cannot find table [iLibrary].[BarcodeLen] in DataSet.");
			if (ds.Tables[TABLE_NAME].Rows.Count == 0)
				return cs.ToArray();
			if (ds.Tables[TABLE_NAME].Rows.Count < 1)
				throw new ApplicationException("Table [iLibrary].[BarcodeLen] is empty.");
			foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows) {
				BarcodeLen c = new BarcodeLen();
				c.MapFrom(dr);
				cs.Add(c);
			}
			return cs.ToArray();
		}
		#endregion

		#region "CRUDS Functions"
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, false)]
		public static BarcodeLen Get(Int32 id)
		{
			DataSet ds;
			// With no name, CreateDatabase uses the configured default database, as every method
			// here does.
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[iLibrary].BarcodeLen_SELECT";
			// Enterprise Library discovers the procedure's parameters and assigns the given values
			// to them in order.
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, new object[] { id });
			ds = db.ExecuteDataSet(dbCommand);
			// Zero rows means the id was not found. If the procedure returns more rows, only the
			// first is mapped.
			if ((ds == null || ds.Tables[0].Rows.Count == 0))
                throw new ApplicationException("Could not get BarcodeLen ID:" + id + " from Database.");
			ds.Tables[0].TableName = TABLE_NAME;
			
			BarcodeLen bz = new BarcodeLen();
			bz.MapFrom(ds.Tables[0].Rows[0]);
			return bz;
		}

		/// <summary>
		/// The ExecuteScalar result is discarded, so a generated key is not copied back into this
		/// object.
		/// </summary>
		public void Insert(Int32? id, Int32? length, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[iLibrary].BarcodeLen_INSERT";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, new object[] { id, length });
			if (transaction == null) {
				db.ExecuteScalar(dbCommand);
			} else {
				db.ExecuteScalar(dbCommand, transaction);
			}
		}

		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Insert, true)]
		public void Insert(Int32? id, Int32? length)
		{
			Insert(id, length, null);
		}

		public void Insert(DbTransaction transaction)
		{
			Insert(this.Id, this.Length, transaction);
		}

		public void Insert()
		{
			this.Insert(null);
		}

		public static void Update(Int32? id, Int32? length, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[iLibrary].BarcodeLen_UPDATE";
			// Unlike Insert, this sets parameters by name after discovery, so @id and @length must
			// exist on the procedure; null becomes DBNull.
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand);
			db.DiscoverParameters(dbCommand);
			dbCommand.Parameters["@id"].Value = (object)id ?? System.DBNull.Value;
			dbCommand.Parameters["@length"].Value = (object)length ?? System.DBNull.Value;
			if (transaction == null) {
				db.ExecuteNonQuery(dbCommand);
			} else {
				db.ExecuteNonQuery(dbCommand, transaction);
			}
		}

		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Update, true)]
		public static void Update(Int32? id, Int32? length)
		{
			Update(id, length, null);
		}

		public static void Update(BarcodeLen barcodeLen)
		{
			barcodeLen.Update();
		}

		public static void Update(BarcodeLen barcodeLen, System.Data.Common.DbTransaction transaction)
		{
			barcodeLen.Update(transaction);
		}

		public void Update(DbTransaction transaction)
		{
			DataSet ds;
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[iLibrary].BarcodeLen_UPDATE";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand);
			db.DiscoverParameters(dbCommand);
			// SourceColumn binds each parameter to a row column, so UpdateDataSet takes the values
			// from the row that MapTo builds.
			dbCommand.Parameters["@id"].SourceColumn = "ID";
			dbCommand.Parameters["@length"].SourceColumn = "Length";
			ds = new DataSet();
			this.MapTo(ds);
			// AcceptChanges turns the new row from Added to Unchanged, and SetModified then marks
			// it Modified. This sends the row to the update command rather than to the insert
			// command, which is passed as null.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();
			if (transaction == null) {
				db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
			} else {
				db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
			}
		}

		public void Update()
		{
			this.Update(null);
		}

		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Delete, false)]
		public static void Delete(Int32? id, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[iLibrary].BarcodeLen_DELETE";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, new object[] { id });
			if (transaction != null) {
				db.ExecuteNonQuery(dbCommand, transaction);
			} else {
				db.ExecuteNonQuery(dbCommand);
			}
		}

		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Delete, true)]
		public static void Delete(Int32? id)
		{
			Delete(id, null);
		}

		public void Delete(DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[iLibrary].BarcodeLen_DELETE";
			// This sends the current Id to the same procedure the static Delete uses.
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, new object[] { this.Id });
			if (transaction != null) {
				db.ExecuteNonQuery(dbCommand, transaction);
			} else {
				db.ExecuteNonQuery(dbCommand);
			}
		}

		public void Delete()
		{
			this.Delete(null);
		}
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, false)]
		public static BarcodeLen[] Search(Int32? id, Int32? length)
		{
			DataSet ds;
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[iLibrary].BarcodeLen_SEARCH";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, new object[] { id, length });
			ds = db.ExecuteDataSet(dbCommand);
			// Renaming table 0 lets MapFrom(DataSet) find it. An empty result returns an empty
			// array, where Get would throw.
			ds.Tables[0].TableName = TABLE_NAME;
			
			return MapFrom(ds);
		}

		public static BarcodeLen[] Search(BarcodeLen searchObject)
		{
			// A null searchObject throws NullReferenceException when its properties are read.
			return Search(searchObject.Id, searchObject.Length);
		}

		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, true)]
		public static BarcodeLen[] Search()
		{
			return Search(null, null);
		}
		#endregion
	}
}
