using System;
using System.Data;
using System.Data.Common;
using System.Collections.Generic;
using System.ComponentModel;
using Microsoft.Practices.EnterpriseLibrary.Data;
namespace VelveRia.Classes.Data.Library {
	/// <summary>
	/// Object representation of the <code>[iLibrary].[MarcSubTag]</code> table.
	/// </summary>
	[Serializable]
	[DataObject]
	public class MarcSubTag {
		/// <summary>
		/// This is the DataTable name used when building and reading DataSets. MapTo, MapFrom and
		/// UpdateDataSet all look the table up by it.
		/// </summary>
		private static readonly string TABLE_NAME = "[iLibrary].[MarcSubTag]";  // Table name
		
		#region Member Variables
		private Nullable<int> _tag;
		private string _subField;
		private string _description;
		private Nullable<bool> _repeatFlg;

		public Nullable<int> Tag {
			get { return _tag; }
			set { _tag = value; }
		}
		public string SubField {
			get { return _subField; }
			set { _subField = value; }
		}
		public string Description {
			get { return _description; }
			set { _description = value; }
		}
		public Nullable<bool> RepeatFlg {
			get { return _repeatFlg; }
			set { _repeatFlg = value; }
		}
		#endregion
		
		#region Mapping Methods
		/// <summary>
		/// Maps the contents of this object to the supplied DataSet. Usually used when persisting data to the database.
		/// </summary>
		/// <param name="ds">DataSet to map data to</param>
		protected void MapTo(DataSet ds) {
			DataRow dr;
			
			// auto-create a DataSet, if needed, for those who like to call this method directly
			if (ds == null)
				ds = new DataSet();
			// auto-create table [iLibrary].MarcSubTag for those who like to call this method directly
			if (ds.Tables["TABLE_NAME"] == null)
				ds.Tables.Add(TABLE_NAME);
			
			// add columns for those who like to call this method directly
			ds.Tables[TABLE_NAME].Columns.Add("Tag", typeof(int));
			ds.Tables[TABLE_NAME].Columns.Add("SubField", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Description", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Repeat_flg", typeof(bool));
			
			// NewRow only creates a row with this table's columns. The row is not part of the
			// table until Rows.Add below.
			dr = ds.Tables[TABLE_NAME].NewRow();  // this will add a new row to the [iLibrary].[MarcSubTag] table

			if (!Tag.HasValue)
				dr["Tag"] = DBNull.Value;
			else
				dr["Tag"] = Tag;
			if (SubField == null)
				dr["SubField"] = DBNull.Value;
			else
				dr["SubField"] = SubField;
			if (Description == null)
				dr["Description"] = DBNull.Value;
			else
				dr["Description"] = Description;
			if (!RepeatFlg.HasValue)
				dr["Repeat_flg"] = DBNull.Value;
			else
				dr["Repeat_flg"] = RepeatFlg;

			ds.Tables[TABLE_NAME].Rows.Add(dr);  // explicitly add the row to the table
		}
		/// <summary>
		/// Maps the contents of a DataRow to this object. Usually used when selecting data from the database.
		/// </summary>
		/// <param name="dr">Copy data from this DataRow</param>
		protected void MapFrom(DataRow dr) {
			// DBNull becomes null on the nullable property. Convert accepts any numeric column
			// type, but a value outside the int range throws an OverflowException.
			if (dr["Tag"] == DBNull.Value)
				Tag = default(Nullable<int>);
			else
				Tag = Convert.ToInt32(dr["Tag"]);
			if (dr["SubField"] == DBNull.Value)
				SubField = null;
			else
				SubField = Convert.ToString(dr["SubField"]);
			if (dr["Description"] == DBNull.Value)
				Description = null;
			else
				Description = Convert.ToString(dr["Description"]);
			if (dr["Repeat_flg"] == DBNull.Value)
				RepeatFlg = default(Nullable<bool>);
			else
				RepeatFlg = Convert.ToBoolean(dr["Repeat_flg"]);
		}
		/// <summary>
		/// Maps a DataSet to an array of MarcSubTag. An exception will be thrown from this method if ds is null.
		/// </summary>
		/// <param name="ds">DataSet containing only the rows from table [iLibrary].[MarcSubTag].</param>
		public static MarcSubTag[] MapFrom(DataSet ds) {
			// Rows are returned in the order the DataSet holds them, one object per row.
			List<MarcSubTag> toReturn = new List<MarcSubTag>();
			DataRow dr;
			MarcSubTag marcSubTag;

			// ensure the DataSet is not null; if it is, throw an ApplicationException instead of a NullReferenceException
			if (ds == null)
				throw new ApplicationException("Cannot map to dataset null.");
			if (ds.Tables[TABLE_NAME].Rows.Count == 0)
				return toReturn.ToArray();
			if (ds.Tables[TABLE_NAME] == null)
				throw new ApplicationException("Cannot find table [iLibrary].[MarcSubTag] in DataSet.");
			if (ds.Tables[TABLE_NAME].Rows.Count < 1)
				throw new ApplicationException("Table [iLibrary].[MarcSubTag] is empty.");

			foreach (DataRow dr1 in ds.Tables[TABLE_NAME].Rows) {
				dr = dr1;  // copy the DataRow to access it "outside" the foreach loop

				marcSubTag = new MarcSubTag();
				marcSubTag.MapFrom(dr);
				
				toReturn.Add(marcSubTag);
			}

			return toReturn.ToArray();
		}
		#endregion
		
		#region Single-Row Methods [Get]

		/// <summary>
		/// Gets an instance of MarcSubTag from the database.
		/// </summary>
		/// <param name="tag">_tag</param>
		/// <param name="subField">_subField</param>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static MarcSubTag Get(int tag, string subField) {
			MarcSubTag marcSubTag = new MarcSubTag();
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[iLibrary].MarcSubTag_SELECT";
			// Enterprise Library assigns these values to the procedure's parameters by position.
			// The argument order must follow the procedure's parameter order.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, tag, subField);
 
			DataSet ds = database.ExecuteDataSet(dbCommand);

			// Only the first row is mapped. If no row comes back, an ApplicationException is
			// raised instead of returning null.
			if (ds == null || ds.Tables[0].Rows.Count == 0)
				throw new ApplicationException("Could not get MarcSubTag ID:" + tag.ToString() + subField.ToString() + " from Database.");

			ds.Tables[0].TableName = TABLE_NAME;  // name the table

            marcSubTag.MapFrom(ds.Tables[0].Rows[0]);

            return marcSubTag;
		}
		#endregion
		#region Single-Row Methods [Insert]
		/// <summary>
		/// Saves this instance of MarcSubTag to the database.
		/// </summary>
		/// <param name="tag">_tag</param>
		/// <param name="subField">_subField</param>
		/// <param name="description">_description</param>
		/// <param name="repeatFlg">_repeatFlg</param>
		/// <param name="transaction">A valid DbTransaction, or null if this method is not to be part of a transaction</param>
		public void Insert(Nullable<int> tag, string subField, string description, Nullable<bool> repeatFlg, DbTransaction transaction) {
			// With no name given, the factory uses the default database from configuration. Every
			// method here opens its own Database this way.
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[iLibrary].MarcSubTag_INSERT";
			// The arguments are sent, not this object's properties, and the properties are not
			// changed. The scalar result is discarded.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, tag, subField, description, repeatFlg);

			// With a transaction, the command runs on that transaction's connection. Commit and
			// rollback stay with the caller.
			if (transaction == null)
				database.ExecuteScalar(dbCommand);
			else
				database.ExecuteScalar(dbCommand, transaction);
		}
		/// <summary>
		/// Saves this instance of MarcSubTag to the database.
		/// </summary>
		/// <param name="tag">_tag</param>
		/// <param name="subField">_subField</param>
		/// <param name="description">_description</param>
		/// <param name="repeatFlg">_repeatFlg</param>
		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(Nullable<int> tag, string subField, string description, Nullable<bool> repeatFlg) {
			Insert(tag, subField, description, repeatFlg, null);
		}
		/// <summary>
		/// Inserts this instance of MarcSubTag into the database.
		/// </summary>
		/// <param name="transaction">A valid DbTransaction, or null if this method is not to be part of a transaction</param>
		public void Insert(DbTransaction transaction) {
			Insert(Tag, SubField, Description, RepeatFlg, transaction);
		}
		/// <summary>
		/// Inserts this instance of MarcSubTag into the database.
		/// </summary>
		public void Insert() {
			Insert(null);
		}
		#endregion
		#region Single-Row Methods [Update]
		/// <summary>
		/// Updates the values for this instance of MarcSubTag in the database using the supplied parameters.
		/// </summary>
		/// <param name="tag">_tag</param>
		/// <param name="subField">_subField</param>
		/// <param name="description">_description</param>
		/// <param name="repeatFlg">_repeatFlg</param>
		/// <param name="transaction">An valid DbTransaction, or null if this method is not to be part of a transaction</param>
		public static void Update(Nullable<int> tag, string subField, string description, Nullable<bool> repeatFlg, DbTransaction transaction) {
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[iLibrary].MarcSubTag_UPDATE";
			// This static form sets the parameter values directly. The instance Update below goes
			// through a DataSet and UpdateDataSet instead.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);

			// This fills the command with the procedure's own parameters, so values can be set by
			// name. The names below must match the procedure's parameter names.
			database.DiscoverParameters(dbCommand);

			// A null Nullable boxes to null, so a missing value is sent to the parameter as
			// DBNull.Value.
			dbCommand.Parameters["@tag"].Value = (object)tag ?? DBNull.Value;
			dbCommand.Parameters["@subField"].Value = (object)subField ?? DBNull.Value;
			dbCommand.Parameters["@description"].Value = (object)description ?? DBNull.Value;
			dbCommand.Parameters["@repeatFlg"].Value = (object)repeatFlg ?? DBNull.Value;

			if (transaction == null)
				database.ExecuteNonQuery(dbCommand);
			else
				database.ExecuteNonQuery(dbCommand, transaction);
		}
		/// <summary>
		/// Updates the values for this instance of MarcSubTag in the database using the supplied parameters.
		/// </summary>
		/// <param name="tag">_tag</param>
		/// <param name="subField">_subField</param>
		/// <param name="description">_description</param>
		/// <param name="repeatFlg">_repeatFlg</param>
		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(Nullable<int> tag, string subField, string description, Nullable<bool> repeatFlg) {
			Update(tag, subField, description, repeatFlg, null);
		}
		/// <summary>
		/// Updates the values for this instance of MarcSubTag in the database.
        /// </summary>
        /// <param name="marcSubTag">An instance of MarcSubTag</param>
		public static void Update(MarcSubTag marcSubTag) {
			// A null marcSubTag throws a NullReferenceException here.
			marcSubTag.Update();
	    }
		/// <summary>
		/// Updates the values for this instance of MarcSubTag in the database.
        /// </summary>
        /// <param name="marcSubTag">An instance of MarcSubTag</param>
		/// <param name="transaction">An valid DbTransaction, or null if this method is not to be part of a transaction</param>
		public static void Update(MarcSubTag marcSubTag, DbTransaction transaction) {
			marcSubTag.Update(transaction);
		}
		/// <summary>
		/// Updates the values for this instance of MarcSubTag in the database.
		/// </summary>
		/// <param name="transaction">An valid DbTransaction, or null if this method is not to be part of a transaction</param>
		public void Update(DbTransaction transaction) {
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[iLibrary].MarcSubTag_UPDATE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
 
			database.DiscoverParameters(dbCommand);

			// configure DbCommand
			dbCommand.Parameters["@tag"].SourceColumn = "Tag";
			dbCommand.Parameters["@subField"].SourceColumn = "SubField";
			dbCommand.Parameters["@description"].SourceColumn = "Description";
			dbCommand.Parameters["@repeatFlg"].SourceColumn = "Repeat_flg";
			
			// always mark row as modified before generating DataSet to 
			//   prevent from not mapping old values into parameters
			DataSet ds = new DataSet();
			MapTo(ds);
			ds.AcceptChanges();
			// AcceptChanges leaves the row Unchanged, so the adapter would skip it. SetModified
			// makes the adapter run the update command for it. Without AcceptChanges the row stays
			// Added, and the adapter would look for the insert command, which is passed as null.
			ds.Tables[0].Rows[0].SetModified();

			// execute the stored procedure
			if (transaction == null)
				database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
			else
				database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
		}
		/// <summary>
		/// Updates the values for this instance of MarcSubTag in the database.
		/// </summary>
		public void Update() {
			// The cast is needed because a plain null would match both Update(DbTransaction) and
			// the static Update(MarcSubTag).
			Update((DbTransaction)null);
		}
		#endregion
		#region Single-Row Methods [Delete]

		/// <summary>
		/// Deletes an instance of MarcSubTag from the database that matches the supplied ID.
		/// </summary>
		/// <param name="tag">_tag</param>
		/// <param name="subField">_subField</param>
		/// <param name="transaction">A valid DbTransaction, or null if this method is not to be part of a transaction</param>
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(Nullable<int> tag, string subField, DbTransaction transaction) {
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[iLibrary].MarcSubTag_DELETE";
			// The delete is keyed only by tag and subfield. Description and repeat flag play no
			// part.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, tag, subField);
 
			if (transaction != null) {
				database.ExecuteNonQuery(dbCommand, transaction);
			} else {
				database.ExecuteNonQuery(dbCommand);
			}
		}
		/// <summary>
		/// Deletes an instance of MarcSubTag from the database that matches the supplied ID.
		/// </summary>
		/// <param name="tag">_tag</param>
		/// <param name="subField">_subField</param>
		[DataObjectMethod(DataObjectMethodType.Delete, true)]
		public static void Delete(Nullable<int> tag, string subField) {
			Delete(tag, subField, null);
		}
		/// <summary>
		/// Deletes this instance of MarcSubTag from the database.
		/// </summary>
		/// <param name="transaction">A valid DbTransaction, or null if this method is not to be part of a transaction</param>
		public void Delete(DbTransaction transaction) {
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[iLibrary].MarcSubTag_DELETE";
			// This uses the current Tag and SubField of this object, so they must identify the
			// stored row.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, Tag, SubField);
 
			if (transaction != null) {
				database.ExecuteNonQuery(dbCommand, transaction);
			} else {
				database.ExecuteNonQuery(dbCommand);
			}
		}
		/// <summary>
		/// Deletes this instance of MarcSubTag from the database.
		/// </summary>
		public void Delete() {
			Delete(null);
		}
		#endregion
		
		#region Multi-Row Methods [Search]
		/// <summary>
		/// Searches the database for instances of MarcSubTag using the supplied parameters and returns the results in an array.
		/// </summary>
		/// <param name="tag">_tag</param>
		/// <param name="subField">_subField</param>
		/// <param name="description">_description</param>
		/// <param name="repeatFlg">_repeatFlg</param>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static MarcSubTag[] Search(Nullable<int> tag, string subField, string description, Nullable<bool> repeatFlg) {
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[iLibrary].MarcSubTag_SEARCH";
			// Null criteria are passed through unchanged. How they filter is decided by the search
			// procedure.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, tag, subField, description, repeatFlg);
 
			DataSet ds = database.ExecuteDataSet(dbCommand);
            // MapFrom(DataSet) looks the table up by TABLE_NAME, so the first result table must
            // carry that name before mapping.
            ds.Tables[0].TableName = TABLE_NAME;

			return MapFrom(ds);
		}
		/// <summary>
		/// Searches the database for instances of MarcSubTag using the supplied MarcSubTag object as search parameters and returns the results in an array.
		/// </summary>
		/// <param name="searchObject">MarcSubTag instance to use as search parameters</param>
		public static MarcSubTag[] Search(MarcSubTag searchObject) {
			// A null searchObject throws a NullReferenceException here.
			return Search(searchObject.Tag, searchObject.SubField, searchObject.Description, searchObject.RepeatFlg);
		}
		/// <summary>
		/// Searches the database for all instances of MarcSubTag and returns the results in an array.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static MarcSubTag[] Search() {
			// Passes null for every criterion, which this class treats as a search for all
			// definitions.
			return Search(null, null, null, null);
		}
		#endregion
	}
}
