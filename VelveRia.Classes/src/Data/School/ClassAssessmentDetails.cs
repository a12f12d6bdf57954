/*
 * Reads and writes rows of the class assessment table through its SELECT, INSERT, UPDATE, DELETE
 * and SEARCH stored procedures, creating the default database through DatabaseFactory on every
 * call. Read results come back as DataSets, and MapFrom turns their rows into objects, reading
 * DBNull as null. Instance Update goes the other way: MapTo builds a one-row DataSet from the
 * properties, and a data adapter sends it through the update procedure. Each write has an overload
 * taking a DbTransaction; the shorter overloads pass null, which runs the command on the
 * database's own connection.
 */
using System;
using System.Data;
using System.Data.Common;
using System.Collections.Generic;
using System.ComponentModel;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
	/// <summary>
	/// One row of [velveria].[ClassAssessmentDetails], holding a student's score total for a score
	/// type, class, subject and term within a school. Get and Delete identify a row by all six IDs
	/// together, so the six form its key. DataObject and DataObjectMethod let data source tools
	/// list these methods; the true flag marks the default method of each kind.
	/// </summary>
	[DataObject]
	[Serializable]
	public class ClassAssessmentDetails
	{
		public ClassAssessmentDetails()
		{
		}
		#region Data members
		private string _schoolID;
		private string _studentID;
		private string _scoreTypeID;
		private string _classID;
		private string _subjectID;
		private string _termID;
		/// <summary>
		/// Null means no total; MapTo writes it as DBNull, and MapFrom reads DBNull back as null.
		/// </summary>
		private double? _scoreTotal;
		#endregion
		#region Properties
		public string SchoolID
		{
			get { return _schoolID; }
			set { _schoolID = value; }
		}
		public string StudentID
		{
			get { return _studentID; }
			set { _studentID = value; }
		}
		public string ScoreTypeID
		{
			get { return _scoreTypeID; }
			set { _scoreTypeID = value; }
		}
		public string ClassID
		{
			get { return _classID; }
			set { _classID = value; }
		}
		public string SubjectID
		{
			get { return _subjectID; }
			set { _subjectID = value; }
		}
		public string TermID
		{
			get { return _termID; }
			set { _termID = value; }
		}
		public double? ScoreTotal
		{
			get { return _scoreTotal; }
			set { _scoreTotal = value; }
		}
		#endregion
		#region Mapping methods
		#region MapTo
		/// <summary>
		/// Adds seven columns to the table named TABLE_NAME and appends one row of the current
		/// property values, with null properties stored as DBNull. The column names must match the
		/// SourceColumn names set in Update(DbTransaction), because the adapter reads each
		/// parameter's value from the column with that name. Callers need a DataSet without these
		/// columns, since adding a column name that already exists throws.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			if (ds == null) ds = new DataSet();
			if (ds.Tables["TABLE_NAME"] == null) ds.Tables.Add(TABLE_NAME);
			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("StudentID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("ScoreTypeID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("ClassID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("SubjectID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("TermID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("ScoreTotal", typeof(double));
			// NewRow gives a detached row with the table's schema; it joins the table, in the
			// Added state, only at Rows.Add.
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
			if (SchoolID == null) dr["SchoolID"] = DBNull.Value; else dr["SchoolID"] = SchoolID;
			if (StudentID == null) dr["StudentID"] = DBNull.Value; else dr["StudentID"] = StudentID;
			if (ScoreTypeID == null) dr["ScoreTypeID"] = DBNull.Value; else dr["ScoreTypeID"] = ScoreTypeID;
			if (ClassID == null) dr["ClassID"] = DBNull.Value; else dr["ClassID"] = ClassID;
			if (SubjectID == null) dr["SubjectID"] = DBNull.Value; else dr["SubjectID"] = SubjectID;
			if (TermID == null) dr["TermID"] = DBNull.Value; else dr["TermID"] = TermID;
			if (ScoreTotal == null) dr["ScoreTotal"] = DBNull.Value; else dr["ScoreTotal"] = ScoreTotal;
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}
		#endregion
		#region MapFrom
		/// <summary>
		/// Copies one row into the properties; the row must have all seven columns or the indexer
		/// throws. Convert handles any stored numeric type, so a decimal 12.5 becomes the double
		/// 12.5.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
			SchoolID = ((dr["SchoolID"] == DBNull.Value) ? (string)null : Convert.ToString(dr["SchoolID"]));
			StudentID = ((dr["StudentID"] == DBNull.Value) ? (string)null : Convert.ToString(dr["StudentID"]));
			ScoreTypeID = ((dr["ScoreTypeID"] == DBNull.Value) ? (string)null : Convert.ToString(dr["ScoreTypeID"]));
			ClassID = ((dr["ClassID"] == DBNull.Value) ? (string)null : Convert.ToString(dr["ClassID"]));
			SubjectID = ((dr["SubjectID"] == DBNull.Value) ? (string)null : Convert.ToString(dr["SubjectID"]));
			TermID = ((dr["TermID"] == DBNull.Value) ? (string)null : Convert.ToString(dr["TermID"]));
			ScoreTotal = ((dr["ScoreTotal"] == DBNull.Value) ? (double?)null : Convert.ToDouble(dr["ScoreTotal"]));
		}
		#endregion
		#region MapFrom(DataSet)
		/// <summary>
		/// Returns one new object per row of the table named TABLE_NAME, in row order, and an empty
		/// array when that table has no rows. The lookup is by name, so callers must rename the
		/// result table first, as Search does.
		/// </summary>
		public static ClassAssessmentDetails[] MapFrom(DataSet ds)
		{
			List<ClassAssessmentDetails> list = new List<ClassAssessmentDetails>();
			if (ds == null) throw new ApplicationException("Cannot map to dataset null.");
			if (ds.Tables[TABLE_NAME].Rows.Count == 0) return list.ToArray();
			if (ds.Tables[TABLE_NAME] == null) throw new ApplicationException("Cannot find table [velveria].[ClassAssessmentDetails] in DataSet.");
			if (ds.Tables[TABLE_NAME].Rows.Count < 1) throw new ApplicationException("Table [velveria].[ClassAssessmentDetails] is empty.");
			foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
				ClassAssessmentDetails obj = new ClassAssessmentDetails();
				obj.MapFrom(dr);
				list.Add(obj);
			}
			return list.ToArray();
		}
		#endregion
		#endregion
		#region CRUD methods
		private static readonly string TABLE_NAME = "[velveria].[ClassAssessmentDetails]";
		#region Get
		/// <summary>
		/// Passes the six IDs by position, so their order must match the select procedure's
		/// parameters. Only the first returned row is mapped. An empty result or a null DataSet
		/// raises an ApplicationException whose message joins the IDs.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static ClassAssessmentDetails Get(string schoolID, string studentID, string scoreTypeID, string classID, string subjectID, string termID)
		{
			ClassAssessmentDetails obj = new ClassAssessmentDetails();
			Database db = DatabaseFactory.CreateDatabase();
			string sql = "[velveria].ClassAssessmentDetails_SELECT";
			DbCommand dbCommand = db.GetStoredProcCommand(sql, schoolID, studentID, scoreTypeID, classID, subjectID, termID);
			DataSet ds = db.ExecuteDataSet(dbCommand);
			if ((ds == null) || (ds.Tables[0].Rows.Count == 0)) throw new ApplicationException("Could not get ClassAssessmentDetails ID:" + schoolID.ToString() + studentID.ToString() + scoreTypeID.ToString() + classID.ToString() + subjectID.ToString() + termID.ToString() + " from Database.");
			ds.Tables[0].TableName = TABLE_NAME;
			obj.MapFrom(ds.Tables[0].Rows[0]);
			return obj;
		}
		#endregion
		#region Insert
		/// <summary>
		/// Binds the values to the insert procedure by position and drops ExecuteScalar's result.
		/// It uses only its arguments, not the object's properties.
		/// </summary>
		public void Insert(string schoolID, string studentID, string scoreTypeID, string classID, string subjectID, string termID, double? scoreTotal, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sql = "[velveria].ClassAssessmentDetails_INSERT";
			DbCommand dbCommand = db.GetStoredProcCommand(sql, schoolID, studentID, scoreTypeID, classID, subjectID, termID, scoreTotal);
			if (transaction != null) db.ExecuteScalar(dbCommand, transaction);
			else db.ExecuteScalar(dbCommand);
		}
		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string schoolID, string studentID, string scoreTypeID, string classID, string subjectID, string termID, double? scoreTotal)
		{
			Insert(schoolID, studentID, scoreTypeID, classID, subjectID, termID, scoreTotal, null);
		}
		/// <summary>
		/// Inserts the object's current property values.
		/// </summary>
		public void Insert(DbTransaction transaction)
		{
			Insert(SchoolID, StudentID, ScoreTypeID, ClassID, SubjectID, TermID, ScoreTotal, transaction);
		}
		public void Insert()
		{
			Insert(null);
		}
		#endregion
		#region Update
		/// <summary>
		/// DiscoverParameters reads the procedure's parameter list from the database, so the names
		/// used below must match it exactly. The affected-row count is not read, so an update that
		/// matches no row raises no error here.
		/// </summary>
		public static void Update(string schoolID, string studentID, string scoreTypeID, string classID, string subjectID, string termID, double? scoreTotal, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sql = "[velveria].ClassAssessmentDetails_UPDATE";
			DbCommand dbCommand = db.GetStoredProcCommand(sql);
			db.DiscoverParameters(dbCommand);
			dbCommand.Parameters["@schoolID"].Value = schoolID;
			dbCommand.Parameters["@studentID"].Value = studentID;
			dbCommand.Parameters["@scoreTypeID"].Value = scoreTypeID;
			dbCommand.Parameters["@classID"].Value = classID;
			dbCommand.Parameters["@subjectID"].Value = subjectID;
			dbCommand.Parameters["@termID"].Value = termID;
			// The cast to object yields null for an empty double?, and the ?? operator then sends
			// DBNull.
			dbCommand.Parameters["@scoreTotal"].Value = (object)scoreTotal ?? DBNull.Value;
			if (transaction != null) db.ExecuteNonQuery(dbCommand, transaction);
			else db.ExecuteNonQuery(dbCommand);
		}
		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string schoolID, string studentID, string scoreTypeID, string classID, string subjectID, string termID, double? scoreTotal)
		{
			Update(schoolID, studentID, scoreTypeID, classID, subjectID, termID, scoreTotal, null);
		}
		/// <summary>
		/// Both static overloads forward to the instance Update, so the row is matched by the
		/// object's six ID properties.
		/// </summary>
		public static void Update(ClassAssessmentDetails classAssessmentDetails)
		{
			classAssessmentDetails.Update();
		}
		public static void Update(ClassAssessmentDetails classAssessmentDetails, DbTransaction transaction)
		{
			classAssessmentDetails.Update(transaction);
		}
		/// <summary>
		/// Each parameter's SourceColumn names the DataSet column that MapTo fills, and the adapter
		/// takes the parameter values from that row.
		/// </summary>
		public void Update(DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sql = "[velveria].ClassAssessmentDetails_UPDATE";
			DbCommand dbCommand = db.GetStoredProcCommand(sql);
			db.DiscoverParameters(dbCommand);
			dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
			dbCommand.Parameters["@studentID"].SourceColumn = "StudentID";
			dbCommand.Parameters["@scoreTypeID"].SourceColumn = "ScoreTypeID";
			dbCommand.Parameters["@classID"].SourceColumn = "ClassID";
			dbCommand.Parameters["@subjectID"].SourceColumn = "SubjectID";
			dbCommand.Parameters["@termID"].SourceColumn = "TermID";
			dbCommand.Parameters["@scoreTotal"].SourceColumn = "ScoreTotal";
			DataSet ds = new DataSet();
			this.MapTo(ds);
			// AcceptChanges turns the new row from Added to Unchanged, and SetModified marks it
			// Modified. The adapter therefore runs only the update command for it; a row left
			// Added would need the insert command, which is null here.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();
			// The null insert and delete commands go unused because the only row is Modified.
			// Without a transaction, UpdateBehavior.Standard stops at the first failed row.
			if (transaction != null) db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
			else db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
		}
		public void Update()
		{
			this.Update(null);
		}
		#endregion
		#region Delete
		/// <summary>
		/// Passes the six IDs by position; the affected count is not read, so deleting a missing
		/// row raises no error here.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string schoolID, string studentID, string scoreTypeID, string classID, string subjectID, string termID, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sql = "[velveria].ClassAssessmentDetails_DELETE";
			DbCommand dbCommand = db.GetStoredProcCommand(sql, schoolID, studentID, scoreTypeID, classID, subjectID, termID);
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
		public static void Delete(string schoolID, string studentID, string scoreTypeID, string classID, string subjectID, string termID)
		{
			Delete(schoolID, studentID, scoreTypeID, classID, subjectID, termID, null);
		}
		/// <summary>
		/// Matches by the object's current ID properties; ScoreTotal plays no part.
		/// </summary>
		public void Delete(DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sql = "[velveria].ClassAssessmentDetails_DELETE";
			DbCommand dbCommand = db.GetStoredProcCommand(sql, SchoolID, StudentID, ScoreTypeID, ClassID, SubjectID, TermID);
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
		#region Search
		/// <summary>
		/// Sends all seven values by position as search filters; how null filters behave depends on
		/// the procedure. The first table is renamed to TABLE_NAME so MapFrom(DataSet) can find it.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static ClassAssessmentDetails[] Search(string schoolID, string studentID, string scoreTypeID, string classID, string subjectID, string termID, double? scoreTotal)
		{
			DataSet ds;
			Database db = DatabaseFactory.CreateDatabase();
			string sql = "[velveria].ClassAssessmentDetails_SEARCH";
			DbCommand dbCommand = db.GetStoredProcCommand(sql, schoolID, studentID, scoreTypeID, classID, subjectID, termID, scoreTotal);
			ds = db.ExecuteDataSet(dbCommand);
			ds.Tables[0].TableName = TABLE_NAME;
			return MapFrom(ds);
		}
		/// <summary>
		/// Every property of searchObject, ScoreTotal included, becomes a filter.
		/// </summary>
		public static ClassAssessmentDetails[] Search(ClassAssessmentDetails searchObject)
		{
			return Search(searchObject.SchoolID, searchObject.StudentID, searchObject.ScoreTypeID, searchObject.ClassID, searchObject.SubjectID, searchObject.TermID, searchObject.ScoreTotal);
		}
		/// <summary>
		/// The default select for data source tools; sends null for every filter.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static ClassAssessmentDetails[] Search()
		{
			return Search(null, null, null, null, null, null, null);
		}
		#endregion
		#endregion
	}
}
