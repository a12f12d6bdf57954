/*
 * Maps exam setup rows to objects that carry string identifiers, a nullable mark total and a
 * nullable report flag, and runs reads and writes through stored procedures on the default
 * Enterprise Library database. Get and Search fill a DataSet and turn its rows into instances with
 * MapFrom, converting DBNull to null or to an empty Nullable. Insert and Delete pass their values
 * to the procedures by position. The static Update sets discovered parameters by name. The
 * instance Update builds a one-row DataSet with MapTo and sends it through UpdateDataSet. Each
 * write can join a caller's DbTransaction, or runs without one when given null.
 */
using System.ComponentModel;
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
	/// <summary>
	/// Represents a record of [velveria].GenExamSetup
	/// </summary>
	[Serializable]
	[DataObject]
	public class GenExamSetup
	{
		#region GLOBALS
		/// <summary>
		/// Names the DataTable that MapTo builds, that Search renames its result to and that
		/// UpdateDataSet reads, so the three stay in step.
		/// </summary>
		private static readonly string TABLE_NAME = "[velveria].[GenExamSetup]";
		#endregion

		#region PROPERTIES
		private string _schoolID;
		public string SchoolID {
			get { return _schoolID; }
			set { _schoolID = value; }
		}

		private string _examID;
		public string ExamID {
			get { return _examID; }
			set { _examID = value; }
		}

		private string _termID;
		public string TermID {
			get { return _termID; }
			set { _termID = value; }
		}

		private string _examName;
		public string ExamName {
			get { return _examName; }
			set { _examName = value; }
		}

		/// <summary>
		/// Nullable, so a missing mark total survives the round trip: DBNull in a row becomes an
		/// empty value, and an empty value is written back as DBNull.
		/// </summary>
		private System.Nullable<double> _totalMarks;
		public System.Nullable<double> TotalMarks {
			get { return _totalMarks; }
			set { _totalMarks = value; }
		}

		private System.Nullable<bool> _onTermReport;
		public System.Nullable<bool> OnTermReport {
			get { return _onTermReport; }
			set { _onTermReport = value; }
		}

		#endregion

		#region MAPPING METHODS
		/// <summary>
		/// Creates six typed columns, four string, one double and one bool, and adds one row from
		/// the properties. Empty nullables and null strings are stored as DBNull.
		/// </summary>
		protected void MapTo(DataSet ds) {
			if (ds == null)
				ds = new DataSet();

			if (ds.Tables["TABLE_NAME"] == null)
				ds.Tables.Add(GenExamSetup.TABLE_NAME);
			ds.Tables[GenExamSetup.TABLE_NAME].Columns.Add("SchoolID", typeof(string));
			ds.Tables[GenExamSetup.TABLE_NAME].Columns.Add("ExamID", typeof(string));
			ds.Tables[GenExamSetup.TABLE_NAME].Columns.Add("TermID", typeof(string));
			ds.Tables[GenExamSetup.TABLE_NAME].Columns.Add("ExamName", typeof(string));
			ds.Tables[GenExamSetup.TABLE_NAME].Columns.Add("TotalMarks", typeof(double));
			// The lower-case column name is used again in MapFrom and in the SourceColumn of
			// Update(DbTransaction), so a rename must change all three places.
			ds.Tables[GenExamSetup.TABLE_NAME].Columns.Add("onTermReport", typeof(bool));

			DataRow dr = ds.Tables[GenExamSetup.TABLE_NAME].NewRow();
			if (this.SchoolID == null)
				dr["SchoolID"] = DBNull.Value;
			else dr["SchoolID"] = this.SchoolID;
			if (this.ExamID == null)
				dr["ExamID"] = DBNull.Value;
			else dr["ExamID"] = this.ExamID;
			if (this.TermID == null)
				dr["TermID"] = DBNull.Value;
			else dr["TermID"] = this.TermID;
			if (this.ExamName == null)
				dr["ExamName"] = DBNull.Value;
			else dr["ExamName"] = this.ExamName;
			if (!this.TotalMarks.HasValue)
				dr["TotalMarks"] = DBNull.Value;
			else dr["TotalMarks"] = this.TotalMarks;
			if (!this.OnTermReport.HasValue)
				dr["onTermReport"] = DBNull.Value;
			else dr["onTermReport"] = this.OnTermReport;

			ds.Tables[GenExamSetup.TABLE_NAME].Rows.Add(dr);
		}

		protected void MapFrom(DataRow dr) {
			this.SchoolID = ((dr["SchoolID"] == System.DBNull.Value)?null:System.Convert.ToString(dr["SchoolID"]));
			this.ExamID = ((dr["ExamID"] == System.DBNull.Value)?null:System.Convert.ToString(dr["ExamID"]));
			this.TermID = ((dr["TermID"] == System.DBNull.Value)?null:System.Convert.ToString(dr["TermID"]));
			this.ExamName = ((dr["ExamName"] == System.DBNull.Value)?null:System.Convert.ToString(dr["ExamName"]));
			// The cast to Nullable is there so both branches of the conditional share a type; null
			// and a plain double have no common type.
			this.TotalMarks = ((dr["TotalMarks"] == System.DBNull.Value)?null:(System.Nullable<System.Double>)System.Convert.ToDouble(dr["TotalMarks"]));
			this.OnTermReport = ((dr["onTermReport"] == System.DBNull.Value)?null:(System.Nullable<System.Boolean>)System.Convert.ToBoolean(dr["onTermReport"]));
		}

		/// <summary>
		/// Looks up the table named TABLE_NAME and yields an empty array when it has no rows.
		/// Otherwise it builds one instance per row, in row order.
		/// </summary>
		public static GenExamSetup[] MapFrom(DataSet ds) {
			List<GenExamSetup> recordList = new List<GenExamSetup>();

			if (ds == null)
				throw new ApplicationException("Cannot map to dataset null.");

			if (ds.Tables[GenExamSetup.TABLE_NAME].Rows.Count == 0)
				return recordList.ToArray();

			if (ds.Tables[GenExamSetup.TABLE_NAME] == null)
				throw new ApplicationException ("Cannot find table " + GenExamSetup.TABLE_NAME + " in DataSet.");

			if (ds.Tables[GenExamSetup.TABLE_NAME].Rows.Count < 1)
				throw new ApplicationException ("Table " + GenExamSetup.TABLE_NAME + " is empty.");

			foreach (DataRow dr in ds.Tables[GenExamSetup.TABLE_NAME].Rows) {
				GenExamSetup record = new GenExamSetup();
				record.MapFrom(dr);
				recordList.Add(record);
			}
			return recordList.ToArray();
		}
		#endregion

		#region Constructors
		/// <summary>
		///  Constructor
		/// </summary>
		public GenExamSetup() {}
		#endregion

		#region GET METHODS
		/// <summary>
		/// The DataObjectMethod attribute marks Get as a select method for data-source designers,
		/// but not the default one.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static GenExamSetup Get(System.String schoolID, System.String examID) {
			//Construct DataSet
			GenExamSetup record = new GenExamSetup();
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].GenExamSetup_SELECT";
			// Parameters are discovered and filled by position, so schoolID and examID must follow
			// the procedure's parameter order.
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand,schoolID,examID);

			DataSet ds = db.ExecuteDataSet(dbCommand);
			// Throws ApplicationException when no row comes back. When several rows come back,
			// only the first is mapped.
			if (ds == null || ds.Tables[0].Rows.Count == 0)
				throw (new ApplicationException("Could not get GenExamSetup ID:" + schoolID.ToString() + examID.ToString() + " from Database."));

			ds.Tables[0].TableName = TABLE_NAME;
			record.MapFrom(ds.Tables[0].Rows[0]);
			return record;
		}
		#endregion

		#region INSERT METHODS
		/// <summary>
		/// Uses its arguments and not the instance's fields, and passes the nullables by position
		/// after the strings.
		/// </summary>
		public void Insert(System.String schoolID, System.String examID, System.String termID, System.String examName, System.Nullable<System.Double> totalMarks, System.Nullable<System.Boolean> onTermReport, DbTransaction transaction) {
            //Prepare Stored Procedure
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].GenExamSetup_INSERT";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand,schoolID,examID,termID,examName,totalMarks,onTermReport);
            // Without a transaction the library handles the connection itself. With one, the
            // command joins it, and committing stays with the caller.
            if (transaction == null) db.ExecuteScalar(dbCommand);
            else db.ExecuteScalar(dbCommand, transaction);
		}

		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(System.String schoolID, System.String examID, System.String termID, System.String examName, System.Nullable<System.Double> totalMarks, System.Nullable<System.Boolean> onTermReport) {
			Insert(schoolID, examID, termID, examName, totalMarks, onTermReport, null);
		}

		public void Insert(DbTransaction transaction) {
			// Sends the current properties, in the order the full overload expects.
			Insert(this.SchoolID, this.ExamID, this.TermID, this.ExamName, this.TotalMarks, this.OnTermReport, transaction);
		}

		public void Insert() {
			Insert(null);
		}

		#endregion


		#region UPDATE METHODS
		/// <summary>
		/// Parameters are discovered from the procedure and then set by name, so each name must
		/// match a procedure parameter. Nullables with no value and null strings are assigned as
		/// DBNull, as the instance Update does through MapTo.
		/// </summary>
		public static void Update(System.String schoolID, System.String examID, System.String termID, System.String examName, System.Nullable<System.Double> totalMarks, System.Nullable<System.Boolean> onTermReport, DbTransaction transaction) {
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].GenExamSetup_UPDATE";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand);
			// Fills the parameter collection from the procedure, so the name lookups below have
			// entries to find.
			db.DiscoverParameters(dbCommand);

			dbCommand.Parameters["@schoolID"].Value = (object)schoolID ?? DBNull.Value;
			dbCommand.Parameters["@examID"].Value = (object)examID ?? DBNull.Value;
			dbCommand.Parameters["@termID"].Value = (object)termID ?? DBNull.Value;
			dbCommand.Parameters["@examName"].Value = (object)examName ?? DBNull.Value;
			dbCommand.Parameters["@totalMarks"].Value = (object)totalMarks ?? DBNull.Value;
			dbCommand.Parameters["@onTermReport"].Value = (object)onTermReport ?? DBNull.Value;

            if (transaction == null) db.ExecuteNonQuery(dbCommand);
            else db.ExecuteNonQuery(dbCommand, transaction);
		}

		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(System.String schoolID, System.String examID, System.String termID, System.String examName, System.Nullable<System.Double> totalMarks, System.Nullable<System.Boolean> onTermReport) {
			Update(schoolID, examID, termID, examName, totalMarks, onTermReport, null);
		}

		/// <summary>
		/// These static forms call the instance Update, so a null argument throws
		/// NullReferenceException.
		/// </summary>
		public static void Update(GenExamSetup genExamSetup) {
			genExamSetup.Update();
		}

		public static void Update(GenExamSetup genExamSetup, DbTransaction transaction) {
			genExamSetup.Update(transaction);
		}

		/// <summary>
		/// Sets up parameters bound to columns instead of values, and lets UpdateDataSet copy the
		/// values from the row MapTo produced.
		/// </summary>
		public void Update(DbTransaction transaction) {
			//Construct DataSetCommand
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].GenExamSetup_UPDATE";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand);
			db.DiscoverParameters(dbCommand);
			dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
			dbCommand.Parameters["@examID"].SourceColumn = "ExamID";
			dbCommand.Parameters["@termID"].SourceColumn = "TermID";
			dbCommand.Parameters["@examName"].SourceColumn = "ExamName";
			dbCommand.Parameters["@totalMarks"].SourceColumn = "TotalMarks";
			// Must match the lower-case column name that MapTo adds, or the adapter cannot link
			// the parameter to that column.
			dbCommand.Parameters["@onTermReport"].SourceColumn = "onTermReport";

			//Construct DataSet
			DataSet ds = new DataSet();
			this.MapTo(ds);

			// The row is Added after MapTo. AcceptChanges resets it to Unchanged, and SetModified
			// marks it Modified, so the adapter routes it to the update command and not to the
			// null insert command.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();
			// Only the branch without a transaction names an UpdateBehavior. The other runs the
			// update inside the caller's transaction.
			if (transaction == null) db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
			else db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
		}

		public void Update() {
			Update((DbTransaction)null);
		}

		#endregion


		#region DELETE METHODS
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(System.String schoolID, System.String examID, DbTransaction transaction) {
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].GenExamSetup_DELETE";
			// Identifies the row by schoolID and examID, passed by position as in Get.
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, schoolID, examID);

			if (transaction != null) {
				db.ExecuteNonQuery(dbCommand, transaction);
			} else {
				db.ExecuteNonQuery(dbCommand);
			}
		}

		[DataObjectMethod(DataObjectMethodType.Delete, true)]
		public static void Delete(System.String schoolID, System.String examID) {
			Delete(schoolID, examID, null);
		}

		/// <summary>
		/// Deletes the row matching this instance's SchoolID and ExamID, whatever the other fields
		/// hold.
		/// </summary>
		public void Delete(DbTransaction transaction) {
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].GenExamSetup_DELETE";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, this.SchoolID, this.ExamID);

			if (transaction != null) {
				db.ExecuteNonQuery(dbCommand, transaction);
			} else {
				db.ExecuteNonQuery(dbCommand);
			}
		}

		public void Delete() {
			Delete(null);
		}

		#endregion

		#region SEARCH METHODS
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static GenExamSetup[] Search(System.String schoolID, System.String examID, System.String termID, System.String examName, System.Nullable<System.Double> totalMarks, System.Nullable<System.Boolean> onTermReport) {
			//Construct DataSet
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].GenExamSetup_SEARCH";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand,schoolID,examID,termID,examName,totalMarks,onTermReport);

			DataSet ds = db.ExecuteDataSet(dbCommand);
			// The rename lets MapFrom(DataSet) find the result under TABLE_NAME instead of the
			// adapter's default table name.
			ds.Tables[0].TableName = TABLE_NAME;
			return MapFrom(ds);
		}

		public static GenExamSetup[] Search(GenExamSetup searchObject) {
			// Copies every property of the search object into a filter, null or empty ones
			// included.
			return Search(searchObject.SchoolID, searchObject.ExamID, searchObject.TermID, searchObject.ExamName, searchObject.TotalMarks, searchObject.OnTermReport);
		}

		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static GenExamSetup[] Search() {
			return Search(null, null, null, null, null, null);
		}
		#endregion
	}
}
