/*
 * Moves exam-mark records, one property per column, between plain objects and stored procedures in
 * the velveria schema. Reads go through GenExamMarks_SELECT or GenExamMarks_SEARCH, and MapFrom
 * turns the returned rows into objects, with DBNull becoming null. Inserts, deletes and the static
 * update pass values straight to their procedures. The instance update instead builds a one-row
 * DataSet with MapTo and hands it to UpdateDataSet. Every operation creates the default database
 * itself, and each method with a DbTransaction parameter runs on that transaction when one is
 * given.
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
	/// Serializable lets the runtime's formatters serialize instances; DataObject, with the
	/// DataObjectMethod attributes below, lets data-source designers list the tagged methods,
	/// offering the true-flagged one of each kind as the default.
	/// </summary>
	[Serializable()]
	[DataObject]
	public class GenExamMarks
	{
		#region Private Variables

		private string _schoolID;
		private string _studentID;
		private string _termID;
		private string _examID;
		private string _classID;
		/// <summary>
		/// Nullable so that a missing mark round-trips as DBNull rather than as zero.
		/// </summary>
		private Nullable<double> _marks;
		private string _classPosition;
		private string _levelPosition;

		#endregion

		#region Public Properties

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

		public string TermID
		{
			get { return _termID; }
			set { _termID = value; }
		}

		public string ExamID
		{
			get { return _examID; }
			set { _examID = value; }
		}

		public string ClassID
		{
			get { return _classID; }
			set { _classID = value; }
		}

		public Nullable<double> Marks
		{
			get { return _marks; }
			set { _marks = value; }
		}

		public string ClassPosition
		{
			get { return _classPosition; }
			set { _classPosition = value; }
		}

		public string LevelPosition
		{
			get { return _levelPosition; }
			set { _levelPosition = value; }
		}

		/// <summary>
		/// Adds a table named TABLE_NAME with one column per property, named exactly like the
		/// properties so the SourceColumn bindings in Update(DbTransaction) resolve, then appends a
		/// single row holding this object's values. The columns are added without checking for
		/// existing ones, so it needs a DataSet without them; Update passes a fresh DataSet on each
		/// call.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			if (ds == null)
				ds = new DataSet();

			if (ds.Tables["TABLE_NAME"] == null)
				ds.Tables.Add(TABLE_NAME);

			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("StudentID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("TermID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("ExamID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("ClassID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Marks", typeof(double));
			ds.Tables[TABLE_NAME].Columns.Add("ClassPosition", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("LevelPosition", typeof(string));

			DataRow dr = ds.Tables[TABLE_NAME].NewRow();

			if (this.SchoolID == null)
				dr["SchoolID"] = System.DBNull.Value;
			else
				dr["SchoolID"] = this.SchoolID;
			if (this.StudentID == null)
				dr["StudentID"] = System.DBNull.Value;
			else
				dr["StudentID"] = this.StudentID;
			if (this.TermID == null)
				dr["TermID"] = System.DBNull.Value;
			else
				dr["TermID"] = this.TermID;
			if (this.ExamID == null)
				dr["ExamID"] = System.DBNull.Value;
			else
				dr["ExamID"] = this.ExamID;
			if (this.ClassID == null)
				dr["ClassID"] = System.DBNull.Value;
			else
				dr["ClassID"] = this.ClassID;
			// A null Nullable<double> compares equal to null and is written as DBNull; otherwise
			// the boxed double is stored, since the column is typed double.
			if (this.Marks == null)
				dr["Marks"] = System.DBNull.Value;
			else
				dr["Marks"] = this.Marks;
			if (this.ClassPosition == null)
				dr["ClassPosition"] = System.DBNull.Value;
			else
				dr["ClassPosition"] = this.ClassPosition;
			if (this.LevelPosition == null)
				dr["LevelPosition"] = System.DBNull.Value;
			else
				dr["LevelPosition"] = this.LevelPosition;

			// Rows.Add leaves the row in the Added state, which Update(DbTransaction) changes
			// before sending it.
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}

		/// <summary>
		/// Copies one result row into the properties by column name, turning DBNull into null and
		/// any other value through Convert, so an integer 65 in Marks becomes 65.0. A column name
		/// the row lacks makes the DataRow indexer throw.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
			this.SchoolID = (dr["SchoolID"] == System.DBNull.Value) ? this.SchoolID = null : this.SchoolID = Convert.ToString(dr["SchoolID"]);
			this.StudentID = (dr["StudentID"] == System.DBNull.Value) ? this.StudentID = null : this.StudentID = Convert.ToString(dr["StudentID"]);
			this.TermID = (dr["TermID"] == System.DBNull.Value) ? this.TermID = null : this.TermID = Convert.ToString(dr["TermID"]);
			this.ExamID = (dr["ExamID"] == System.DBNull.Value) ? this.ExamID = null : this.ExamID = Convert.ToString(dr["ExamID"]);
			this.ClassID = (dr["ClassID"] == System.DBNull.Value) ? this.ClassID = null : this.ClassID = Convert.ToString(dr["ClassID"]);
			this.Marks = (dr["Marks"] == System.DBNull.Value) ? this.Marks = null : this.Marks = Convert.ToDouble(dr["Marks"]);
			this.ClassPosition = (dr["ClassPosition"] == System.DBNull.Value) ? this.ClassPosition = null : this.ClassPosition = Convert.ToString(dr["ClassPosition"]);
			this.LevelPosition = (dr["LevelPosition"] == System.DBNull.Value) ? this.LevelPosition = null : this.LevelPosition = Convert.ToString(dr["LevelPosition"]);
		}

		/// <summary>
		/// Builds one new object per row of the table named TABLE_NAME, in row order. Because the
		/// table is found by name, callers rename the result table first, as Search does. A null
		/// DataSet throws ApplicationException and a table with no rows yields an empty array.
		/// </summary>
		public static GenExamMarks[] MapFrom(DataSet ds)
		{
			List<GenExamMarks> m = new List<GenExamMarks>();

			if (ds == null)
				throw new ApplicationException("Cannot map to dataset null.");

			if (ds.Tables[TABLE_NAME].Rows.Count == 0)
				return m.ToArray();

			if (ds.Tables[TABLE_NAME] == null)
				throw new ApplicationException("Cannot find table [velveria].[GenExamMarks] in DataSet.");

			if (ds.Tables[TABLE_NAME].Rows.Count < 1)
				throw new ApplicationException("Table [velveria].[GenExamMarks] is empty.");

			foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
				GenExamMarks t = new GenExamMarks();

				t.MapFrom(dr);
				m.Add(t);
			}

			return m.ToArray();
		}

		#endregion

		#region GET Methods

		/// <summary>
		/// Loads one record by its four key values. GetStoredProcCommand matches the values to the
		/// procedure's parameters by position, so their order must follow the procedure. Only the
		/// first returned row is mapped. No row raises ApplicationException, and its message joins
		/// the keys with no separator, so S1, P7, T2, E1 read S1P7T2E1.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static GenExamMarks Get(string schoolID, string studentID, string termID, string examID)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].GenExamMarks_SELECT";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, schoolID, studentID, termID, examID);
			DataSet ds = database.ExecuteDataSet(dbCommand);

			if ((ds == null) || (ds.Tables[0].Rows.Count == 0))
				throw new ApplicationException("Could not get GenExamMarks ID:" + schoolID.ToString() + studentID.ToString() + termID.ToString() + examID.ToString() + " from Database.");

			ds.Tables[0].TableName = TABLE_NAME;
			GenExamMarks t = new GenExamMarks();
			t.MapFrom(ds.Tables[0].Rows[0]);

			return t;
		}

		#endregion

		#region INSERT Methods

		/// <summary>
		/// Writes the given arguments, not this object's properties, as a new record, matched to
		/// GenExamMarks_INSERT by position. The ExecuteScalar result is discarded, and with a
		/// transaction the caller decides commit or rollback.
		/// </summary>
		public void Insert(string schoolID, string studentID, string termID, string examID, string classID, Nullable<double> marks, string classPosition, string levelPosition, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].GenExamMarks_INSERT";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, schoolID, studentID, termID, examID, classID, marks, classPosition, levelPosition);

			if (transaction == null)
				database.ExecuteScalar(dbCommand);
			else
				database.ExecuteScalar(dbCommand, transaction);
		}

		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string schoolID, string studentID, string termID, string examID, string classID, Nullable<double> marks, string classPosition, string levelPosition)
		{
			this.Insert(schoolID, studentID, termID, examID, classID, marks, classPosition, levelPosition, null);
		}

		/// <summary>
		/// Inserts this object's current property values.
		/// </summary>
		public void Insert(DbTransaction transaction)
		{
			this.Insert(this.SchoolID, this.StudentID, this.TermID, this.ExamID, this.ClassID, this.Marks, this.ClassPosition, this.LevelPosition, transaction);
		}

		public void Insert()
		{
			this.Insert((DbTransaction)null);
		}

		#endregion

		#region UPDATE Methods

		/// <summary>
		/// Fetches the procedure's parameters with DiscoverParameters and then fills them by name,
		/// so the assignment order is free but each name must exist on the procedure or the indexer
		/// throws.
		/// </summary>
		public static void Update(string schoolID, string studentID, string termID, string examID, string classID, Nullable<double> marks, string classPosition, string levelPosition, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].GenExamMarks_UPDATE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);

			database.DiscoverParameters(dbCommand);

			dbCommand.Parameters["@schoolID"].Value = (object)schoolID ?? System.DBNull.Value;
			dbCommand.Parameters["@studentID"].Value = (object)studentID ?? System.DBNull.Value;
			dbCommand.Parameters["@termID"].Value = (object)termID ?? System.DBNull.Value;
			dbCommand.Parameters["@examID"].Value = (object)examID ?? System.DBNull.Value;
			dbCommand.Parameters["@classID"].Value = (object)classID ?? System.DBNull.Value;
			// The cast to object comes before ?? because a null Nullable<double> boxes to null:
			// marks null sends DBNull.Value, marks 72.5 sends 72.5.
			dbCommand.Parameters["@marks"].Value = (object)marks ?? System.DBNull.Value;
			dbCommand.Parameters["@classPosition"].Value = (object)classPosition ?? System.DBNull.Value;
			dbCommand.Parameters["@levelPosition"].Value = (object)levelPosition ?? System.DBNull.Value;

			if (transaction == null)
				database.ExecuteNonQuery(dbCommand);
			else
				database.ExecuteNonQuery(dbCommand, transaction);
		}

		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string schoolID, string studentID, string termID, string examID, string classID, Nullable<double> marks, string classPosition, string levelPosition)
		{
			GenExamMarks.Update(schoolID, studentID, termID, examID, classID, marks, classPosition, levelPosition, null);
		}

		/// <summary>
		/// genExamMarks must not be null, since the call goes through the instance.
		/// </summary>
		public static void Update(GenExamMarks genExamMarks)
		{
			genExamMarks.Update();
		}

		public static void Update(GenExamMarks genExamMarks, DbTransaction transaction)
		{
			genExamMarks.Update(transaction);
		}

		/// <summary>
		/// Sends this object's properties through the update procedure with a data adapter. Each
		/// parameter is bound by SourceColumn to the same-named column that MapTo creates, and
		/// UpdateDataSet runs the update command once per Modified row, here the single row. No
		/// insert or delete command is passed.
		/// </summary>
		public void Update(DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].GenExamMarks_UPDATE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);

			database.DiscoverParameters(dbCommand);

			dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
			dbCommand.Parameters["@studentID"].SourceColumn = "StudentID";
			dbCommand.Parameters["@termID"].SourceColumn = "TermID";
			dbCommand.Parameters["@examID"].SourceColumn = "ExamID";
			dbCommand.Parameters["@classID"].SourceColumn = "ClassID";
			dbCommand.Parameters["@marks"].SourceColumn = "Marks";
			dbCommand.Parameters["@classPosition"].SourceColumn = "ClassPosition";
			dbCommand.Parameters["@levelPosition"].SourceColumn = "LevelPosition";

			DataSet ds =  new DataSet();
			this.MapTo(ds);
			// AcceptChanges moves the Added row to Unchanged, the only state SetModified accepts;
			// SetModified then marks it Modified so the adapter picks the update command. Without
			// these steps the row would be treated as an insert, and no command for that is given.
			ds.AcceptChanges();
			// Index 0 is the table MapTo just added, since the DataSet starts empty.
			ds.Tables[0].Rows[0].SetModified();

			// UpdateBehavior.Standard is chosen only without a transaction; otherwise the overload
			// taking the caller's transaction is used.
			if (transaction == null)
				database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
			else
				database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
		}

		public void Update()
		{
			this.Update((DbTransaction)null);
		}

		#endregion

		#region DELETE Methods

		/// <summary>
		/// Removes the record named by the four key values, passed by position to
		/// GenExamMarks_DELETE; the other fields play no part.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string schoolID, string studentID, string termID, string examID, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].GenExamMarks_DELETE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, schoolID, studentID, termID, examID);

			if (transaction != null)
			{
				database.ExecuteNonQuery(dbCommand, transaction);
			}
			else
			{
				database.ExecuteNonQuery(dbCommand);
			}
		}

		[DataObjectMethod(DataObjectMethodType.Delete, true)]
		public static void Delete(string schoolID, string studentID, string termID, string examID)
		{
			Delete(schoolID, studentID, termID, examID, null);
		}

		/// <summary>
		/// Same delete, keyed by this object's SchoolID, StudentID, TermID and ExamID.
		/// </summary>
		public void Delete(DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].GenExamMarks_DELETE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, this.SchoolID, this.StudentID, this.TermID, this.ExamID);

			if (transaction != null)
			{
				database.ExecuteNonQuery(dbCommand, transaction);
			}
			else
			{
				database.ExecuteNonQuery(dbCommand);
			}
		}

		public void Delete()
		{
			this.Delete(null);
		}

		#endregion

		#region SEARCH Methods

		/// <summary>
		/// Passes all eight fields by position to GenExamMarks_SEARCH and renames the first result
		/// table to TABLE_NAME so that MapFrom(DataSet) finds it by name.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static GenExamMarks[] Search(string schoolID, string studentID, string termID, string examID, string classID, Nullable<double> marks, string classPosition, string levelPosition)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].GenExamMarks_SEARCH";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, schoolID, studentID, termID, examID, classID, marks, classPosition, levelPosition);
			DataSet ds = database.ExecuteDataSet(dbCommand);

			ds.Tables[0].TableName = TABLE_NAME;
			return GenExamMarks.MapFrom(ds);
		}

		/// <summary>
		/// searchObject must not be null; its eight properties become the criteria.
		/// </summary>
		public static GenExamMarks[] Search(GenExamMarks searchObject)
		{
			return GenExamMarks.Search(searchObject.SchoolID, searchObject.StudentID, searchObject.TermID, searchObject.ExamID, searchObject.ClassID, searchObject.Marks, searchObject.ClassPosition, searchObject.LevelPosition);
		}

		/// <summary>
		/// Passes null for every field and is the default Select method for data-source controls.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static GenExamMarks[] Search()
		{
			return GenExamMarks.Search(null, null, null, null, null, null, null, null);
		}

		#endregion

		/// <summary>
		/// Serves as the DataTable name in DataSets and as the source table for UpdateDataSet. As a
		/// static initializer it is set before any member runs, so its place at the end of the
		/// class does not matter.
		/// </summary>
		private static readonly string TABLE_NAME = "[velveria].[GenExamMarks]";
	}
} // END NAMESPACE
