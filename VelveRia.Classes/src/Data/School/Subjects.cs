using System;
using System.Data;
using System.Data.Common;
using System.Collections.Generic;
using System.ComponentModel;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
	/// <summary>
	/// An object representation of the 'velveria.Subjects' table.
	/// </summary>
	[Serializable, DataObject]
	public class Subjects
	{
		#region class specifications
		/// <summary>
		/// Table name given to every DataSet this class fills or writes. MapFrom(DataSet) and the
		/// instance Update look the table up by this exact string.
		/// </summary>
		private static readonly string TABLE_NAME = "[velveria].[Subjects]";

		#endregion class specifications
		#region constructors
		public Subjects()
		{ }
		#endregion constructors
		#region public properties
		/// <summary>
		/// Each property maps to one column. Null stands for DBNull in both directions.
		/// </summary>
		private string _subjectID;
		public string SubjectID {
			get { return _subjectID; }
			set { _subjectID = value; }
		}
		private string _schoolID;
		public string SchoolID {
			get { return _schoolID; }
			set { _schoolID = value; }
		}
		private string _subjectName;
		public string SubjectName {
			get { return _subjectName; }
			set { _subjectName = value; }
		}
		private string _abbrev;
		public string Abbrev {
			get { return _abbrev; }
			set { _abbrev = value; }
		}
		private int? _sIndex;
		public int? SIndex {
			get { return _sIndex; }
			set { _sIndex = value; }
		}
		private string _subAttestName;
		public string SubAttestName {
			get { return _subAttestName; }
			set { _subAttestName = value; }
		}
		private string _subCat;
		public string SubCat {
			get { return _subCat; }
			set { _subCat = value; }
		}
		#endregion public properties
		#region public static methods
		/// <summary>
		/// Gets an object from the database based on its primary key(s).
		/// </summary>
		/// <returns>Subjects object</returns>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static Subjects Get(string subjectID, string schoolID) {
			// create instance of valid Subjects
			Subjects result = new Subjects();

			// create instance of Database
			Database database = DatabaseFactory.CreateDatabase();
			// Get and Delete bind arguments by position, so subjectID then schoolID must follow
			// the order of the procedure's parameters.
			string commandString = "[velveria].Subjects_SELECT";

			// invoke the overload of GetStoredProcCommand that accepts a params array
			DbCommand dbCommand = database.GetStoredProcCommand(commandString, subjectID, schoolID);

			// create a new data set
			DataSet ds = database.ExecuteDataSet(dbCommand);
			// A missing key fails here with an ApplicationException rather than returning null.
			// Callers that probe for existence must catch it.
			if (ds == null || ds.Tables[0].Rows.Count == 0)
				throw (new ApplicationException("Could not get Subjects ID:" + subjectID.ToString() + schoolID.ToString() + " from Database."));

			// Renamed so the table carries the same name the rest of the class uses.
			ds.Tables[0].TableName = TABLE_NAME;

			// map the first row to valid instance
			result.MapFrom(ds.Tables[0].Rows[0]);
			// Only the first row is mapped. Any further rows the procedure returns are ignored.
			return result;
		}
		/// <summary>
		/// Inserts a new record into the database.
		/// </summary>
		/// <param name="transaction">can be null</param>
		public void Insert(string subjectID, string schoolID, string subjectName, string abbrev, int? sIndex, string subAttestName, string subCat, DbTransaction transaction) {
			Database database = DatabaseFactory.CreateDatabase();
			string commandString = "[velveria].Subjects_INSERT";

			// The values bind by position, so this argument order must match the INSERT
			// procedure's parameter order exactly.
			DbCommand dbCommand = database.GetStoredProcCommand(commandString, subjectID, schoolID, subjectName, abbrev, sIndex, subAttestName, subCat);

			// run the command without getting results back
			if (transaction == null)
				database.ExecuteScalar(dbCommand);
			else
				database.ExecuteScalar(dbCommand, transaction);
		}
		/// <summary>
		/// Inserts a new record into the database.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string subjectID, string schoolID, string subjectName, string abbrev, int? sIndex, string subAttestName, string subCat) {
			// Passing a null transaction runs the insert on its own connection, outside any
			// transaction.
			Insert(subjectID, schoolID, subjectName, abbrev, sIndex, subAttestName, subCat, null);
		}
		/// <summary>
		/// Inserts a new record into the database.
		/// </summary>
		public void Insert(DbTransaction transaction) {
			Insert(SubjectID, SchoolID, SubjectName, Abbrev, SIndex, SubAttestName, SubCat, transaction);
		}
		/// <summary>
		/// Inserts a new record into the database.
		/// </summary>
		public void Insert() {
			Insert(null);
		}

		/// <summary>
		/// Updates an object in the database based on its primary key(s).
		/// </summary>
		/// <param name="transaction">can be null</param>
		public static void Update(string subjectID, string schoolID, string subjectName, string abbrev, int? sIndex, string subAttestName, string subCat, DbTransaction transaction) {
			Database database = DatabaseFactory.CreateDatabase();
			string commandString = "[velveria].Subjects_UPDATE";

			// This overload sets parameters by name after discovery. Each name below must match a
			// parameter of the UPDATE procedure, or the indexer fails.
			DbCommand dbCommand = database.GetStoredProcCommand(commandString);

			// let's derive the parameters
			database.DiscoverParameters(dbCommand);

			// map the object properties to the parameters
			dbCommand.Parameters["@subjectID"].Value = (object)subjectID ?? DBNull.Value;
			dbCommand.Parameters["@schoolID"].Value = (object)schoolID ?? DBNull.Value;
			dbCommand.Parameters["@subjectName"].Value = (object)subjectName ?? DBNull.Value;
			dbCommand.Parameters["@abbrev"].Value = (object)abbrev ?? DBNull.Value;
			dbCommand.Parameters["@sIndex"].Value = (object)sIndex ?? DBNull.Value;
			dbCommand.Parameters["@subAttestName"].Value = (object)subAttestName ?? DBNull.Value;
			dbCommand.Parameters["@subCat"].Value = (object)subCat ?? DBNull.Value;

			// execute the command
			if (transaction == null)
				database.ExecuteNonQuery(dbCommand);
			else
				database.ExecuteNonQuery(dbCommand, transaction);

		}
		/// <summary>
		/// Updates an object in the database based on its primary key(s).
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string subjectID, string schoolID, string subjectName, string abbrev, int? sIndex, string subAttestName, string subCat) {
			Update(subjectID, schoolID, subjectName, abbrev, sIndex, subAttestName, subCat, null);
		}
		/// <summary>
		/// Updates an object in the database based on its primary key(s).
		/// </summary>
		public static void Update(Subjects subjects) {
			subjects.Update();
		}
		/// <summary>
		/// Updates an object in the database based on its primary key(s).
		/// </summary>
		public static void Update(Subjects subjects, DbTransaction transaction) {
			subjects.Update(transaction);
		}
		/// <summary>
		/// Updates an object in the database based on its primary key(s).
		/// </summary>
		public void Update(DbTransaction transaction) {
			Database database = DatabaseFactory.CreateDatabase();
			string commandString = "[velveria].Subjects_UPDATE";

			DbCommand dbCommand = database.GetStoredProcCommand(commandString);

			// let's derive the parameters
			database.DiscoverParameters(dbCommand);

			// map the object properties to the parameters
			dbCommand.Parameters["@subjectID"].SourceColumn = "SubjectID";
			dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
			dbCommand.Parameters["@subjectName"].SourceColumn = "SubjectName";
			dbCommand.Parameters["@abbrev"].SourceColumn = "Abbrev";
			dbCommand.Parameters["@sIndex"].SourceColumn = "sIndex";
			dbCommand.Parameters["@subAttestName"].SourceColumn = "SubAttestName";
			dbCommand.Parameters["@subCat"].SourceColumn = "subCat";

			// execute the command
			DataSet ds = new DataSet();
			// Builds a one-row table named TABLE_NAME from the current property values.
			MapTo(ds);
			// AcceptChanges turns the newly added row into Unchanged. SetModified is only allowed
			// on an Unchanged row, and it makes the adapter send the row through the update
			// command instead of an insert.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();
			// The table name passed here must equal the one MapTo used, or no rows are found to
			// update.
			if (transaction == null)
				database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
			else
				database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
		}
		/// <summary>
		/// Updates an object in the database based on its primary key(s).
		/// </summary>
		public void Update() {
			Update((DbTransaction)null);
		}
		
		/// <summary>
		/// Deletes an object from the database based on its primary key(s).
		/// </summary>
		/// <param name="transaction">can be null</param>
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string subjectID, string schoolID, DbTransaction transaction) {
			// create instance of Database
			Database database = DatabaseFactory.CreateDatabase();
			string commandString = "[velveria].Subjects_DELETE";

			// invoke the overload of GetStoredProcCommand that accepts a params array
            DbCommand dbCommand = database.GetStoredProcCommand(commandString, subjectID, schoolID);

			// execute the command
			if (transaction != null)
				database.ExecuteNonQuery(dbCommand, transaction);
			else
				database.ExecuteNonQuery(dbCommand);
		}
		/// <summary>
		/// Deletes an object from the database based on its primary key(s).
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Delete, true)]
		public static void Delete(string subjectID, string schoolID) {
			// Null transaction means the delete runs outside any transaction.
			Delete(subjectID, schoolID, null);
		}
		/// <summary>
		/// Deletes an object from the database based on the objects primary key.
		/// </summary>
		public void Delete(DbTransaction transaction) {
			// create instance of Database
			Database database = DatabaseFactory.CreateDatabase();
			string commandString = "[velveria].Subjects_DELETE";

			// invoke the overload of GetStoredProcCommand that accepts a params array
			DbCommand dbCommand = database.GetStoredProcCommand(commandString, SubjectID, SchoolID);

			// execute the command
			if (transaction != null) 
				database.ExecuteNonQuery(dbCommand, transaction);
			else
				database.ExecuteNonQuery(dbCommand);
		}
		/// <summary>
		/// Deletes an object from the database based on the objects primary key.
		/// </summary>
		public void Delete() {
			Delete(null);
		}

		/// <summary>
		/// Searches the database for Subjects objects.
		/// </summary>
		/// <returns>List of Subjects</returns>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static Subjects[] Search(string subjectID, string schoolID, string subjectName, string abbrev, int? sIndex, string subAttestName, string subCat) {
			// create instance of Database
			Database database = DatabaseFactory.CreateDatabase();
			string commandString = "[velveria].Subjects_SEARCH";

			// invoke the overload of GetStoredProcCommand that accepts a params array
			DbCommand dbCommand = database.GetStoredProcCommand(commandString, subjectID, schoolID, subjectName, abbrev, sIndex, subAttestName, subCat);

			// create a new data set
			DataSet ds = database.ExecuteDataSet(dbCommand);
			// MapFrom(DataSet) finds rows only under TABLE_NAME, so the result table is renamed
			// first.
			ds.Tables[0].TableName = TABLE_NAME;

			return MapFrom(ds);
		}
		/// <summary>
		/// Searches the database for Subjects objects.
		/// </summary>
		/// <param name="searchObject">Object to use as search criteria.</param>
		/// <returns>List of Subjects</returns>
		public static Subjects[] Search(Subjects searchObject) {
			return Search(searchObject.SubjectID, searchObject.SchoolID, searchObject.SubjectName, searchObject.Abbrev, searchObject.SIndex, searchObject.SubAttestName, searchObject.SubCat);
		}
		/// <summary>
		/// Loads all Subjects.
		/// </summary>
		/// <returns>List of Subjects</returns>
		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static Subjects[] Search() {
			// Every criterion is passed as null. This is the overload marked as the default select
			// for data-bound controls.
			return Search(null, null, null, null, null, null, null);
		}

		#endregion public static methods
		#region private methods
		/// <summary>
		/// Writes this Subjects object as a row into the given DataSet.
		/// </summary>
		/// <param name="ds">dataset to receive the objects data</param>
		protected void MapTo(DataSet ds) {
			// if the dataset that has been passed in is null
			// create new one
			if (ds == null)
				ds = new DataSet();
			// if the dataset doesn't contain a table called TABLE_NAME
			// add a new table
			if (ds.Tables["TABLE_NAME"] == null)
				ds.Tables.Add(TABLE_NAME);
			// create the columns, add these to the datatable
			ds.Tables[TABLE_NAME].Columns.Add("SubjectID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("SubjectName", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Abbrev", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("sIndex", typeof(int));
			ds.Tables[TABLE_NAME].Columns.Add("SubAttestName", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("subCat", typeof(string));

			// The columns above are added to the table on every call, so this method expects a
			// DataSet that does not yet hold them.
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
			if (SubjectID == null)
				dr["SubjectID"] = DBNull.Value;
			else
				dr["SubjectID"] = SubjectID;
			if (SchoolID == null)
				dr["SchoolID"] = DBNull.Value;
			else
				dr["SchoolID"] = SchoolID;
			if (SubjectName == null)
				dr["SubjectName"] = DBNull.Value;
			else
				dr["SubjectName"] = SubjectName;
			if (Abbrev == null)
				dr["Abbrev"] = DBNull.Value;
			else
				dr["Abbrev"] = Abbrev;
			// A nullable int is written as DBNull when empty, so the typed int column accepts it.
			if (SIndex == null)
				dr["sIndex"] = DBNull.Value;
			else
				dr["sIndex"] = SIndex;
			if (SubAttestName == null)
				dr["SubAttestName"] = DBNull.Value;
			else
				dr["SubAttestName"] = SubAttestName;
			if (SubCat == null)
				dr["subCat"] = DBNull.Value;
			else
				dr["subCat"] = SubCat;

			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}
		/// <summary>
		/// Maps properties from a DataRow.
		/// </summary>
		/// <param name="dr">datarow holding the objects data</param>
		protected void MapFrom(DataRow dr) {
			// map each column to the appropriate property

			if (dr["SubjectID"] == DBNull.Value)
				SubjectID = null;
			else
				SubjectID = Convert.ToString(dr["SubjectID"]);
			if (dr["SchoolID"] == DBNull.Value)
				SchoolID = null;
			else
				SchoolID = Convert.ToString(dr["SchoolID"]);
			if (dr["SubjectName"] == DBNull.Value)
				SubjectName = null;
			else
				SubjectName = Convert.ToString(dr["SubjectName"]);
			if (dr["Abbrev"] == DBNull.Value)
				Abbrev = null;
			else
				Abbrev = Convert.ToString(dr["Abbrev"]);
			// Convert.ToInt32 accepts any numeric column type the procedure returns for sIndex.
			if (dr["sIndex"] == DBNull.Value)
				SIndex = null;
			else
				SIndex = Convert.ToInt32(dr["sIndex"]);
			if (dr["SubAttestName"] == DBNull.Value)
				SubAttestName = null;
			else
				SubAttestName = Convert.ToString(dr["SubAttestName"]);
			if (dr["subCat"] == DBNull.Value)
				SubCat = null;
			else
				SubCat = Convert.ToString(dr["subCat"]);
		}
		/// <summary>
		/// Creates and array of Subjects objects from the given dataset.
		/// </summary>
		/// <param name="ds">dataset holding the objects data</param>
		public static Subjects[] MapFrom(DataSet ds) {
			List<Subjects> results = new List<Subjects>();
			if (ds == null)
				throw new ApplicationException("Cannot map to dataset null.");
			// An empty result gives an empty array, never null, so callers can loop without a
			// check.
			if (ds.Tables[TABLE_NAME].Rows.Count == 0)
				return results.ToArray();
			if (ds.Tables[TABLE_NAME] == null)
				throw new ApplicationException("Cannot find table [velveria].[Subjects] in DataSet.");
			if (ds.Tables[TABLE_NAME].Rows.Count < 1)
				throw new ApplicationException("Table [velveria].[Subjects] is empty.");
			// Each row becomes a new object in result-set order.
			foreach (DataRow row in ds.Tables[TABLE_NAME].Rows) {
				Subjects subjectses = new Subjects();
				subjectses.MapFrom(row);
				results.Add(subjectses);
			}
			return results.ToArray();
		}
		#endregion private methods
    }
}
