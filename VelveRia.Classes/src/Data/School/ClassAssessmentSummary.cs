namespace VelveRia.Classes.Data.School
{ 
    using System;
    using System.Data;
    using System.Data.SqlClient;
    using System.Collections.Generic;
    using System.ComponentModel;
    using Microsoft.Practices.EnterpriseLibrary.Data;
    using System.Data.Common;
    
    /// <summary>
    /// Represents a record of the [velveria].[ClassAssessmentSummary] table in the VelveRia database.
    /// </summary> 
    [Serializable]
    [DataObject]
    public class ClassAssessmentSummary 
    {
		
		#region Private members.

		private string _schoolID;
		private string _studentID;
		private string _termID;
		private string _classID;
		private string _subjectID;
		private double? _totalMarks;
		private string _grade;
		private string _classPosition;
		private string _levelPosition;
		private string _remarks;

		#endregion
		
		#region Public properties.
		
        /// <summary>
        /// Gets or sets the school I.D.
        /// </summary>
        /// <value>The school I.D.</value>
        public string SchoolID
        {
            get { return _schoolID; }
            set { _schoolID = value; }
        }

        /// <summary>
        /// Gets or sets the student I.D.
        /// </summary>
        /// <value>The student I.D.</value>
        public string StudentID
        {
            get { return _studentID; }
            set { _studentID = value; }
        }

        /// <summary>
        /// Gets or sets the term I.D.
        /// </summary>
        /// <value>The term I.D.</value>
        public string TermID
        {
            get { return _termID; }
            set { _termID = value; }
        }

        /// <summary>
        /// Gets or sets the class I.D.
        /// </summary>
        /// <value>The class I.D.</value>
        public string ClassID
        {
            get { return _classID; }
            set { _classID = value; }
        }

        /// <summary>
        /// Gets or sets the subject I.D.
        /// </summary>
        /// <value>The subject I.D.</value>
        public string SubjectID
        {
            get { return _subjectID; }
            set { _subjectID = value; }
        }

        /// <summary>
        /// Gets or sets the total marks.
        /// </summary>
        /// <value>The total marks.</value>
        public double? TotalMarks
        {
            get { return _totalMarks; }
            set { _totalMarks = value; }
        }

        /// <summary>
        /// Gets or sets the grade.
        /// </summary>
        /// <value>The grade.</value>
        public string Grade
        {
            get { return _grade; }
            set { _grade = value; }
        }

        /// <summary>
        /// Gets or sets the class position.
        /// </summary>
        /// <value>The class position.</value>
        public string ClassPosition
        {
            get { return _classPosition; }
            set { _classPosition = value; }
        }

        /// <summary>
        /// Gets or sets the level position.
        /// </summary>
        /// <value>The level position.</value>
        public string LevelPosition
        {
            get { return _levelPosition; }
            set { _levelPosition = value; }
        }

        /// <summary>
        /// Gets or sets the remarks.
        /// </summary>
        /// <value>The remarks.</value>
        public string Remarks
        {
            get { return _remarks; }
            set { _remarks = value; }
        }

		#endregion
        
        #region Private methods.
        
        /// <summary>
        /// Used both as the DataTable name and as the name the result tables are renamed to; it is
        /// not sent to the database.
        /// </summary>
        private static readonly string TABLE_NAME = "[velveria].[ClassAssessmentSummary]";
        
        /// <summary>
        /// Maps to dataset.
        /// </summary>
        /// <param name="ds">The ds.</param>
        protected void MapTo(DataSet ds)
        {
            // Adds the schema columns and one row with this object's values to the named table.
            // The columns are added on every call, so the method expects a table that does not
            // already have them.
            DataRow dr;
            
            // This new DataSet exists only inside the method, so a caller passing null gets
            // nothing back.
            if (ds == null)
                ds = new System.Data.DataSet();
            
            if (ds.Tables["TABLE_NAME"] == null)
                ds.Tables.Add(TABLE_NAME);

			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("StudentID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("TermID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("ClassID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("SubjectID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("TotalMarks", typeof(double));
			ds.Tables[TABLE_NAME].Columns.Add("Grade", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("ClassPosition", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("LevelPosition", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Remarks", typeof(string));
			
			dr = ds.Tables[TABLE_NAME].NewRow();
            
			// Null properties are stored as DBNull.Value so the row, and the parameters filled
			// from it, carry a database NULL.
			if (SchoolID == null)
				dr["SchoolID"] = DBNull.Value;
			else
				dr["SchoolID"] = SchoolID;
			if (StudentID == null)
				dr["StudentID"] = DBNull.Value;
			else
				dr["StudentID"] = StudentID;
			if (TermID == null)
				dr["TermID"] = DBNull.Value;
			else
				dr["TermID"] = TermID;
			if (ClassID == null)
				dr["ClassID"] = DBNull.Value;
			else
				dr["ClassID"] = ClassID;
			if (SubjectID == null)
				dr["SubjectID"] = DBNull.Value;
			else
				dr["SubjectID"] = SubjectID;
			// The nullable double is unwrapped only when it has a value; an empty value becomes
			// DBNull.
			if (!TotalMarks.HasValue)
				dr["TotalMarks"] = DBNull.Value;
			else
				dr["TotalMarks"] = TotalMarks;
			if (Grade == null)
				dr["Grade"] = DBNull.Value;
			else
				dr["Grade"] = Grade;
			if (ClassPosition == null)
				dr["ClassPosition"] = DBNull.Value;
			else
				dr["ClassPosition"] = ClassPosition;
			if (LevelPosition == null)
				dr["LevelPosition"] = DBNull.Value;
			else
				dr["LevelPosition"] = LevelPosition;
			if (Remarks == null)
				dr["Remarks"] = DBNull.Value;
			else
				dr["Remarks"] = Remarks;

            ds.Tables[TABLE_NAME].Rows.Add(dr);
        }

        /// <summary>
        /// Maps from row.
        /// </summary>
        /// <param name="dr">The dr.</param>
        protected void MapFrom(DataRow dr)
        {
			// Each column is read by name, so the row must contain all ten columns, or the indexer
			// throws. DBNull becomes null; other values are converted with Convert.
			if (dr["SchoolID"] == DBNull.Value)
				SchoolID = null;
			else
				SchoolID = Convert.ToString(dr["SchoolID"]);

			if (dr["StudentID"] == DBNull.Value)
				StudentID = null;
			else
				StudentID = Convert.ToString(dr["StudentID"]);

			if (dr["TermID"] == DBNull.Value)
				TermID = null;
			else
				TermID = Convert.ToString(dr["TermID"]);

			if (dr["ClassID"] == DBNull.Value)
				ClassID = null;
			else
				ClassID = Convert.ToString(dr["ClassID"]);

			if (dr["SubjectID"] == DBNull.Value)
				SubjectID = null;
			else
				SubjectID = Convert.ToString(dr["SubjectID"]);

			if (dr["TotalMarks"] == DBNull.Value)
				TotalMarks = null;
			else
				TotalMarks = Convert.ToDouble(dr["TotalMarks"]);

			if (dr["Grade"] == DBNull.Value)
				Grade = null;
			else
				Grade = Convert.ToString(dr["Grade"]);

			if (dr["ClassPosition"] == DBNull.Value)
				ClassPosition = null;
			else
				ClassPosition = Convert.ToString(dr["ClassPosition"]);

			if (dr["LevelPosition"] == DBNull.Value)
				LevelPosition = null;
			else
				LevelPosition = Convert.ToString(dr["LevelPosition"]);

			if (dr["Remarks"] == DBNull.Value)
				Remarks = null;
			else
				Remarks = Convert.ToString(dr["Remarks"]);

        }

        /// <summary>
        /// Maps to collection.
        /// </summary>
        /// <param name="ds">The ds.</param>
        /// <returns>An array of ClassAssessmentSummary objects containing the data.</returns>
        public static ClassAssessmentSummary[] MapFrom(DataSet ds)
        {
            List<ClassAssessmentSummary> classassessmentsummaryList = new List<ClassAssessmentSummary>();
            
            // A null DataSet is an error here, while an empty table gives an empty array.
            if (ds == null)
                throw new ApplicationException("Cannot map to dataset null.");
            
            // The table is found by TABLE_NAME, so callers must rename the result table first, as
            // Search does.
            if (ds.Tables[TABLE_NAME].Rows.Count == 0)
                return classassessmentsummaryList.ToArray();
            
            if (ds.Tables[TABLE_NAME] == null)
                throw new ApplicationException("Cannot find table [velveria].[ClassAssessmentSummary] in DataSet.");
            
            if (ds.Tables[TABLE_NAME].Rows.Count < 1)
                throw new ApplicationException("Table [velveria].[ClassAssessmentSummary] is empty.");

            // Each row becomes its own new object, in row order.
            foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
            {
                ClassAssessmentSummary classassessmentsummary = new ClassAssessmentSummary();
                classassessmentsummary.MapFrom(dr);
                classassessmentsummaryList.Add(classassessmentsummary);
            }

            return classassessmentsummaryList.ToArray();
        }

		#endregion
		
		#region Public methods.

		#region SELECT
		
		/// <summary>
        /// Gets a [velveria].[ClassAssessmentSummary] record as a ClassAssessmentSummary object.
		/// </summary>
        [DataObjectMethod(DataObjectMethodType.Select)]
		public static ClassAssessmentSummary Get(string schoolID, string studentID, string termID, string classID, string subjectID)
        {
            DataSet ds;
            // Each call builds a Database from the default configuration, so no connection or
            // state is shared between calls.
            Database db = DatabaseFactory.CreateDatabase();
            string sp =  "[velveria].ClassAssessmentSummary_SELECT";
            
            ClassAssessmentSummary _classassessmentsummary = new ClassAssessmentSummary();

            // Values are matched to the procedure's parameters by position, so this order must
            // stay the same as the order of the key parameters in ClassAssessmentSummary_SELECT.
            DbCommand cmd = db.GetStoredProcCommand(sp, schoolID, studentID, termID, classID, subjectID);
            ds = db.ExecuteDataSet(cmd);
            
            // A missing record is reported as an ApplicationException, not as a null return, so
            // callers must catch it.
            if (ds == null || ds.Tables[0].Rows.Count == 0)
                throw new ApplicationException("Could not get ClassAssessmentSummary ID:" + schoolID.ToString() + studentID.ToString() + termID.ToString() + classID.ToString() + subjectID.ToString() + " from Database.");

            // The table is renamed so the result can be looked up by TABLE_NAME, as the other
            // mapping code does.
            ds.Tables[0].TableName = TABLE_NAME;
            // Only the first row is used; any further rows returned by the procedure are ignored.
            _classassessmentsummary.MapFrom(ds.Tables[0].Rows[0]);

            return _classassessmentsummary;
        }

		#endregion

		#region INSERT

		/// <summary>
		/// Inserts the specified school I.D..
		/// </summary>
		/// <param name="schoolID">The school I.D..</param>
		/// <param name="studentID">The student I.D..</param>
		/// <param name="termID">The term I.D..</param>
		/// <param name="classID">The class I.D..</param>
		/// <param name="subjectID">The subject I.D..</param>
		/// <param name="totalMarks">The total marks.</param>
		/// <param name="grade">The grade.</param>
		/// <param name="classPosition">The class position.</param>
		/// <param name="levelPosition">The level position.</param>
		/// <param name="remarks">The remarks.</param>
		/// <param name="transaction">The transaction.</param>
		public void Insert(string schoolID, string studentID, string termID, string classID, string subjectID, double? totalMarks, string grade, string classPosition, string levelPosition, string remarks, DbTransaction transaction)
		{
		    Database db = DatabaseFactory.CreateDatabase();
			string sp = "[velveria].ClassAssessmentSummary_INSERT";
			// The ten values are bound by position, so their order must match the parameters of
			// ClassAssessmentSummary_INSERT. The scalar result is discarded.
			DbCommand cmd = db.GetStoredProcCommand(sp, schoolID, studentID, termID, classID, subjectID, totalMarks, grade, classPosition, levelPosition, remarks);
			// With no transaction the command runs on its own connection; otherwise it joins the
			// caller's transaction and connection.
			if (transaction == null)
			    db.ExecuteScalar(cmd);
			else
			    db.ExecuteScalar(cmd, transaction);
		}

		/// <summary>
        /// Inserts a record into the [velveria].[ClassAssessmentSummary] table.
		/// </summary>
        [DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string schoolID, string studentID, string termID, string classID, string subjectID, double? totalMarks, string grade, string classPosition, string levelPosition, string remarks)
        {
			// Passing null runs the insert without a transaction.
			Insert(schoolID, studentID, termID, classID, subjectID, totalMarks, grade, classPosition, levelPosition, remarks, null);
		}
        
		/// <summary>
        /// Inserts a record into the [velveria].[ClassAssessmentSummary] table.
		/// </summary>
		public void Insert(DbTransaction transaction)
        {
			// Writes the object's current property values, including nulls, as a new record.
			Insert(SchoolID, StudentID, TermID, ClassID, SubjectID, TotalMarks, Grade, ClassPosition, LevelPosition, Remarks, transaction);
		}
		
		/// <summary>
        /// Inserts a record into the [velveria].[ClassAssessmentSummary] table.
		/// </summary>
		public void Insert()
        {
			Insert(null);
        }
        
		#endregion
		
		#region UPDATE

		/// <summary>
        /// Updates a record in the [velveria].[ClassAssessmentSummary] table.
		/// </summary>
		public static void Update(string schoolID, string studentID, string termID, string classID, string subjectID, double? totalMarks, string grade, string classPosition, string levelPosition, string remarks, DbTransaction transaction)
        {
            DataSet ds;
            Database db = DatabaseFactory.CreateDatabase();
            string sp = "[velveria].ClassAssessmentSummary_UPDATE";
            DbCommand cmd = db.GetStoredProcCommand(sp);
            
            // Fetches the procedure's parameter list from the database, which costs a round trip.
            // The names set below must match the procedure's parameter names exactly, or the
            // indexer will fail.
            db.DiscoverParameters(cmd);
            
			cmd.Parameters["@schoolID"].Value = (object)schoolID ?? DBNull.Value;
			cmd.Parameters["@studentID"].Value = (object)studentID ?? DBNull.Value;
			cmd.Parameters["@termID"].Value = (object)termID ?? DBNull.Value;
			cmd.Parameters["@classID"].Value = (object)classID ?? DBNull.Value;
			cmd.Parameters["@subjectID"].Value = (object)subjectID ?? DBNull.Value;
			// A null totalMarks is assigned as DBNull.Value here, like the values built by
			// MapTo.
			cmd.Parameters["@totalMarks"].Value = (object)totalMarks ?? DBNull.Value;
			cmd.Parameters["@grade"].Value = (object)grade ?? DBNull.Value;
			cmd.Parameters["@classPosition"].Value = (object)classPosition ?? DBNull.Value;
			cmd.Parameters["@levelPosition"].Value = (object)levelPosition ?? DBNull.Value;
			cmd.Parameters["@remarks"].Value = (object)remarks ?? DBNull.Value;
            
            if (transaction == null)
                db.ExecuteNonQuery(cmd);
            else
                db.ExecuteNonQuery(cmd, transaction);
        }

		/// <summary>
        /// Overload method for a record in the [velveria].[ClassAssessmentSummary] table.
		/// </summary>
        [DataObjectMethod(DataObjectMethodType.Update, true)]
        public static void Update(string schoolID, string studentID, string termID, string classID, string subjectID, double? totalMarks, string grade, string classPosition, string levelPosition, string remarks)
        {
			Update(schoolID, studentID, termID, classID, subjectID, totalMarks, grade, classPosition, levelPosition, remarks, null);
		}
		
		/// <summary>
        /// Updates a record in the [velveria].[ClassAssessmentSummary] table.
		/// </summary>
        public static void Update(ClassAssessmentSummary classAssessmentSummary)
        {
            // Saves the object's current values through the DataSet-based update, keyed by its
            // five ID properties.
            classAssessmentSummary.Update();
        }
        
        /// <summary>
        /// Updates a record in the [velveria].[ClassAssessmentSummary] table.
        /// </summary>
        public static void Update(ClassAssessmentSummary classAssessmentSummary, DbTransaction transaction)
        {
            classAssessmentSummary.Update(transaction);
        }
		
		/// <summary>
        /// Updates a record in the [velveria].[ClassAssessmentSummary] table.
		/// </summary>
        public void Update(DbTransaction transaction)
        {
            DataSet ds;
            Database db = DatabaseFactory.CreateDatabase();
            string sp = "[velveria].ClassAssessmentSummary_UPDATE";
            DbCommand cmd = db.GetStoredProcCommand(sp);
            
            // Parameter names are discovered from the procedure, and then each one is bound to a
            // column of the row built by MapTo.
            db.DiscoverParameters(cmd);
            
			// SourceColumn names must match the column names added in MapTo, or the adapter cannot
			// fill the parameter from the row.
			cmd.Parameters["@schoolID"].SourceColumn = "SchoolID";
			cmd.Parameters["@studentID"].SourceColumn = "StudentID";
			cmd.Parameters["@termID"].SourceColumn = "TermID";
			cmd.Parameters["@classID"].SourceColumn = "ClassID";
			cmd.Parameters["@subjectID"].SourceColumn = "SubjectID";
			cmd.Parameters["@totalMarks"].SourceColumn = "TotalMarks";
			cmd.Parameters["@grade"].SourceColumn = "Grade";
			cmd.Parameters["@classPosition"].SourceColumn = "ClassPosition";
			cmd.Parameters["@levelPosition"].SourceColumn = "LevelPosition";
			cmd.Parameters["@remarks"].SourceColumn = "Remarks";
            
            ds = new DataSet();
            // Builds a one-row table holding the current property values, with DBNull in place of
            // nulls.
            MapTo(ds);
            // A new row starts in the Added state and would be sent to the insert command, which
            // is null here. Accepting changes first and then marking the row Modified sends it to
            // the update command instead.
            ds.AcceptChanges();
            // this is required to force the update on a single record.
            ds.Tables[0].Rows[0].SetModified();
            
            // Standard behavior: if the row fails to update, the adapter raises an error rather
            // than going on.
            if (transaction == null)
                db.UpdateDataSet(ds, TABLE_NAME, null, cmd, null, UpdateBehavior.Standard);
            else
                db.UpdateDataSet(ds, TABLE_NAME, null, cmd, null, transaction);
        }
        
		/// <summary>
        /// Updates a record in the [velveria].[ClassAssessmentSummary] table.
		/// </summary>
        public void Update()
        {
			// The cast picks this overload rather than the static Update(ClassAssessmentSummary).
			Update((DbTransaction)null);
        }
        
		#endregion
		
		#region DELETE
		
		/// <summary>
        /// Deletes a record from the [velveria].[ClassAssessmentSummary] table by its primary key.
		/// </summary>
        [DataObjectMethod(DataObjectMethodType.Delete)]
		public static void Delete(string schoolID, string studentID, string termID, string classID, string subjectID, DbTransaction transaction)
		{
			// Create instance of Database class.
            Database db = DatabaseFactory.CreateDatabase();
            string sp = "[velveria].ClassAssessmentSummary_DELETE";
			// The five key values are passed by position and must follow the parameter order of
			// ClassAssessmentSummary_DELETE.
			DbCommand cmd = db.GetStoredProcCommand(sp, schoolID, studentID, termID, classID, subjectID);
			if (transaction != null)
			{
                db.ExecuteNonQuery(cmd, transaction);
			}
			else
			{
                db.ExecuteNonQuery(cmd);
			}
		}
		
		/// <summary>
        /// Deletes a record from the [velveria].[ClassAssessmentSummary] table by its primary key.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Delete, true)]
		public static void Delete(string schoolID, string studentID, string termID, string classID, string subjectID)
		{
		    // Passing null runs the delete without a transaction.
		    Delete(schoolID, studentID, termID, classID, subjectID, null);
		}
        
		/// <summary>
        /// Deletes a record from the [velveria].[ClassAssessmentSummary] table by its primary key.
		/// </summary>        
		public void Delete(DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sp = "[velveria].ClassAssessmentSummary_DELETE";
			// Deletes using the object's current key properties; the other fields are not sent.
			DbCommand cmd = db.GetStoredProcCommand(sp, SchoolID, StudentID, TermID, ClassID, SubjectID);
			if (transaction != null)
			{
                db.ExecuteNonQuery(cmd, transaction);
			}
			else
			{
                db.ExecuteNonQuery(cmd);
			}
		}
		
		/// <summary>
        /// Deletes a record from the [velveria].[ClassAssessmentSummary] table by its primary key.
		/// </summary>
		public void Delete()
		{
			Delete(null);
		}
		
		#endregion
		
		#region SEARCH

		/// <summary>
		/// Searches the specified school I.D..
		/// </summary>
		/// <param name="schoolID">The school I.D..</param>
		/// <param name="studentID">The student I.D..</param>
		/// <param name="termID">The term I.D..</param>
		/// <param name="classID">The class I.D..</param>
		/// <param name="subjectID">The subject I.D..</param>
		/// <param name="totalMarks">The total marks.</param>
		/// <param name="grade">The grade.</param>
		/// <param name="classPosition">The class position.</param>
		/// <param name="levelPosition">The level position.</param>
		/// <param name="remarks">The remarks.</param>
		/// <returns></returns>
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static ClassAssessmentSummary[] Search(string schoolID, string studentID, string termID, string classID, string subjectID, double? totalMarks, string grade, string classPosition, string levelPosition, string remarks)
        {
            DataSet ds;
            Database db = DatabaseFactory.CreateDatabase();
            string sp = "[velveria].ClassAssessmentSummary_SEARCH";
            
			// All ten values are passed by position in the procedure's parameter order; null
			// arguments are sent as they are.
			DbCommand cmd = db.GetStoredProcCommand(sp, schoolID, studentID, termID, classID, subjectID, totalMarks, grade, classPosition, levelPosition, remarks);
			ds = db.ExecuteDataSet(cmd);
            // The renaming is required because MapFrom(DataSet) looks the table up by TABLE_NAME.
            ds.Tables[0].TableName = TABLE_NAME;
            return MapFrom(ds);
        }
        
        /// <summary>
        /// Searches the specified search object.
        /// </summary>
        /// <param name="searchObject">The search object.</param>
        /// <returns>An array of ClassAssessmentSummary objects containing the result of the search operation.</returns>
        public static ClassAssessmentSummary[] Search(ClassAssessmentSummary searchObject)
        {
            // The searchObject must not be null; its properties, including nulls, become the
            // search values.
            return Search(searchObject.SchoolID, searchObject.StudentID, searchObject.TermID, searchObject.ClassID, searchObject.SubjectID, searchObject.TotalMarks, searchObject.Grade, searchObject.ClassPosition, searchObject.LevelPosition, searchObject.Remarks);
        }
        
        /// <summary>
        /// Searches all ClassAssessmentSummary records.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, true)]
        public static ClassAssessmentSummary[] Search()
        {
			// Passes null for every search value; this is the overload that is marked as the
			// default select for data binding and documented as returning all records.
			return Search(null, null, null, null, null, null, null, null, null, null);
        }
        
		#endregion

		#endregion

    }
}
