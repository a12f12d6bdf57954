/*
 * Maps rows of the language table to Language objects and back, and runs the language stored
 * procedures for select, insert, update, delete and search through the default Enterprise Library
 * Database. The property LanguageProperty corresponds to the column Language and the parameter
 * @language. Reads rename the first result table to TABLE_NAME and map its rows. The instance
 * Update builds a one-row DataSet with MapTo and writes it through a data adapter. Overloads
 * without a transaction pass null and run outside one.
 */
using System;
using System.Data;
using System.Data.Common;
using System.Data.SqlClient;
using System.Collections.Generic;
using System.ComponentModel;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
	[DataObject]
	[Serializable]
	public class Language {
		#region "Fields"

		private string _languageID;
		private string _language;

		#endregion


		#region "Properties"

		public string LanguageID {
			get {
				return _languageID;
			}
			set {
				_languageID = value;
			}
		}
		public string LanguageProperty {
			get {
				return _language;
			}
			set {
				_language = value;
			}
		}

		#endregion


		#region "Private & Protected Methods"

		/// <summary>
		/// Adds a table named TABLE_NAME with string columns LanguageID and Language to ds, plus
		/// one row holding the property values, with DBNull where a property is null; Update reads
		/// this row as the first row of the first table.
		/// </summary>
		protected void MapTo(DataSet ds) {
			if (ds == null) ds = new DataSet();
			if (ds.Tables["TABLE_NAME"] == null)
				ds.Tables.Add(TABLE_NAME);
			ds.Tables[TABLE_NAME].Columns.Add("LanguageID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Language", typeof(string));
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
			if (LanguageID == null)	dr["LanguageID"] = DBNull.Value;
			else dr["LanguageID"] = LanguageID;
			if (LanguageProperty == null)	dr["Language"] = DBNull.Value;
			else dr["Language"] = LanguageProperty;
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}

		/// <summary>
		/// Reads LanguageID and Language from the row into the properties, turning DBNull into null
		/// and anything else into a string via Convert.ToString.
		/// </summary>
		protected void MapFrom(DataRow dr) {
			LanguageID = dr["LanguageID"] == DBNull.Value ? LanguageID = null : Convert.ToString(dr["LanguageID"]);
			LanguageProperty = dr["Language"] == DBNull.Value ? LanguageProperty = null : Convert.ToString(dr["Language"]);
			}

		/// <summary>
		/// Builds one Language per row of the table named TABLE_NAME, in row order; no rows gives
		/// an empty array, and a null DataSet throws ApplicationException.
		/// </summary>
		public static Language[] MapFrom(DataSet ds) {
			List<Language> LanguageList = new List<Language>();
			if (ds == null) throw new ApplicationException("Cannot map to dataset null.");
			if (ds.Tables[TABLE_NAME].Rows.Count == 0) return LanguageList.ToArray();
			if (ds.Tables[TABLE_NAME] == null) throw new ApplicationException("Cannot find table [velveria].[Language] in DataSet.");
			if (ds.Tables[TABLE_NAME].Rows.Count < 1)	throw new ApplicationException("Table [velveria].[Language] is empty.");
			foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows) {
				Language language = new Language();
				language.MapFrom(dr);
				LanguageList.Add(language);
			}
			return LanguageList.ToArray();
		}

		/// <summary>
		/// Table name that MapFrom(DataSet) looks up and that UpdateDataSet receives as the source
		/// table.
		/// </summary>
		private static readonly string TABLE_NAME = "[velveria].[Language]";
		#endregion


		#region "Get"

		/// <summary>
		/// Runs Language_SELECT for the key and maps only the first row; an empty result throws
		/// ApplicationException rather than returning null.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static Language Get(string languageID) {
			DataSet dsLanguage;	
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].Language_SELECT";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, languageID);
			dsLanguage = db.ExecuteDataSet(dbCommand);
			if ((dsLanguage == null) || (dsLanguage.Tables[0].Rows.Count == 0))
				throw new ApplicationException("Could not get Language ID:"+languageID.ToString()+" from Database.");
			dsLanguage.Tables[0].TableName = TABLE_NAME;
			Language Language = new Language();
			Language.MapFrom(dsLanguage.Tables[0].Rows[0]);
			return Language;
		}
		#endregion


		#region "Insert"

		/// <summary>
		/// Runs Language_INSERT with the values in positional order, which must match the
		/// procedure's parameter order; the scalar result is ignored. The parameterless and
		/// transaction overloads pass this object's properties.
		/// </summary>
		public void Insert(string languageID, string language, DbTransaction transaction) {
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].Language_INSERT";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, languageID, language);
			if (transaction == null) db.ExecuteScalar(dbCommand);
			else db.ExecuteScalar(dbCommand, transaction);
		}

		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string languageID, string language) {
			Insert(languageID, language, null);
		}

		public void Insert(DbTransaction transaction) {
			Insert(this.LanguageID, this.LanguageProperty, transaction);
		}

		public void Insert() {
			Insert(null);
		}

		#endregion


		#region "Update"

		public static void Update(string languageID, string language, DbTransaction transaction) {
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].Language_UPDATE";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand);
			db.DiscoverParameters(dbCommand);
			dbCommand.Parameters["@languageID"].Value = languageID;
			dbCommand.Parameters["@language"].Value = (object)language ?? DBNull.Value;
			if (transaction == null)
				db.ExecuteNonQuery(dbCommand);
			else db.ExecuteNonQuery(dbCommand, transaction);
		}

		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string languageID, string language) {
			Update(languageID, language, null);
		}

		public static void Update(Language language) {
			language.Update();
		}

		public static void Update(Language language, DbTransaction transaction) {
			language.Update(transaction);
		}

		/// <summary>
		/// Updates through a data adapter: the SourceColumn mappings bind each parameter to a
		/// column of the one-row DataSet that MapTo builds from this object.
		/// </summary>
		public void Update(DbTransaction transaction) {
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].Language_UPDATE";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand);
			db.DiscoverParameters(dbCommand);
			dbCommand.Parameters["@languageID"].SourceColumn = "LanguageID";
			dbCommand.Parameters["@language"].SourceColumn = "Language";
			DataSet ds = new DataSet();
			this.MapTo(ds);
			// AcceptChanges puts the row in the Unchanged state, which SetModified requires. Once
			// Modified, the row goes to the update command; the insert and delete commands passed
			// to UpdateDataSet are null.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();


			if (transaction == null) db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null,  UpdateBehavior.Standard);
			else db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null,  transaction);
		}

		/// <summary>
		/// The cast selects the instance Update(DbTransaction) over the static Update(Language),
		/// since a bare null fits both.
		/// </summary>
		public void Update() {
			Update((DbTransaction)null);
		}

		#endregion


		#region "Delete"

		/// <summary>
		/// Runs Language_DELETE for languageID, inside the transaction when one is given.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string languageID, DbTransaction transaction) {
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].Language_DELETE";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, languageID);
			if (transaction != null) {
				db.ExecuteNonQuery(dbCommand, transaction);
			}
			else {
				db.ExecuteNonQuery(dbCommand);
			}
		}

		[DataObjectMethod(DataObjectMethodType.Delete, true)]
		public static void Delete(string languageID) {
			Delete(languageID, null);
		}

		/// <summary>
		/// Deletes the row keyed by this object's LanguageID.
		/// </summary>
		public void Delete(DbTransaction transaction) {
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].Language_DELETE";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, this.LanguageID);
			if (transaction != null) {
				db.ExecuteNonQuery(dbCommand, transaction);
			}
			else {
				db.ExecuteNonQuery(dbCommand);
			}
		}

		/// <summary>
		/// The cast is needed because a bare null would fit both this overload and the static
		/// Delete(string).
		/// </summary>
		public void Delete() {
			Delete((DbTransaction)null);
		}
		#endregion


		#region "Search"

		/// <summary>
		/// Runs Language_SEARCH and maps all returned rows, after renaming the first table to
		/// TABLE_NAME so MapFrom(DataSet) can find it.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static Language[] Search(string languageID, string language) {
			DataSet dsLanguage;
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].Language_SEARCH";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, languageID, language);
			dsLanguage = db.ExecuteDataSet(dbCommand);
			dsLanguage.Tables[0].TableName = TABLE_NAME;
			return MapFrom(dsLanguage);
		}

		public static Language[] Search(Language searchObject) {
			return Search(searchObject.LanguageID, searchObject.LanguageProperty);
		}

		/// <summary>
		/// Default select method; passes null for both values.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static Language[] Search() {
			return Search(null, null);
		}
		#endregion

	}
}
