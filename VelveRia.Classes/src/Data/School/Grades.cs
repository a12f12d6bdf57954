using System;
using System.ComponentModel;
using System.Collections.Generic;

using System.Data;
using System.Data.Common;

using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
	/// <summary>
	/// High level class that maps to database table [velveria].Grades.
	/// <br />Uses the default database defined in your config file.
	/// </summary>
	[Serializable(), DataObjectAttribute(true)]
	public class Grades
	{
		#region Public Members

		/// <summary>
		/// This is the table name used inside the DataSet for mapping. The stored procedure names
		/// below are written out separately.
		/// </summary>
		private static readonly string TABLE_NAME = "[velveria].[Grades]";

		#region Public Members (Fields)

		private string _gradeID = null;
		private string _courseID = null;
		private string _studentID = null;
		private string _classID = null;
		private string _academicYearID = null;
		private string _termID = null;
		private string _schoolID = null;
		/// <summary>
		/// Nullable so that a missing mark is kept as null, not 0. The column is decimal(9, 2), so
		/// for example 87.5 is stored as 87.50.
		/// </summary>
		private Nullable<decimal> _totalMark = null;
		private string _grade = null;

		#endregion

		#region Public Members (Properties)
		
		/// <summary>
		/// Property GradeID 
		/// </summary>
		public string GradeID
		{
			get { return this._gradeID; }
			set { this._gradeID = value; }
		}
		
		/// <summary>
		/// Property CourseID 
		/// </summary>
		public string CourseID
		{
			get { return this._courseID; }
			set { this._courseID = value; }
		}
		
		/// <summary>
		/// Property StudentID 
		/// </summary>
		public string StudentID
		{
			get { return this._studentID; }
			set { this._studentID = value; }
		}
		
		/// <summary>
		/// Property ClassID 
		/// </summary>
		public string ClassID
		{
			get { return this._classID; }
			set { this._classID = value; }
		}
		
		/// <summary>
		/// Property AcademicYearID 
		/// </summary>
		public string AcademicYearID
		{
			get { return this._academicYearID; }
			set { this._academicYearID = value; }
		}
		
		/// <summary>
		/// Property TermID 
		/// </summary>
		public string TermID
		{
			get { return this._termID; }
			set { this._termID = value; }
		}
		
		/// <summary>
		/// Property SchoolID 
		/// </summary>
		public string SchoolID
		{
			get { return this._schoolID; }
			set { this._schoolID = value; }
		}
		
		/// <summary>
		/// Property TotalMark with getter and setter.
		/// Return Null for the property if _totalMark is Null
		/// Set _totalMark to Null if set value is Null
		/// <example><code>System.Nullable&lt;System.Decimal&gt; totalMark</code></example>
		/// </summary>
		public System.Nullable<decimal> TotalMark
		{
			get { return this._totalMark; }
			set {  this._totalMark = value; }
		}
		
		/// <summary>
		/// Property Grade 
		/// </summary>
		public string Grade
		{
			get { return this._grade; }
			set { this._grade = value; }
		}
		
		#endregion Public Members (Properties)

		#region Public Methods

		#region Public Methods (Entity Methods)

		/// <summary>
		/// Adds the nine columns to the TABLE_NAME table and appends one row holding this object's
		/// values, with null written as DBNull. Columns are added on every call, so calling this
		/// twice on the same DataSet fails because the column names already exist.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			if (ds == null)
				ds = new DataSet();
			// Tables["TABLE_NAME"] looks up a table by that literal name, not by the value of
			// TABLE_NAME, so it does not find an existing [velveria].[Grades] table.
			if (ds.Tables["TABLE_NAME"] == null)
				ds.Tables.Add(Grades.TABLE_NAME);

			ds.Tables[TABLE_NAME].Columns.Add("GradeID", typeof(System.String));
			ds.Tables[TABLE_NAME].Columns.Add("CourseID", typeof(System.String));
			ds.Tables[TABLE_NAME].Columns.Add("StudentID", typeof(System.String));
			ds.Tables[TABLE_NAME].Columns.Add("ClassID", typeof(System.String));
			ds.Tables[TABLE_NAME].Columns.Add("AcademicYearID", typeof(System.String));
			ds.Tables[TABLE_NAME].Columns.Add("TermID", typeof(System.String));
			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(System.String));
			ds.Tables[TABLE_NAME].Columns.Add("TotalMark", typeof(System.Decimal));
			ds.Tables[TABLE_NAME].Columns.Add("Grade", typeof(System.String));
			
			// NewRow must come after the columns are added, because the row takes its shape from
			// the table at that moment.
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
			// [velveria].[Grades] to DataRow Grades.GradeID : varchar(50) , null.
			if (GradeID == null)
				dr["GradeID"] = System.DBNull.Value;
			else
				dr["GradeID"] = GradeID; // varchar
			
			// [velveria].[Grades] to DataRow Grades.CourseID : varchar(50) , null.
			if (CourseID == null)
				dr["CourseID"] = System.DBNull.Value;
			else
				dr["CourseID"] = CourseID; // varchar
			
			// [velveria].[Grades] to DataRow Grades.StudentID : varchar(50) , null.
			if (StudentID == null)
				dr["StudentID"] = System.DBNull.Value;
			else
				dr["StudentID"] = StudentID; // varchar
			
			// [velveria].[Grades] to DataRow Grades.ClassID : varchar(50) , null.
			if (ClassID == null)
				dr["ClassID"] = System.DBNull.Value;
			else
				dr["ClassID"] = ClassID; // varchar
			
			// [velveria].[Grades] to DataRow Grades.AcademicYearID : varchar(50) , null.
			if (AcademicYearID == null)
				dr["AcademicYearID"] = System.DBNull.Value;
			else
				dr["AcademicYearID"] = AcademicYearID; // varchar
			
			// [velveria].[Grades] to DataRow Grades.TermID : varchar(50) , null.
			if (TermID == null)
				dr["TermID"] = System.DBNull.Value;
			else
				dr["TermID"] = TermID; // varchar
			
			// [velveria].[Grades] to DataRow Grades.SchoolID : varchar(50) , null.
			if (SchoolID == null)
				dr["SchoolID"] = System.DBNull.Value;
			else
				dr["SchoolID"] = SchoolID; // varchar
			
			// [velveria].[Grades] to DataRow Grades.TotalMark : decimal(9, 2).
			if (!TotalMark.HasValue)
				// Convert null to DBNull.
				dr["TotalMark"] = System.DBNull.Value;
			else
			dr["TotalMark"] = TotalMark; // decimal
			
			// [velveria].[Grades] to DataRow Grades.Grade : varchar(8) , null.
			if (Grade == null)
				dr["Grade"] = System.DBNull.Value;
			else
				dr["Grade"] = Grade; // varchar
			
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}

		/// <summary>
		/// Copies one row into this object's properties. The row must hold all nine columns by
		/// name; DBNull becomes null, and other values go through Convert.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
			// [velveria].[Grades] to DataRow Grades.GradeID : varchar(50) , null.
			if (dr["GradeID"] == System.DBNull.Value)
				GradeID = null;
			else
				GradeID = Convert.ToString(dr["GradeID"]);
			
			// [velveria].[Grades] to DataRow Grades.CourseID : varchar(50) , null.
			if (dr["CourseID"] == System.DBNull.Value)
				CourseID = null;
			else
				CourseID = Convert.ToString(dr["CourseID"]);
			
			// [velveria].[Grades] to DataRow Grades.StudentID : varchar(50) , null.
			if (dr["StudentID"] == System.DBNull.Value)
				StudentID = null;
			else
				StudentID = Convert.ToString(dr["StudentID"]);
			
			// [velveria].[Grades] to DataRow Grades.ClassID : varchar(50) , null.
			if (dr["ClassID"] == System.DBNull.Value)
				ClassID = null;
			else
				ClassID = Convert.ToString(dr["ClassID"]);
			
			// [velveria].[Grades] to DataRow Grades.AcademicYearID : varchar(50) , null.
			if (dr["AcademicYearID"] == System.DBNull.Value)
				AcademicYearID = null;
			else
				AcademicYearID = Convert.ToString(dr["AcademicYearID"]);
			
			// [velveria].[Grades] to DataRow Grades.TermID : varchar(50) , null.
			if (dr["TermID"] == System.DBNull.Value)
				TermID = null;
			else
				TermID = Convert.ToString(dr["TermID"]);
			
			// [velveria].[Grades] to DataRow Grades.SchoolID : varchar(50) , null.
			if (dr["SchoolID"] == System.DBNull.Value)
				SchoolID = null;
			else
				SchoolID = Convert.ToString(dr["SchoolID"]);
			
			// [velveria].[Grades] to DataRow Grades.TotalMark : decimal(9, 2).
			if (dr["TotalMark"] == System.DBNull.Value)
				// If database null then set class to null.
				TotalMark = null;
			else
				TotalMark = Convert.ToDecimal(dr["TotalMark"]);

			// [velveria].[Grades] to DataRow Grades.Grade : varchar(8) , null.
			if (dr["Grade"] == System.DBNull.Value)
				Grade = null;
			else
				Grade = Convert.ToString(dr["Grade"]);
			
		}
		
		/// <summary>
		/// Turns every row of the TABLE_NAME table into a Grades object. A null DataSet throws
		/// ApplicationException, and a table with no rows gives an empty array.
		/// </summary>
		public static Grades[] MapFrom(DataSet ds)
		{			
			List<Grades> list = new List<Grades>();
			DataRow dr;
			Grades grades;
			
			if (ds == null)
				throw(new ApplicationException("Cannot map to dataset null."));
			// An empty result table returns an empty array and never throws, so the later "empty"
			// check below is reached only when rows exist.
			if (ds.Tables[TABLE_NAME].Rows.Count == 0)
				return list.ToArray();
			
			// The table lookup by name returns null when the table is missing; Rows.Count on the
			// line before is already evaluated on it.
			if(ds.Tables[TABLE_NAME]==null)
				throw(new ApplicationException("Cannot find table [velveria].[Grades] in DataSet."));
			if(ds.Tables[TABLE_NAME].Rows.Count < 1)
				throw(new ApplicationException("Table [velveria].[Grades] is empty."));
			
			// Each row becomes a new Grades object, in the order the rows appear in the table.
			foreach (DataRow row in ds.Tables[TABLE_NAME].Rows)
			{
				dr = row;
				grades = new Grades();
				grades.MapFrom(dr);
				list.Add(grades);
			}
			
			return list.ToArray();
			
		}
		
		#endregion
		
		#region Public Methods (Get)

		/// <summary>
		/// Gets one Grades from the database if found else
		/// throws ApplicationException "Could not get Grades ID:x from Database".
		/// </summary>
		/// <returns>
		/// Grades  from database if found else
		/// throws ApplicationException "Could not get Grades ID:x from Database".
		/// </returns>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static VelveRia.Classes.Data.School.Grades Get(String gradeID, String schoolID)
		{
			DataSet ds;
			
			Database db = DatabaseFactory.CreateDatabase();
			string storeProc = "[velveria].Grades_SELECT";
			
			VelveRia.Classes.Data.School.Grades grad = new VelveRia.Classes.Data.School.Grades();

			// Values are matched by position: gradeID first, then schoolID, in the order declared
			// by Grades_SELECT.
			DbCommand dbCommand = db.GetStoredProcCommand(storeProc, gradeID, schoolID);
			ds = db.ExecuteDataSet(dbCommand);
			
			// Only the first returned row is mapped; any further rows are ignored.
			if ( ds != null && ds.Tables[0].Rows.Count != 0)
			{
				// Add tablename;
				ds.Tables[0].TableName = Grades.TABLE_NAME;
				grad.MapFrom(ds.Tables[0].Rows[0]);
				return grad;	
			}
			// Reached when the procedure returns no rows. A null gradeID or schoolID makes
			// ToString throw NullReferenceException here instead.
			throw(new ApplicationException("Could not get Grades ID:" + gradeID.ToString() + schoolID.ToString() + " from Database."));		
		}

		#endregion Public Methods (Get)

		#region Public Methods (Insert)
		
		/// <summary>
		/// Inserts this Grades into database.
		/// </summary>
		/// <returns>
		/// nothing
		/// </returns>
		public void Insert (String gradeID, String courseID, String studentID, String classID, String academicYearID, String termID, String schoolID, Nullable<Decimal> totalMark, String grade, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string storeProc = "[velveria].Grades_INSERT";
			// Values are matched to the procedure's parameters by position, so this argument order
			// must follow the order declared by Grades_INSERT.
			DbCommand dbCommand = db.GetStoredProcCommand(storeProc, gradeID, courseID, studentID, classID, academicYearID, termID, schoolID, totalMark, grade);

			// Without a transaction the library runs the command on its own connection; with one
			// it runs on the transaction's connection, which the caller owns and commits.
			if (transaction == null)
				db.ExecuteScalar(dbCommand);
			else
				db.ExecuteScalar(dbCommand, transaction);
		}
		
		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert (String gradeID, String courseID, String studentID, String classID, String academicYearID, String termID, String schoolID, Nullable<Decimal> totalMark, String grade)
		{
			Insert (gradeID, courseID, studentID, classID, academicYearID, termID, schoolID, totalMark, grade, (DbTransaction) null);
		}

		/// <summary>
		/// Inserts this Grades into database.
		/// </summary>
		/// <returns>
		/// nothing
		/// </returns>
		public void Insert (DbTransaction transaction)
		{
			Insert (this._gradeID, this._courseID, this._studentID, this._classID, this._academicYearID, this._termID, this._schoolID, this._totalMark, this._grade, transaction);
		}
		
		/// <summary>
		/// Inserts this Grades into database.
		/// </summary>
		/// <returns>
		/// nothing
		/// </returns>
		public void Insert ()
		{
			Insert ((DbTransaction) null);
		}
		
		#endregion Public Methods (Insert)
		
		#region Public Methods (Update)
		
		/// <summary>
		/// Updates this Grades into the database.
		/// </summary>
		/// <returns>
		/// nothing
		/// </returns>
		public static void Update (String gradeID, String courseID, String studentID, String classID, String academicYearID, String termID, String schoolID, Nullable<Decimal> totalMark, String grade, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string storeProc = "[velveria].Grades_UPDATE";
			DbCommand dbCommand = db.GetStoredProcCommand(storeProc);
			// Parameters are discovered and then set by name, so the order of the procedure's
			// parameters does not matter here, unlike in Insert, Delete and Search.
			db.DiscoverParameters(dbCommand);
			dbCommand.Parameters["@gradeID"].Value = gradeID;
			dbCommand.Parameters["@courseID"].Value = (object)courseID ?? DBNull.Value;
			dbCommand.Parameters["@studentID"].Value = (object)studentID ?? DBNull.Value;
			dbCommand.Parameters["@classID"].Value = (object)classID ?? DBNull.Value;
			dbCommand.Parameters["@academicYearID"].Value = (object)academicYearID ?? DBNull.Value;
			dbCommand.Parameters["@termID"].Value = (object)termID ?? DBNull.Value;
			dbCommand.Parameters["@schoolID"].Value = schoolID;
			dbCommand.Parameters["@totalMark"].Value = (object)totalMark ?? DBNull.Value;
			dbCommand.Parameters["@grade"].Value = (object)grade ?? DBNull.Value;
			if (transaction == null)
				db.ExecuteNonQuery(dbCommand);
			else
				db.ExecuteNonQuery(dbCommand, transaction);
		}
		
		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update (String gradeID, String courseID, String studentID, String classID, String academicYearID, String termID, String schoolID, Nullable<Decimal> totalMark, String grade)
		{
			Update (gradeID, courseID, studentID, classID, academicYearID, termID, schoolID, totalMark, grade, (DbTransaction) null);
		}
		
		public static void Update (Grades grades)
		{
			// A null grades argument throws NullReferenceException here.
			grades.Update();
		}
		
		public static void Update (Grades grades, DbTransaction transaction)
		{
			grades.Update (transaction);
		}
		
		/// <summary>
		/// Updates this Grades into the database.
		/// </summary>
		/// <returns>
		/// nothing
		/// </returns>
		public void Update (DbTransaction transaction)
		{
			DataSet ds;
			
			Database db = DatabaseFactory.CreateDatabase();
			string storeProc = "[velveria].Grades_UPDATE";
			DbCommand dbCommand = db.GetStoredProcCommand(storeProc);
			// DiscoverParameters asks the database for the procedure's parameter list, so the
			// "@..." names looked up below must match the procedure exactly or the indexer throws.
			db.DiscoverParameters(dbCommand);
			// With SourceColumn set, UpdateDataSet fills each parameter from the same-named column
			// of the row built by MapTo, so these names must match the column names MapTo adds.
			dbCommand.Parameters["@gradeID"].SourceColumn = "GradeID";
			dbCommand.Parameters["@courseID"].SourceColumn = "CourseID";
			dbCommand.Parameters["@studentID"].SourceColumn = "StudentID";
			dbCommand.Parameters["@classID"].SourceColumn = "ClassID";
			dbCommand.Parameters["@academicYearID"].SourceColumn = "AcademicYearID";
			dbCommand.Parameters["@termID"].SourceColumn = "TermID";
			dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
			dbCommand.Parameters["@totalMark"].SourceColumn = "TotalMark";
			dbCommand.Parameters["@grade"].SourceColumn = "Grade";
			ds = new DataSet();
			MapTo(ds);
			// AcceptChanges first turns the freshly added row from Added into Unchanged, so that
			// SetModified on the next line is allowed.
			ds.AcceptChanges();
			// Marking the row Modified after AcceptChanges is what makes UpdateDataSet send it
			// through the update command; a row left Added would go to the insert command, which
			// is null here.
			ds.Tables[0].Rows[0].SetModified();
			
			if (transaction == null)
				db.UpdateDataSet(ds, Grades.TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
			else
				db.UpdateDataSet(ds, Grades.TABLE_NAME, null, dbCommand, null, transaction);
		}
		
		/// <summary>
		/// Updates this Grades into the database.
		/// </summary>
		/// <returns>
		/// nothing
		/// </returns>
		public void Update ()
		{
			this.Update ((DbTransaction) null);
		}
		
		#endregion Public Methods (Update)

		#region Public Methods (Delete)
		
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(String gradeID, String schoolID, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string storeProc = "[velveria].Grades_DELETE";
			
			DbCommand dbCommand = db.GetStoredProcCommand(storeProc, gradeID, schoolID);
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
		public static void Delete(String gradeID, String schoolID)
		{
			Delete (gradeID, schoolID, (DbTransaction) null);
		}
		
		/// <summary>
		/// Delete this Grades from the database.
		/// </summary>
		/// <returns>
		/// nothing
		/// </returns>
		public void Delete (DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string storeProc = "[velveria].Grades_DELETE";
			
			// Only GradeID and SchoolID identify the record to delete; the other fields are
			// ignored.
			DbCommand dbCommand = db.GetStoredProcCommand(storeProc, this.GradeID, this.SchoolID);
			if (transaction != null)
			{
				db.ExecuteNonQuery(dbCommand, transaction);
			}
			else
			{
				db.ExecuteNonQuery(dbCommand);
			}
		}
		
		/// <summary>
		/// Delete this Grades from the database.
		/// </summary>
		/// <returns>
		/// nothing
		/// </returns>
		public void Delete ()
		{
			this.Delete ((DbTransaction) null);
		}

		#endregion Public Methods (Delete)

		#region Public Methods (Search)
		
		/// <summary>
		/// Searches the database to find any number of Grades
		/// </summary>
		/// <returns>
		/// An array of Grades
		/// </returns>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static VelveRia.Classes.Data.School.Grades[] Search(String gradeID, String courseID, String studentID, String classID, String academicYearID, String termID, String schoolID, Nullable<Decimal> totalMark, String grade)
		{
			DataSet ds;
			
			Database db = DatabaseFactory.CreateDatabase();
			string storeProc = "[velveria].Grades_SEARCH";
			
			// A null argument is passed on to the procedure as a parameter value; how
			// Grades_SEARCH treats nulls decides whether a field filters the search.
			DbCommand dbCommand = db.GetStoredProcCommand(storeProc, gradeID, courseID, studentID, classID, academicYearID, termID, schoolID, totalMark, grade);

			ds = db.ExecuteDataSet(dbCommand);
			// MapFrom(DataSet) looks the table up by TABLE_NAME, so the first result table is
			// renamed before mapping.
			ds.Tables[0].TableName = Grades.TABLE_NAME;
			return MapFrom(ds);		
		}
		
		/// <summary>
		/// Searches the database to find any number of Grades
		/// </summary>
		/// <returns>
		/// An array of Grades
		/// </returns>
		public static VelveRia.Classes.Data.School.Grades[] Search(VelveRia.Classes.Data.School.Grades searchObject)
		{
			// A null searchObject throws NullReferenceException here.
			return Search(searchObject.GradeID, searchObject.CourseID, searchObject.StudentID, searchObject.ClassID, searchObject.AcademicYearID, searchObject.TermID, searchObject.SchoolID, searchObject.TotalMark, searchObject.Grade);
		}
		
		/// <summary>
		/// Searches the database to find any number of Grades
		/// </summary>
		/// <returns>
		/// An array of Grades
		/// </returns>
		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static VelveRia.Classes.Data.School.Grades[] Search()
		{
			// All nine criteria are null, so the result depends on how Grades_SEARCH handles null
			// parameters.
			return Search(null, null, null, null, null, null, null, null, null);
		}

		#endregion Public Methods (Search)

		#endregion Public Methods
		#endregion Public Members
		#region Constructors

		/// <summary>
		/// Constructor that takes no arguments.
		/// </summary>
		public Grades ()
		{
		}
		
		#endregion Constructors
	}
}
