/*
 * Maps one row of a library bibliographic record between a plain object, ADO.NET DataSet rows, and
 * stored procedures in the [iLibrary] schema, using the Enterprise Library Database API. Reads go
 * through Get and Search: the first DataTable of the result is renamed to TABLE_NAME, then MapFrom
 * turns rows into Biblio objects by column name. Writes go through Insert, Update and Delete.
 * These pass values either by position to the stored procedure or, for the instance Update, by
 * binding discovered parameters to columns of a one-row table built by MapTo. Most write methods
 * come in pairs, and the overload without a transaction forwards null to the one that takes it.
 */
using System;
using System.Collections.Generic;
using System.Data;

using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.Library
{
	/// <summary>
	/// This object represents the properities and methods of a Biblio.
	/// </summary>
	[Serializable()]
	[System.ComponentModel.DataObject()]
	public class Biblio
	{
		/// <summary>
		/// Each property below is backed by a private field with no validation. Null strings and
		/// empty Nullable values are sent to and read from the database as DBNull by MapTo and
		/// MapFrom.
		/// </summary>
		private string _bibID;
		/// <summary>
		/// Definition _bibID
		/// </summary>
		public string BibID { 
			get {
				return _bibID;
			}
			set {
				_bibID = value;
			}
		}
		
		private System.Nullable<DateTime> _createDate;
		/// <summary>
		/// Definition _createDate
		/// </summary>
		public System.Nullable<DateTime> CreateDate { 
			get {
				return _createDate;
			}
			set {
				_createDate = value;
			}
		}
		
		private System.Nullable<DateTime> _lastChangeDate;
		/// <summary>
		/// Definition _lastChangeDate
		/// </summary>
		public System.Nullable<DateTime> LastChangeDate { 
			get {
				return _lastChangeDate;
			}
			set {
				_lastChangeDate = value;
			}
		}
		
		private string _lastChangeUserid;
		/// <summary>
		/// Definition _lastChangeUserid
		/// </summary>
		public string LastChangeUserid { 
			get {
				return _lastChangeUserid;
			}
			set {
				_lastChangeUserid = value;
			}
		}
		
		private string _mediaID;
		/// <summary>
		/// Definition _mediaID
		/// </summary>
		public string MediaID { 
			get {
				return _mediaID;
			}
			set {
				_mediaID = value;
			}
		}
		
		private string _collectID;
		/// <summary>
		/// Definition _collectID
		/// </summary>
		public string CollectID { 
			get {
				return _collectID;
			}
			set {
				_collectID = value;
			}
		}
		
		private string _callNmbr1;
		/// <summary>
		/// Definition _callNmbr1
		/// </summary>
		public string CallNmbr1 { 
			get {
				return _callNmbr1;
			}
			set {
				_callNmbr1 = value;
			}
		}
		
		private string _callNmbr2;
		/// <summary>
		/// Definition _callNmbr2
		/// </summary>
		public string CallNmbr2 { 
			get {
				return _callNmbr2;
			}
			set {
				_callNmbr2 = value;
			}
		}
		
		private string _callNmbr3;
		/// <summary>
		/// Definition _callNmbr3
		/// </summary>
		public string CallNmbr3 { 
			get {
				return _callNmbr3;
			}
			set {
				_callNmbr3 = value;
			}
		}
		
		private string _author;
		/// <summary>
		/// Definition _author
		/// </summary>
		public string Author { 
			get {
				return _author;
			}
			set {
				_author = value;
			}
		}
		
		private string _title;
		/// <summary>
		/// Definition _title
		/// </summary>
		public string Title { 
			get {
				return _title;
			}
			set {
				_title = value;
			}
		}
		
		private string _titleRemainder;
		/// <summary>
		/// Definition _titleRemainder
		/// </summary>
		public string TitleRemainder { 
			get {
				return _titleRemainder;
			}
			set {
				_titleRemainder = value;
			}
		}
		
		private string _resStmt;
		/// <summary>
		/// Definition _resStmt
		/// </summary>
		public string ResStmt { 
			get {
				return _resStmt;
			}
			set {
				_resStmt = value;
			}
		}
		
		private string _topic;
		/// <summary>
		/// Definition _topic
		/// </summary>
		public string Topic { 
			get {
				return _topic;
			}
			set {
				_topic = value;
			}
		}
		
		private System.Nullable<bool> _opacFlg;
		/// <summary>
		/// Definition _opacFlg
		/// </summary>
		public System.Nullable<bool> OpacFlg { 
			get {
				return _opacFlg;
			}
			set {
				_opacFlg = value;
			}
		}
		
		/// <summary>
		/// Appends a one-row table of this object's values to ds. Its column names must match both
		/// the SourceColumn names set in the instance Update and the names MapFrom reads. Three of
		/// them differ from the property names: Title_Remainder, Res_Stmt and Opac_flg.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			DataRow dr;
			if (ds == null)
				ds = new DataSet();
			if (ds.Tables["TABLE_NAME"] == null)
				ds.Tables.Add(TABLE_NAME);
			// Columns are added on every call, so the method expects a table that has no Biblio
			// columns yet; the instance Update always passes a fresh DataSet.
			ds.Tables[TABLE_NAME].Columns.Add("BibID", typeof(String));
			ds.Tables[TABLE_NAME].Columns.Add("CreateDate", typeof(DateTime));
			ds.Tables[TABLE_NAME].Columns.Add("LastChangeDate", typeof(DateTime));
			ds.Tables[TABLE_NAME].Columns.Add("LastChangeUserid", typeof(String));
			ds.Tables[TABLE_NAME].Columns.Add("MediaID", typeof(String));
			ds.Tables[TABLE_NAME].Columns.Add("CollectID", typeof(String));
			ds.Tables[TABLE_NAME].Columns.Add("CallNmbr1", typeof(String));
			ds.Tables[TABLE_NAME].Columns.Add("CallNmbr2", typeof(String));
			ds.Tables[TABLE_NAME].Columns.Add("CallNmbr3", typeof(String));
			ds.Tables[TABLE_NAME].Columns.Add("Author", typeof(String));
			ds.Tables[TABLE_NAME].Columns.Add("Title", typeof(String));
			ds.Tables[TABLE_NAME].Columns.Add("Title_Remainder", typeof(String));
			ds.Tables[TABLE_NAME].Columns.Add("Res_Stmt", typeof(String));
			ds.Tables[TABLE_NAME].Columns.Add("Topic", typeof(String));
			ds.Tables[TABLE_NAME].Columns.Add("Opac_flg", typeof(Boolean));
			// The row is created from the table's schema, so it has exactly the fifteen columns
			// added above, in that order.
			dr = ds.Tables[TABLE_NAME].NewRow();
			// Each property is copied with the same rule: a null string or an empty Nullable
			// becomes DBNull, otherwise the value is stored in the typed column.
			if (this.BibID == null)
				dr["BibID"] = System.DBNull.Value;
			else
				dr["BibID"] = this.BibID;
			if (!this.CreateDate.HasValue)
				dr["CreateDate"] = System.DBNull.Value;
			else
				dr["CreateDate"] = this.CreateDate;
			if (!this.LastChangeDate.HasValue)
				dr["LastChangeDate"] = System.DBNull.Value;
			else
				dr["LastChangeDate"] = this.LastChangeDate;
			if (this.LastChangeUserid == null)
				dr["LastChangeUserid"] = System.DBNull.Value;
			else
				dr["LastChangeUserid"] = this.LastChangeUserid;
			if (this.MediaID == null)
				dr["MediaID"] = System.DBNull.Value;
			else
				dr["MediaID"] = this.MediaID;
			if (this.CollectID == null)
				dr["CollectID"] = System.DBNull.Value;
			else
				dr["CollectID"] = this.CollectID;
			if (this.CallNmbr1 == null)
				dr["CallNmbr1"] = System.DBNull.Value;
			else
				dr["CallNmbr1"] = this.CallNmbr1;
			if (this.CallNmbr2 == null)
				dr["CallNmbr2"] = System.DBNull.Value;
			else
				dr["CallNmbr2"] = this.CallNmbr2;
			if (this.CallNmbr3 == null)
				dr["CallNmbr3"] = System.DBNull.Value;
			else
				dr["CallNmbr3"] = this.CallNmbr3;
			if (this.Author == null)
				dr["Author"] = System.DBNull.Value;
			else
				dr["Author"] = this.Author;
			if (this.Title == null)
				dr["Title"] = System.DBNull.Value;
			else
				dr["Title"] = this.Title;
			if (this.TitleRemainder == null)
				dr["Title_Remainder"] = System.DBNull.Value;
			else
				dr["Title_Remainder"] = this.TitleRemainder;
			if (this.ResStmt == null)
				dr["Res_Stmt"] = System.DBNull.Value;
			else
				dr["Res_Stmt"] = this.ResStmt;
			if (this.Topic == null)
				dr["Topic"] = System.DBNull.Value;
			else
				dr["Topic"] = this.Topic;
			if (!this.OpacFlg.HasValue)
				dr["Opac_flg"] = System.DBNull.Value;
			else
				dr["Opac_flg"] = this.OpacFlg;
			// Adding the row leaves it in the Added state. The instance Update relies on this and
			// changes the state before handing the table to the adapter.
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}
		
		/// <summary>
		/// Fills this object from one row by column name. A row missing any of the fifteen columns
		/// makes the DataRow indexer throw, so the row must come from a result shaped like the
		/// Biblio_SELECT or Biblio_SEARCH output.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
			// DBNull maps back to null. Other values go through Convert, so a string column
			// holding a number still yields its text form.
			if (dr["BibID"] == System.DBNull.Value)
				this.BibID = null;
			else
				this.BibID = System.Convert.ToString(dr["BibID"]);
			if (dr["CreateDate"] == System.DBNull.Value)
				this.CreateDate = null;
			else
				this.CreateDate = System.Convert.ToDateTime(dr["CreateDate"]);
			if (dr["LastChangeDate"] == System.DBNull.Value)
				this.LastChangeDate = null;
			else
				this.LastChangeDate = System.Convert.ToDateTime(dr["LastChangeDate"]);
			if (dr["LastChangeUserid"] == System.DBNull.Value)
				this.LastChangeUserid = null;
			else
				this.LastChangeUserid = System.Convert.ToString(dr["LastChangeUserid"]);
			if (dr["MediaID"] == System.DBNull.Value)
				this.MediaID = null;
			else
				this.MediaID = System.Convert.ToString(dr["MediaID"]);
			if (dr["CollectID"] == System.DBNull.Value)
				this.CollectID = null;
			else
				this.CollectID = System.Convert.ToString(dr["CollectID"]);
			if (dr["CallNmbr1"] == System.DBNull.Value)
				this.CallNmbr1 = null;
			else
				this.CallNmbr1 = System.Convert.ToString(dr["CallNmbr1"]);
			if (dr["CallNmbr2"] == System.DBNull.Value)
				this.CallNmbr2 = null;
			else
				this.CallNmbr2 = System.Convert.ToString(dr["CallNmbr2"]);
			if (dr["CallNmbr3"] == System.DBNull.Value)
				this.CallNmbr3 = null;
			else
				this.CallNmbr3 = System.Convert.ToString(dr["CallNmbr3"]);
			if (dr["Author"] == System.DBNull.Value)
				this.Author = null;
			else
				this.Author = System.Convert.ToString(dr["Author"]);
			if (dr["Title"] == System.DBNull.Value)
				this.Title = null;
			else
				this.Title = System.Convert.ToString(dr["Title"]);
			if (dr["Title_Remainder"] == System.DBNull.Value)
				this.TitleRemainder = null;
			else
				this.TitleRemainder = System.Convert.ToString(dr["Title_Remainder"]);
			if (dr["Res_Stmt"] == System.DBNull.Value)
				this.ResStmt = null;
			else
				this.ResStmt = System.Convert.ToString(dr["Res_Stmt"]);
			if (dr["Topic"] == System.DBNull.Value)
				this.Topic = null;
			else
				this.Topic = System.Convert.ToString(dr["Topic"]);
			// Convert.ToBoolean accepts a bool, or a numeric value where zero is false and any
			// other number is true. Other types such as arbitrary strings can throw.
			if (dr["Opac_flg"] == System.DBNull.Value)
				this.OpacFlg = null;
			else
				this.OpacFlg = System.Convert.ToBoolean(dr["Opac_flg"]);
		}
		
		/// <summary>
		/// Turns every row of the TABLE_NAME table into a new Biblio, in row order. Callers must
		/// first rename the result table to TABLE_NAME, as Search does.
		/// </summary>
		public static Biblio[] MapFrom(DataSet ds)
		{
			List<Biblio> p = new List<Biblio>();
			DataRow dr;
			Biblio item;
			if (ds == null)
				throw new System.ApplicationException("Cannot map to dataset null.");
			// A table with zero rows returns an empty array. A search with no matches therefore
			// gives a zero-length result rather than an exception.
			if (ds.Tables[TABLE_NAME].Rows.Count == 0)
				return p.ToArray();
			if (ds.Tables[TABLE_NAME] == null)
				throw new System.ApplicationException("Cannot find table [iLibrary].[Biblio] in DataSet.");
			if (ds.Tables[TABLE_NAME].Rows.Count < 1)
				throw new System.ApplicationException("Table [iLibrary].[Biblio] is empty.");
			// Each row gets its own Biblio instance, filled through the protected instance
			// MapFrom, so the returned objects share no state.
			foreach (DataRow tempLoopVar_dr in ds.Tables[TABLE_NAME].Rows) {
				dr = tempLoopVar_dr;
				item = new Biblio();
				item.MapFrom(dr);
				p.Add(item);
			}
			return p.ToArray();
		}
		
		/// <summary>
		/// Marked for the component-model data designer as a select method that is not the default
		/// one.
		/// </summary>
		[System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Select, false)]
		public static Biblio Get(string bibID)
		{
			DataSet ds;
			Database db;
			string sql;
			System.Data.Common.DbCommand dbCommand;
			Biblio result;
			result = new Biblio();
			// CreateDatabase with no name uses the default database from the Enterprise Library
			// configuration.
			db = DatabaseFactory.CreateDatabase();
			sql = "[iLibrary].Biblio_SELECT";
			// Supplying parameter values makes Enterprise Library discover the procedure's
			// parameters and assign the values in order, so bibID fills the first parameter.
			dbCommand = db.GetStoredProcCommand(sql, new object[] {bibID});
			ds = db.ExecuteDataSet(dbCommand);
			// An empty result is an error here rather than a null return, so callers of Get must
			// expect an ApplicationException for an unknown ID. Only the first row is used if the
			// procedure returns several.
			if (ds == null || ds.Tables[0].Rows.Count == 0)
				throw new System.ApplicationException("Could not get Biblio ID:" + bibID.ToString() + " from Database.");
			ds.Tables[0].TableName = TABLE_NAME;
			result.MapFrom(ds.Tables[0].Rows[0]);
			return result;
		}
		
		/// <summary>
		/// This method inserts a new record into the Biblio table.
		/// </summary>
		public void Insert(string bibID, System.Nullable<DateTime> createDate, System.Nullable<DateTime> lastChangeDate, string lastChangeUserid, string mediaID, string collectID, string callNmbr1, string callNmbr2, string callNmbr3, string author, string title, string titleRemainder, string resStmt, string topic, System.Nullable<bool> opacFlg, System.Data.Common.DbTransaction transaction)
		{
			// Sends the arguments positionally. Their order must match the parameter order of
			// Biblio_INSERT, and reordering this array silently stores values in the wrong
			// columns. The method reads none of this object's properties.
			Database db = DatabaseFactory.CreateDatabase();
			string sql = "[iLibrary].Biblio_INSERT";
			System.Data.Common.DbCommand dbCommand = db.GetStoredProcCommand(sql, new object[] {bibID, createDate, lastChangeDate, lastChangeUserid, mediaID, collectID, callNmbr1, callNmbr2, callNmbr3, author, title, titleRemainder, resStmt, topic, opacFlg});
			// ExecuteScalar's return value is discarded. Passing a transaction runs the insert
			// inside it, so it commits or rolls back with the caller's other work.
			if (transaction == null)
				db.ExecuteScalar(dbCommand);
			else
				db.ExecuteScalar(dbCommand, transaction);
		}
		
		/// <summary>
		/// This overload is marked as the default insert method for the data designer. It always
		/// runs outside a transaction.
		/// </summary>
		[System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Insert, true)]
		public void Insert(string bibID, System.Nullable<DateTime> createDate, System.Nullable<DateTime> lastChangeDate, string lastChangeUserid, string mediaID, string collectID, string callNmbr1, string callNmbr2, string callNmbr3, string author, string title, string titleRemainder, string resStmt, string topic, System.Nullable<bool> opacFlg)
		{
			Insert(bibID, createDate, lastChangeDate, lastChangeUserid, mediaID, collectID, callNmbr1, callNmbr2, callNmbr3, author, title, titleRemainder, resStmt, topic, opacFlg, null);
		}
		
		public void Insert(System.Data.Common.DbTransaction transaction)
		{
			// Copies this object's current property values, in the same order as the parameters of
			// the full Insert.
			Insert(this.BibID, this.CreateDate, this.LastChangeDate, this.LastChangeUserid, this.MediaID, this.CollectID, this.CallNmbr1, this.CallNmbr2, this.CallNmbr3, this.Author, this.Title, this.TitleRemainder, this.ResStmt, this.Topic, this.OpacFlg, transaction);
		}
		
		/// <summary>
		/// This method inserts a new record into the Biblio table.
		/// </summary>
		public void Insert()
		{
			// The parameterless overload inserts outside any transaction.
			Insert(null);
		}
		
		/// <summary>
		/// This method updates the Biblio table.
		/// </summary>
		public static void Update(string bibID, System.Nullable<DateTime> createDate, System.Nullable<DateTime> lastChangeDate, string lastChangeUserid, string mediaID, string collectID, string callNmbr1, string callNmbr2, string callNmbr3, string author, string title, string titleRemainder, string resStmt, string topic, System.Nullable<bool> opacFlg, System.Data.Common.DbTransaction transaction)
		{
			// Parameters are discovered from the database and then set by name. Each name below
			// must exist on Biblio_UPDATE, or the parameter indexer throws before anything runs.
			Database db = DatabaseFactory.CreateDatabase();
			string sql = "[iLibrary].Biblio_UPDATE";
			System.Data.Common.DbCommand dbCommand = db.GetStoredProcCommand(sql);
			db.DiscoverParameters(dbCommand);
			// A null argument is sent as DBNull, matching the DBNull that the instance Update
			// sends through MapTo.
			dbCommand.Parameters["@bibID"].Value = (object)bibID ?? System.DBNull.Value;
			// Boxing an empty Nullable gives null, so the ?? fallback also applies to the date and
			// bool parameters; for example, a createDate with no value is sent as DBNull.
			dbCommand.Parameters["@createDate"].Value = (object)createDate ?? System.DBNull.Value;
			dbCommand.Parameters["@lastChangeDate"].Value = (object)lastChangeDate ?? System.DBNull.Value;
			dbCommand.Parameters["@lastChangeUserid"].Value = (object)lastChangeUserid ?? System.DBNull.Value;
			dbCommand.Parameters["@mediaID"].Value = (object)mediaID ?? System.DBNull.Value;
			dbCommand.Parameters["@collectID"].Value = (object)collectID ?? System.DBNull.Value;
			dbCommand.Parameters["@callNmbr1"].Value = (object)callNmbr1 ?? System.DBNull.Value;
			dbCommand.Parameters["@callNmbr2"].Value = (object)callNmbr2 ?? System.DBNull.Value;
			dbCommand.Parameters["@callNmbr3"].Value = (object)callNmbr3 ?? System.DBNull.Value;
			dbCommand.Parameters["@author"].Value = (object)author ?? System.DBNull.Value;
			dbCommand.Parameters["@title"].Value = (object)title ?? System.DBNull.Value;
			dbCommand.Parameters["@titleRemainder"].Value = (object)titleRemainder ?? System.DBNull.Value;
			dbCommand.Parameters["@resStmt"].Value = (object)resStmt ?? System.DBNull.Value;
			dbCommand.Parameters["@topic"].Value = (object)topic ?? System.DBNull.Value;
			dbCommand.Parameters["@opacFlg"].Value = (object)opacFlg ?? System.DBNull.Value;
			// ExecuteNonQuery is used here, while the instance Update runs through UpdateDataSet.
			// Both paths call the same stored procedure.
			if (transaction == null)
				db.ExecuteNonQuery(dbCommand);
			else
				db.ExecuteNonQuery(dbCommand, transaction);
		}
		
		/// <summary>
		/// This overload is marked as the default update method for the data designer. It passes a
		/// null transaction.
		/// </summary>
		[System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Update, true)]
		public static void Update(string bibID, System.Nullable<DateTime> createDate, System.Nullable<DateTime> lastChangeDate, string lastChangeUserid, string mediaID, string collectID, string callNmbr1, string callNmbr2, string callNmbr3, string author, string title, string titleRemainder, string resStmt, string topic, System.Nullable<bool> opacFlg)
		{
			Update(bibID, createDate, lastChangeDate, lastChangeUserid, mediaID, collectID, callNmbr1, callNmbr2, callNmbr3, author, title, titleRemainder, resStmt, topic, opacFlg, null);
		}
		
		/// <summary>
		/// Delegates to the instance method, so a null biblio throws NullReferenceException.
		/// </summary>
		public static void Update(Biblio biblio)
		{
			biblio.Update();
		}
		
		public static void Update(Biblio biblio, System.Data.Common.DbTransaction transaction)
		{
			biblio.Update(transaction);
		}
		
		/// <summary>
		/// Updates through a DataAdapter instead of direct parameter values. Each discovered
		/// parameter is bound by SourceColumn to a column of the one-row table that MapTo builds,
		/// and the adapter copies the row's values into the parameters.
		/// </summary>
		public void Update(System.Data.Common.DbTransaction transaction)
		{
			DataSet ds;
			Database db = DatabaseFactory.CreateDatabase();
			string sql = "[iLibrary].Biblio_UPDATE";
			System.Data.Common.DbCommand dbCommand = db.GetStoredProcCommand(sql);
			db.DiscoverParameters(dbCommand);
			// Each SourceColumn string must equal a column name added in MapTo. A mismatch would
			// leave that parameter without a value from the row.
			dbCommand.Parameters["@bibID"].SourceColumn = "BibID";
			dbCommand.Parameters["@createDate"].SourceColumn = "CreateDate";
			dbCommand.Parameters["@lastChangeDate"].SourceColumn = "LastChangeDate";
			dbCommand.Parameters["@lastChangeUserid"].SourceColumn = "LastChangeUserid";
			dbCommand.Parameters["@mediaID"].SourceColumn = "MediaID";
			dbCommand.Parameters["@collectID"].SourceColumn = "CollectID";
			dbCommand.Parameters["@callNmbr1"].SourceColumn = "CallNmbr1";
			dbCommand.Parameters["@callNmbr2"].SourceColumn = "CallNmbr2";
			dbCommand.Parameters["@callNmbr3"].SourceColumn = "CallNmbr3";
			dbCommand.Parameters["@author"].SourceColumn = "Author";
			dbCommand.Parameters["@title"].SourceColumn = "Title";
			dbCommand.Parameters["@titleRemainder"].SourceColumn = "Title_Remainder";
			dbCommand.Parameters["@resStmt"].SourceColumn = "Res_Stmt";
			dbCommand.Parameters["@topic"].SourceColumn = "Topic";
			dbCommand.Parameters["@opacFlg"].SourceColumn = "Opac_flg";
			ds = new DataSet();
			// The DataSet is new, so the table MapTo adds is the only one, and Tables[0] below
			// refers to it.
			MapTo(ds);
			// AcceptChanges moves the Added row to Unchanged, and SetModified then marks it
			// Modified. The adapter then routes the row to the update command. Left as Added, it
			// would go to the insert command, which is null here.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();
			// Without a transaction, UpdateBehavior.Standard is used. With one, the adapter runs
			// the update inside the caller's transaction.
			if (transaction == null)
				db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
			else
				db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
		}
		
		/// <summary>
		/// This method updates the Biblio.
		/// </summary>
		public void Update()
		{
			// The cast picks the transaction overload rather than the static Update(Biblio),
			// because a bare null would match both.
			Update((System.Data.Common.DbTransaction) null);
		}
		
		/// <summary>
		/// This method deletes a record from the Biblio
		/// </summary>
		[System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Delete, false)]
		public static void Delete(string bibID, System.Data.Common.DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sql = "[iLibrary].Biblio_DELETE";
			System.Data.Common.DbCommand dbCommand = db.GetStoredProcCommand(sql, new object[] {bibID});
			if (transaction != null)
				db.ExecuteNonQuery(dbCommand, transaction);
			else
				db.ExecuteNonQuery(dbCommand);
		}
		
		/// <summary>
		/// This overload is marked as the default delete method for the data designer. It runs
		/// outside a transaction.
		/// </summary>
		[System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Delete, true)]
		public static void Delete(string bibID)
		{
			Delete(bibID, null);
		}
		
		/// <summary>
		/// This method deletes a record from the Biblio
		/// </summary>
		public void Delete(System.Data.Common.DbTransaction transaction)
		{
			// Identical to the static Delete but keys on this object's BibID, so only BibID needs
			// to be set before calling it.
			Database db = DatabaseFactory.CreateDatabase();
			string sql = "[iLibrary].Biblio_DELETE";
			System.Data.Common.DbCommand dbCommand = db.GetStoredProcCommand(sql, new object[] {this.BibID});
			if (transaction != null)
				db.ExecuteNonQuery(dbCommand, transaction);
			else
				db.ExecuteNonQuery(dbCommand);
		}
		
		/// <summary>
		/// This method deletes a record from the Biblio
		/// </summary>
		public void Delete()
		{
			// The cast selects the instance transaction overload over the static Delete(string),
			// which a bare null could also match.
			Delete((System.Data.Common.DbTransaction) null);
		}
		
		/// <summary>
		/// All fifteen criteria go positionally to Biblio_SEARCH in the same order as Insert. How
		/// null criteria are treated is decided by the procedure.
		/// </summary>
		[System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Select, false)]
		public static Biblio[] Search(string bibID, System.Nullable<DateTime> createDate, System.Nullable<DateTime> lastChangeDate, string lastChangeUserid, string mediaID, string collectID, string callNmbr1, string callNmbr2, string callNmbr3, string author, string title, string titleRemainder, string resStmt, string topic, System.Nullable<bool> opacFlg)
		{
			DataSet ds;
			Database db = DatabaseFactory.CreateDatabase();
			string sql = "[iLibrary].Biblio_SEARCH";
			System.Data.Common.DbCommand dbCommand = db.GetStoredProcCommand(sql, new object[] {bibID, createDate, lastChangeDate, lastChangeUserid, mediaID, collectID, callNmbr1, callNmbr2, callNmbr3, author, title, titleRemainder, resStmt, topic, opacFlg});
			ds = db.ExecuteDataSet(dbCommand);
			// Renaming the first result table is required, because MapFrom(DataSet) looks the
			// table up by TABLE_NAME.
			ds.Tables[0].TableName = TABLE_NAME;
			return MapFrom(ds);
		}
		
		/// <summary>
		/// Uses a Biblio as a query-by-example object. Its null properties become null criteria,
		/// and a null searchObject throws NullReferenceException.
		/// </summary>
		public static Biblio[] Search(Biblio searchObject)
		{
			return Search(searchObject.BibID, searchObject.CreateDate, searchObject.LastChangeDate, searchObject.LastChangeUserid, searchObject.MediaID, searchObject.CollectID, searchObject.CallNmbr1, searchObject.CallNmbr2, searchObject.CallNmbr3, searchObject.Author, searchObject.Title, searchObject.TitleRemainder, searchObject.ResStmt, searchObject.Topic, searchObject.OpacFlg);
		}
		
		/// <summary>
		/// Returns all rows from the Biblio table that match the criteria 'AND'.
		/// </summary>
		[System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Select, true)]
		public static Biblio[] Search()
		{
			return Search(null, null, null, null, null, null, null, null, null, null, null, null, null, null, null);
		}
		
		/// <summary>
		/// Used only as the in-memory DataTable name shared by MapTo, MapFrom, Get, Search and the
		/// instance Update.
		/// </summary>
		private static readonly string TABLE_NAME = "[iLibrary].[Biblio]";
	}
}
