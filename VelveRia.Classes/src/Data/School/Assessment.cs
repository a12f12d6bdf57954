using System;
using System.ComponentModel;
using System.Data;
using System.Data.Common;
using System.Collections.Generic;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
	/// <summary>
	/// Represents a record from the 'Assessment' table.
	/// </summary>
	[Serializable]
	[DataObject()]
	public class Assessment
		{
		#region PROPERTIES

		/// <summary>
		/// Gets or sets the AssessmentID.
		/// </summary>
		public string AssessmentID
			{
			get { return _assessmentID; }
			set { _assessmentID = value; }
			}
		private string _assessmentID;

		/// <summary>
		/// Gets or sets the ExamID.
		/// </summary>
		public string ExamID
			{
			get { return _examID; }
			set { _examID = value; }
			}
		private string _examID;

		/// <summary>
		/// Gets or sets the Date.
		/// </summary>
		public DateTime? Date
			{
			get { return _date; }
			set { _date = value; }
			}
		private DateTime? _date;

		/// <summary>
		/// Gets or sets the Marks.
		/// </summary>
		public decimal? Marks
			{
			get { return _marks; }
			set { _marks = value; }
			}
		private decimal? _marks;

		/// <summary>
		/// Gets or sets the StudentID.
		/// </summary>
		public string StudentID
			{
			get { return _studentID; }
			set { _studentID = value; }
			}
		private string _studentID;

		/// <summary>
		/// Gets or sets the YearID.
		/// </summary>
		public string YearID
			{
			get { return _yearID; }
			set { _yearID = value; }
			}
		private string _yearID;

		/// <summary>
		/// Gets or sets the SchoolID.
		/// </summary>
		public string SchoolID
			{
			get { return _schoolID; }
			set { _schoolID = value; }
			}
		private string _schoolID;

		/// <summary>
		/// Gets or sets the CourseID.
		/// </summary>
		public string CourseID
			{
			get { return _courseID; }
			set { _courseID = value; }
			}
		private string _courseID;

		/// <summary>
		/// Gets or sets the TermID.
		/// </summary>
		public string TermID
			{
			get { return _termID; }
			set { _termID = value; }
			}
		private string _termID;

		#endregion

		#region DATASET METHODS
		/// <summary>
		/// Private constant to hold the name of the underlying database table.
		/// </summary>
		private static readonly string TABLE_NAME = "[velveria].[Assessment]";

		/// <summary>
		/// Method to map from table columns to DataSet columns.
		/// </summary>
		/// <remarks>
		/// Call this method to create a row and map from the 'Assessment' table to a DataSet.
		/// </remarks>
		protected void MapTo(DataSet ds)
			{
			if(ds == null) ds = new DataSet();
			if(ds.Tables["TABLE_NAME"] == null) ds.Tables.Add(TABLE_NAME);

			// Create the columns
			ds.Tables[TABLE_NAME].Columns.Add("Assessment_ID", typeof(System.String));
			ds.Tables[TABLE_NAME].Columns.Add("Exam_ID", typeof(System.String));
			ds.Tables[TABLE_NAME].Columns.Add("Date", typeof(System.DateTime));
			ds.Tables[TABLE_NAME].Columns.Add("Marks", typeof(System.Decimal));
			ds.Tables[TABLE_NAME].Columns.Add("Student_ID", typeof(System.String));
			ds.Tables[TABLE_NAME].Columns.Add("Year_ID", typeof(System.String));
			ds.Tables[TABLE_NAME].Columns.Add("School_ID", typeof(System.String));
			ds.Tables[TABLE_NAME].Columns.Add("CourseID", typeof(System.String));
			ds.Tables[TABLE_NAME].Columns.Add("TermID", typeof(System.String));

			// Create a new Row
			DataRow _row = ds.Tables[TABLE_NAME].NewRow();

			// Prepare data values for insertion
			if(AssessmentID == null) _row["Assessment_ID"] = System.DBNull.Value; else _row["Assessment_ID"] = AssessmentID;
			if(ExamID == null) _row["Exam_ID"] = System.DBNull.Value; else _row["Exam_ID"] = ExamID;
			if(Date == null) _row["Date"] = System.DBNull.Value; else _row["Date"] = Date;
			if(Marks == null) _row["Marks"] = System.DBNull.Value; else _row["Marks"] = Marks;
			if(StudentID == null) _row["Student_ID"] = System.DBNull.Value; else _row["Student_ID"] = StudentID;
			if(YearID == null) _row["Year_ID"] = System.DBNull.Value; else _row["Year_ID"] = YearID;
			if(SchoolID == null) _row["School_ID"] = System.DBNull.Value; else _row["School_ID"] = SchoolID;
			if(CourseID == null) _row["CourseID"] = System.DBNull.Value; else _row["CourseID"] = CourseID;
			if(TermID == null) _row["TermID"] = System.DBNull.Value; else _row["TermID"] = TermID;

			// Add the Row to the table
			ds.Tables[TABLE_NAME].Rows.Add(_row);
			}

		/// <summary>
		/// Method to map from a DataRow to this object.
		/// </summary>
		/// <remarks>
		/// Call this method to map from a DataRow to this object.
		/// </remarks>
		protected void MapFrom(DataRow dr)
			{
			// Every column is tested for DBNull first, so a database null becomes a null property
			// rather than a conversion error. The result is that all nine columns must be present
			// in the row.
			if(dr["Assessment_ID"]==System.DBNull.Value) AssessmentID = null; else AssessmentID = Convert.ToString(dr["Assessment_ID"]);
			if(dr["Exam_ID"]==System.DBNull.Value) ExamID = null; else ExamID = Convert.ToString(dr["Exam_ID"]);
			// The database column arrives as a boxed value. Convert.ToDateTime and
			// Convert.ToDecimal turn it back into the nullable property type.
			if(dr["Date"]==System.DBNull.Value) Date = null; else Date = Convert.ToDateTime(dr["Date"]);
			if(dr["Marks"]==System.DBNull.Value) Marks = null; else Marks = Convert.ToDecimal(dr["Marks"]);
			if(dr["Student_ID"]==System.DBNull.Value) StudentID = null; else StudentID = Convert.ToString(dr["Student_ID"]);
			if(dr["Year_ID"]==System.DBNull.Value) YearID = null; else YearID = Convert.ToString(dr["Year_ID"]);
			if(dr["School_ID"]==System.DBNull.Value) SchoolID = null; else SchoolID = Convert.ToString(dr["School_ID"]);
			if(dr["CourseID"]==System.DBNull.Value) CourseID = null; else CourseID = Convert.ToString(dr["CourseID"]);
			if(dr["TermID"]==System.DBNull.Value) TermID = null; else TermID = Convert.ToString(dr["TermID"]);
			}

		/// <summary>
		/// Method to map from a DataSet to an array of objects.
		/// </summary>
		/// <remarks>
		/// Call this method to map all rows within a DataSet to an array of <see cref="Assessment"/> objects.
		/// </remarks>
		public static Assessment[] MapFrom(DataSet ds)
			{
			// Initial Checks
			List<Assessment> al = new List<Assessment>();
			if(ds == null) throw new System.ApplicationException("Cannot map to dataset null.");
			// An empty table returns an empty array at this point, before the later checks run.
			if(ds.Tables[TABLE_NAME].Rows.Count == 0) return al.ToArray();
			if(ds.Tables[TABLE_NAME] == null) throw new System.ApplicationException("Cannot find table [velveria].[Assessment] in DataSet.");
			if(ds.Tables[TABLE_NAME].Rows.Count < 1) throw new System.ApplicationException("Table [velveria].[Assessment] is empty.");

			// Iterate through the DataSet and create an array
			foreach(DataRow _dr in ds.Tables[TABLE_NAME].Rows)
			{
			Assessment _i = new Assessment();
			_i.MapFrom(_dr);
			al.Add(_i);
			}
			return al.ToArray();
			}
		#endregion

		#region PUBLIC METHODS
		/// <summary>
		/// Static method to get the Assessment.
		/// </summary>
		/// <remarks>
		/// Corresponds to the SQL stored procedure 'CALL [velveria].Assessment_SELECT'.
		/// </remarks>
		/// <param name="assessmentID">Value for AssessmentID to search on.</param>
		/// <param name="studentID">Value for StudentID to search on.</param>
		/// <param name="schoolID">Value for SchoolID to search on.</param>
		/// <param name="courseID">Value for CourseID to search on.</param>
		/// <param name="termID">Value for TermID to search on.</param>
		/// <returns><see cref="Assessment"/> object populated from the database table [velveria].[Assessment]</returns>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static Assessment Get(string assessmentID, string studentID, string schoolID, string courseID, string termID)
			{
			// Initial Values
			DataSet _ds;

			// Create Instance of Database and SQLCommand Objects
			Database _db = null;
			string _cmd = null;
			_db = DatabaseFactory.CreateDatabase();
			_cmd = String.Concat("[velveria].".ToString(), "Assessment_SELECT");

			// Start Processing
			DbCommand _sc = _db.GetStoredProcCommand(_cmd, assessmentID, studentID, schoolID, courseID, termID);

			// Execute the stored procedure
			_ds = _db.ExecuteDataSet(_sc);

			// Check for Records
			if((_ds==null) || (_ds.Tables[0].Rows.Count==0)) throw new System.ApplicationException("Could not get Assessment ID:"+assessmentID.ToString()+studentID.ToString()+schoolID.ToString()+courseID.ToString()+termID.ToString()+" from Database.");

			// Load the Table Name
			_ds.Tables[0].TableName = TABLE_NAME;

			// Instantiate the object.
			Assessment _obj = new Assessment();
			// Map to this object.
			_obj.MapFrom(_ds.Tables[0].Rows[0]);

			// Return the object
			return _obj;
			}

		/// <summary>
		/// Method to insert a new record.
		/// </summary>
		/// <remarks>
		/// Corresponds to the SQL stored procedure 'CALL [velveria].Assessment_INSERT'.
		/// </remarks>
		/// <param name="assessmentID">Value for AssessmentID to insert.</param>
		/// <param name="examID">Value for ExamID to insert.</param>
		/// <param name="date">Value for Date to insert.</param>
		/// <param name="marks">Value for Marks to insert.</param>
		/// <param name="studentID">Value for StudentID to insert.</param>
		/// <param name="yearID">Value for YearID to insert.</param>
		/// <param name="schoolID">Value for SchoolID to insert.</param>
		/// <param name="courseID">Value for CourseID to insert.</param>
		/// <param name="termID">Value for TermID to insert.</param>
		public void Insert(string assessmentID, string examID, DateTime? date, decimal? marks, string studentID, string yearID, string schoolID, string courseID, string termID, System.Data.Common.DbTransaction transaction)
			{
			// Create Instance of Database and SQLCommand Objects
			Database _db = null;
			string _cmd = null;
			_db = DatabaseFactory.CreateDatabase();
			_cmd = String.Concat("[velveria].".ToString(), "Assessment_INSERT");

			// Start Processing
			DbCommand _sc = _db.GetStoredProcCommand(_cmd, assessmentID, 
				examID, 
				date, 
				marks, 
				studentID, 
				yearID, 
				schoolID, 
				courseID, 
				termID);

			// Execute the stored procedure
			if(transaction == null) _db.ExecuteScalar(_sc); else _db.ExecuteScalar(_sc, transaction);
			}

		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string assessmentID, string examID, DateTime? date, decimal? marks, string studentID, string yearID, string schoolID, string courseID, string termID)
			{
			// Passing null selects the branch that runs without a transaction.
			Insert(assessmentID, examID, date, marks, studentID, yearID, schoolID, courseID, termID, null);
			}

		/// <summary>
		/// Non-static method to insert a new record based on this object.
		/// </summary>
		/// <remarks>
		/// Corresponds to the SQL stored procedure 'CALL [velveria].Assessment_INSERT'.
		/// </remarks>
		public void Insert(System.Data.Common.DbTransaction transaction)
			{
			// This sends the object's current property values to the insert procedure.
			Insert(AssessmentID, ExamID, Date, Marks, StudentID, YearID, SchoolID, CourseID, TermID, transaction);
			}

		/// <summary>
		/// Non-static method to insert a new record based on this object.
		/// </summary>
		/// <remarks>
		/// Corresponds to the SQL stored procedure 'CALL [velveria].Assessment_INSERT'.
		/// </remarks>
		public void Insert()
			{
			Insert(null);
			}

		/// <summary>
		/// Static method to update a record.
		/// </summary>
		/// <remarks>
		/// Corresponds to the SQL stored procedure 'CALL [velveria].Assessment_UPDATE'.
		/// </remarks>
		/// <param name="assessmentID">Value for AssessmentID to update.</param>
		/// <param name="examID">Value for ExamID to update.</param>
		/// <param name="date">Value for Date to update.</param>
		/// <param name="marks">Value for Marks to update.</param>
		/// <param name="studentID">Value for StudentID to update.</param>
		/// <param name="yearID">Value for YearID to update.</param>
		/// <param name="schoolID">Value for SchoolID to update.</param>
		/// <param name="courseID">Value for CourseID to update.</param>
		/// <param name="termID">Value for TermID to update.</param>
		public static void Update(string assessmentID, string examID, DateTime? date, decimal? marks, string studentID, string yearID, string schoolID, string courseID, string termID, System.Data.Common.DbTransaction transaction)
			{
			// Initial Values
			DataSet _ds;

			// Create Instance of Database and SQLCommand Objects
			Database _db = null;
			string _cmd = null;
			_db = DatabaseFactory.CreateDatabase();
			_cmd = String.Concat("[velveria].".ToString(), "Assessment_UPDATE");

			// Discover Parameters for the Stored Procedure
			DbCommand _sc = _db.GetStoredProcCommand(_cmd);
			// Discovery is what makes the name lookups below possible. Each "@name" must exist on
			// the procedure, or the indexer fails before anything runs.
			_db.DiscoverParameters(_sc);

			// Now fill in the parameters
			// Preprocess Parameters
			_sc.Parameters["@assessmentID"].Value = ((object)assessmentID ?? System.DBNull.Value);
			_sc.Parameters["@examID"].Value = ((object)examID ?? System.DBNull.Value);
			_sc.Parameters["@date"].Value = ((object)date ?? System.DBNull.Value);
			_sc.Parameters["@marks"].Value = ((object)marks ?? System.DBNull.Value);
			_sc.Parameters["@studentID"].Value = ((object)studentID ?? System.DBNull.Value);
			_sc.Parameters["@yearID"].Value = ((object)yearID ?? System.DBNull.Value);
			_sc.Parameters["@schoolID"].Value = ((object)schoolID ?? System.DBNull.Value);
			_sc.Parameters["@courseID"].Value = ((object)courseID ?? System.DBNull.Value);
			_sc.Parameters["@termID"].Value = ((object)termID ?? System.DBNull.Value);

			// Execute the command
			if(transaction == null) _db.ExecuteNonQuery(_sc); else _db.ExecuteNonQuery(_sc, transaction);
			}

		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string assessmentID, string examID, DateTime? date, decimal? marks, string studentID, string yearID, string schoolID, string courseID, string termID)
			{
			Update(assessmentID, examID, date, marks, studentID, yearID, schoolID, courseID, termID, null);
			}

		/// <summary>
		/// Static method to update a record.
		/// </summary>
		/// <remarks>
		/// Corresponds to the SQL stored procedure 'CALL [velveria].Assessment_UPDATE'.
		/// </remarks>
		public static void Update(Assessment assessment)
			{
			// This calls the instance Update, which maps the object through a DataSet rather than
			// setting parameter values directly.
			assessment.Update();
			}

		/// <summary>
		/// Static method to update a record.
		/// </summary>
		/// <remarks>
		/// Corresponds to the SQL stored procedure 'CALL [velveria].Assessment_UPDATE'.
		/// </remarks>
		public static void Update(Assessment assessment, System.Data.Common.DbTransaction transaction)
			{
			assessment.Update(transaction);
			}

		/// <summary>
		/// Non-static method to update this record.
		/// </summary>
		/// <remarks>
		/// Corresponds to the SQL stored procedure 'CALL [velveria].Assessment_UPDATE'.
		/// </remarks>
		public void Update(System.Data.Common.DbTransaction transaction)
			{
			// Initial Values
			DataSet _ds;

			// Create Instance of Database, SQLCommand and DataSet Objects
			Database _db = null;
			string _cmd = null;
			_db = DatabaseFactory.CreateDatabase();
			_cmd = String.Concat("[velveria].".ToString(), "Assessment_UPDATE");

			// Discover Parameters for the Stored Procedure
			DbCommand _sc = _db.GetStoredProcCommand(_cmd);
			// Discovery fills the command with the procedure's own parameters, so the lookups
			// below by "@name" depend on the procedure keeping those exact names.
			_db.DiscoverParameters(_sc);

			// Now fill in the parameters
			// Preprocess Parameters
			_sc.Parameters["@assessmentID"].SourceColumn = ("Assessment_ID");
			_sc.Parameters["@examID"].SourceColumn = ("Exam_ID");
			_sc.Parameters["@date"].SourceColumn = ("Date");
			_sc.Parameters["@marks"].SourceColumn = ("Marks");
			_sc.Parameters["@studentID"].SourceColumn = ("Student_ID");
			_sc.Parameters["@yearID"].SourceColumn = ("Year_ID");
			_sc.Parameters["@schoolID"].SourceColumn = ("School_ID");
			_sc.Parameters["@courseID"].SourceColumn = ("CourseID");
			_sc.Parameters["@termID"].SourceColumn = ("TermID");

			// Map to the DataSet
			_ds = new DataSet();
			// This builds a one-row table named TABLE_NAME. UpdateDataSet picks the table by that
			// name, and the row lookup below uses table index 0, so this must be the only table in
			// the set.
			this.MapTo(_ds);
			// Without this step the row added by MapTo stays in the Added state, and it could not
			// be marked Modified.
			_ds.AcceptChanges();
			// AcceptChanges first puts the new row in the Unchanged state. SetModified only works
			// on an Unchanged row. Once the row is marked Modified, UpdateDataSet sends it through
			// the update command rather than treating it as an insert.
			_ds.Tables[0].Rows[0].SetModified();

			// Execute the command
			if(transaction == null) _db.UpdateDataSet(_ds, TABLE_NAME, null, _sc, null, UpdateBehavior.Standard); else _db.UpdateDataSet(_ds, TABLE_NAME, null, _sc, null, transaction);
			}

		/// <summary>
		/// Non-static method to update this record.
		/// </summary>
		/// <remarks>
		/// Corresponds to the SQL stored procedure 'CALL [velveria].Assessment_UPDATE'.
		/// </remarks>
		public void Update()
			{
			this.Update(null);
			}
		/// <summary>
		/// Static method to delete a record.
		/// </summary>
		/// <remarks>
		/// Corresponds to the SQL stored procedure 'CALL [velveria].Assessment_DELETE'.
		/// </remarks>
		/// <param name="assessmentID">Primary Key.</param>
		/// <param name="studentID">Primary Key.</param>
		/// <param name="schoolID">Primary Key.</param>
		/// <param name="courseID">Primary Key.</param>
		/// <param name="termID">Primary Key.</param>
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string assessmentID, string studentID, string schoolID, string courseID, string termID, System.Data.Common.DbTransaction transaction)
			{
			// Create Instance of Database and SQLCommand Objects
			Database _db = null;
			string _cmd = null;
			_db = DatabaseFactory.CreateDatabase();
			_cmd = String.Concat("[velveria].".ToString(), "Assessment_DELETE");

			// Start Processing
			DbCommand _sc = _db.GetStoredProcCommand(_cmd, assessmentID, studentID, schoolID, courseID, termID);

			// Execute the stored procedure
			if(transaction != null) { _db.ExecuteNonQuery(_sc, transaction); } else { _db.ExecuteNonQuery(_sc); }
			}

		[DataObjectMethod(DataObjectMethodType.Delete, true)]
		public static void Delete(string assessmentID, string studentID, string schoolID, string courseID, string termID)
			{
			Delete(assessmentID, studentID, schoolID, courseID, termID, null);
			}

		/// <summary>
		/// Non-static method to delete a record.
		/// </summary>
		/// <remarks>
		/// Corresponds to the SQL stored procedure 'CALL [velveria].Assessment_DELETE'.
		/// </remarks>
		public void Delete(System.Data.Common.DbTransaction transaction)
			{
			// Create Instance of Database and SQLCommand Objects
			Database _db = null;
			string _cmd = null;
			_db = DatabaseFactory.CreateDatabase();
			_cmd = String.Concat("[velveria].".ToString(), "Assessment_DELETE");

			// Start Processing
			DbCommand _sc = _db.GetStoredProcCommand(_cmd, AssessmentID, StudentID, SchoolID, CourseID, TermID);

			// Execute the stored procedure
			if(transaction != null) { _db.ExecuteNonQuery(_sc, transaction); } else { _db.ExecuteNonQuery(_sc); }
			}

		/// <summary>
		/// Non-static method to delete a record.
		/// </summary>
		/// <remarks>
		/// Corresponds to the SQL stored procedure 'CALL [velveria].Assessment_DELETE'.
		/// </remarks>
		public void Delete()
			{
			Delete(null);
			}
		/// <summary>
		/// Static method to select records based on the value of its Primary Key/s.
		/// </summary>
		/// <remarks>
		/// Corresponds to the SQL stored procedure 'CALL [velveria].Assessment_SEARCH'.
		/// </remarks>
		/// <param name="assessmentID">Value for AssessmentID to search on. Use NULL for all records.</param>
		/// <param name="examID">Value for ExamID to search on. Use NULL for all records.</param>
		/// <param name="date">Value for Date to search on. Use NULL for all records.</param>
		/// <param name="marks">Value for Marks to search on. Use NULL for all records.</param>
		/// <param name="studentID">Value for StudentID to search on. Use NULL for all records.</param>
		/// <param name="yearID">Value for YearID to search on. Use NULL for all records.</param>
		/// <param name="schoolID">Primary Key. Use NULL for all records.</param>
		/// <param name="courseID">Primary Key. Use NULL for all records.</param>
		/// <param name="termID">Primary Key. Use NULL for all records.</param>
		/// <returns>An array of <see cref="Assessment"/> objects.</returns>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static Assessment[] Search(string assessmentID, string examID, DateTime? date, decimal? marks, string studentID, string yearID, string schoolID, string courseID, string termID)
			{
			DataSet _ds;

			// Create Instance of Database and SQLCommand Objects
			Database _db = null;
			string _cmd = null;
			_db = DatabaseFactory.CreateDatabase();
			_cmd = String.Concat("[velveria].".ToString(), "Assessment_SEARCH");

			// Start Processing
			DbCommand _sc = _db.GetStoredProcCommand(_cmd, assessmentID, 
				examID, 
				date, 
				marks, 
				studentID, 
				yearID, 
				schoolID, 
				courseID, 
				termID);

			// Execute the stored procedure
			_ds = _db.ExecuteDataSet(_sc);

			// Load the Table Name
			_ds.Tables[0].TableName = TABLE_NAME;

			// Map ro the Object
			return Assessment.MapFrom(_ds);
			}

		/// <summary>
		/// Static method to select records based on the value of its Primary Key/s.
		/// </summary>
		/// <remarks>
		/// Corresponds to the SQL stored procedure 'CALL [velveria].Assessment_SEARCH'.
		/// </remarks>
		/// <param name="searchObject">The <see cref="Assessment"/> object to search on.</param>
		public static Assessment[] Search(Assessment searchObject)
			{
			// This reads the properties straight off the object, so searchObject must not be null.
			// Its null properties act as "match any" for that field.
			return Search(searchObject.AssessmentID, searchObject.ExamID, searchObject.Date, searchObject.Marks, searchObject.StudentID, searchObject.YearID, searchObject.SchoolID, searchObject.CourseID, searchObject.TermID);
			}
		/// <summary>
		/// Search with no parameters.
		/// </summary>
		/// <remarks>
		/// Corresponds to the SQL stored procedure 'CALL [velveria].Assessment_SEARCH'.
		/// </remarks>
		/// <returns>An array of <see cref="Assessment"/> objects.</returns>
		[DataObjectMethod(DataObjectMethodType.Select, true)]public static Assessment[] Search()
			{
			// Null for every field asks the search procedure for all records.
			return Search(null, null, null, null, null, null, null, null, null);
			}
		#endregion
		}
	}
