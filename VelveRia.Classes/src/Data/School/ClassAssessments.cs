namespace VelveRia.Classes.Data.School
{
    using System;
    using System.Collections.Generic;
    using System.Data;
    using System.Data.Common;

    using Microsoft.Practices.EnterpriseLibrary.Data;

    using VelveRia.Classes.Data;

    /// <summary>
    /// Generic Class Wraps [velveria].ClassAssessments table
    /// </summary>
    [Serializable]
	[global::System.ComponentModel.DataObject()]
    public class ClassAssessments
    {
        /// <summary>
        /// Every key is a string, and mark and date are nullable, so a record can hold missing
        /// values that are written out as DBNull.
        /// </summary>
        private string _assessmentID;
        private string _schoolID;
        private string _studentID;
        private string _examTypeID;
        private string _classID;
        private string _subjectID;
        private string _termID;
        /// <summary>
        /// A null mark means no mark is recorded, which is different from a mark of zero.
        /// </summary>
        private double? _mark;
        private DateTime? _assessmentDate;

        /// <summary>
        /// Gets or sets the assessment ID.
        /// </summary>
        /// <value>Assessment ID.</value>
        public string AssessmentID
        {
            get {return _assessmentID;}
            set {_assessmentID = value;}
        }
        
        /// <summary>
        /// Gets or sets the school ID.
        /// </summary>
        /// <value>School ID.</value>
        public string SchoolID
        {
            get {return _schoolID;}
            set {_schoolID = value;}
        }
        
        /// <summary>
        /// Gets or sets the student ID.
        /// </summary>
        /// <value>Student ID.</value>
        public string StudentID
        {
            get {return _studentID;}
            set {_studentID = value;}
        }
        
        /// <summary>
        /// Gets or sets the exam TYPE ID.
        /// </summary>
        /// <value>Exam TYPE ID.</value>
        public string ExamTypeID
        {
            get {return _examTypeID;}
            set {_examTypeID = value;}
        }
        
        /// <summary>
        /// Gets or sets the class ID.
        /// </summary>
        /// <value>Class ID.</value>
        public string ClassID
        {
            get {return _classID;}
            set {_classID = value;}
        }
        
        /// <summary>
        /// Gets or sets the subject ID.
        /// </summary>
        /// <value>Subject ID.</value>
        public string SubjectID
        {
            get {return _subjectID;}
            set {_subjectID = value;}
        }
        
        /// <summary>
        /// Gets or sets the term ID.
        /// </summary>
        /// <value>Term ID.</value>
        public string TermID
        {
            get {return _termID;}
            set {_termID = value;}
        }

        /// <summary>
        /// Gets or sets the mark.
        /// </summary>
        /// <value>The mark.</value>
        public double? Mark
        {
            get {return _mark;}
            set {_mark = value;}
        }

        /// <summary>
        /// Gets or sets the assessment date.
        /// </summary>
        /// <value>The assessment date.</value>
        public DateTime? AssessmentDate
        {
            get {return _assessmentDate;}
            set {_assessmentDate = value;}
        }

        /// <summary>
        /// TABLE_NAME
        /// </summary>
        private static readonly string TABLE_NAME = "[velveria].[ClassAssessments]";
		
        /// <summary>
        /// Maps the specified object into a DataSet.
        /// </summary>
        /// <param name="ds">The ds.</param>
		protected void MapTo(DataSet ds)
		{
			// The table and columns are looked up by the TABLE_NAME key, so a caller's DataSet
			// must use that exact name.
			if (ds == null)
				ds = new DataSet();

			if (ds.Tables[TABLE_NAME] == null)
				ds.Tables.Add(TABLE_NAME);

            // The column names here are the SourceColumn names used by Update, and the types match
            // the property types. Mark is a double and AssessmentDate a DateTime, with null
            // carried as DBNull.
            ds.Tables[TABLE_NAME].Columns.Add("AssessmentID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("StudentID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("ExamTypeID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("ClassID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("SubjectID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("TermID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("Mark", typeof(double));
            ds.Tables[TABLE_NAME].Columns.Add("AssessmentDate", typeof(DateTime));
            	
			// The row is created only after all columns exist, so each assignment below has a
			// matching column.
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();

            // A null property is stored as DBNull, which is how a DataRow holds a missing value.
            if( this.AssessmentID == null )
				dr["AssessmentID"] = System.DBNull.Value;
            else
                dr["AssessmentID"] = this.AssessmentID;
			
            if( this.SchoolID == null )
				dr["SchoolID"] = System.DBNull.Value;
            else
                dr["SchoolID"] = this.SchoolID;
			
            if( this.StudentID == null )
				dr["StudentID"] = System.DBNull.Value;
            else
                dr["StudentID"] = this.StudentID;
			
            if( this.ExamTypeID == null )
				dr["ExamTypeID"] = System.DBNull.Value;
            else
                dr["ExamTypeID"] = this.ExamTypeID;
			
            if( this.ClassID == null )
				dr["ClassID"] = System.DBNull.Value;
            else
                dr["ClassID"] = this.ClassID;
			
            if( this.SubjectID == null )
				dr["SubjectID"] = System.DBNull.Value;
            else
                dr["SubjectID"] = this.SubjectID;
			
            if( this.TermID == null )
				dr["TermID"] = System.DBNull.Value;
            else
                dr["TermID"] = this.TermID;

			// The nullable mark is stored as DBNull when it has no value.
			if( this.Mark == null )
				dr["Mark"] = System.DBNull.Value;
			else
				dr["Mark"] = this.Mark;

			if( this.AssessmentDate == null )
				dr["AssessmentDate"] = System.DBNull.Value;
			else
				dr["AssessmentDate"] = this.AssessmentDate;
			
			// The row stays in the Added state until AcceptChanges is called; Update relies on
			// resetting that.
			ds.Tables[TABLE_NAME].Rows.Add(dr);
        }
		
        /// <summary>
        /// Maps the specified object from a DataRow.
        /// </summary>
        /// <param name="dr">The dr.</param>
		protected void MapFrom(DataRow dr)
		{
            // DBNull in a column maps back to a null property, mirroring MapTo.
            if (dr["AssessmentID"] == System.DBNull.Value)
                this.AssessmentID = null;
            else
                this.AssessmentID = Convert.ToString(dr["AssessmentID"]);	
			
            if (dr["SchoolID"] == System.DBNull.Value)
                this.SchoolID = null;
            else
                this.SchoolID = Convert.ToString(dr["SchoolID"]);	
			
            if (dr["StudentID"] == System.DBNull.Value)
                this.StudentID = null;
            else
                this.StudentID = Convert.ToString(dr["StudentID"]);	
			
            if (dr["ExamTypeID"] == System.DBNull.Value)
                this.ExamTypeID = null;
            else
                this.ExamTypeID = Convert.ToString(dr["ExamTypeID"]);	
			
            if (dr["ClassID"] == System.DBNull.Value)
                this.ClassID = null;
            else
                this.ClassID = Convert.ToString(dr["ClassID"]);	
			
            if (dr["SubjectID"] == System.DBNull.Value)
                this.SubjectID = null;
            else
                this.SubjectID = Convert.ToString(dr["SubjectID"]);	
			
            if (dr["TermID"] == System.DBNull.Value)
                this.TermID = null;
            else
                this.TermID = Convert.ToString(dr["TermID"]);	

			if (dr["Mark"] == System.DBNull.Value)
				Mark = null;
			else
				Mark = Convert.ToDouble(dr["Mark"]);
			
			// Convert.ToDateTime turns a non-null date column back into a DateTime; DBNull leaves
			// the date unset.
			if (dr["AssessmentDate"] == System.DBNull.Value)
				AssessmentDate = null;
			else
				AssessmentDate = Convert.ToDateTime(dr["AssessmentDate"]);
        }
		
        /// <summary>
        /// Maps the specified object from a DataSet.
        /// </summary>
        /// <param name="ds">The ds.</param>
        /// <returns>Array of ClassAssessments</returns>
		public static ClassAssessments[] MapFrom(DataSet ds)
		{
			List<ClassAssessments> objects = new List<ClassAssessments>();
			
			if (ds == null)
				throw new ApplicationException("Cannot map to dataset null.");

			// A table with no rows gives an empty array, not an exception.
			if( ds.Tables[TABLE_NAME].Rows.Count == 0 )
				return objects.ToArray();
			
			if (ds.Tables[TABLE_NAME] == null)
				throw new ApplicationException("Cannot find table [velveria].[ClassAssessments] in DataSet.");

			if (ds.Tables[TABLE_NAME].Rows.Count < 1) 
				throw new ApplicationException("Table [velveria].[ClassAssessments] is empty.");

			// Each row becomes a new instance, in the table's row order.
			foreach(DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
				ClassAssessments classAssessments = new ClassAssessments();
				// This calls the instance MapFrom(DataRow), which reads the columns by name. Each
				// of the nine columns must be present in the row, or the indexer throws.
				classAssessments.MapFrom(dr);
				objects.Add(classAssessments);
			}
			return objects.ToArray();
			
		}

        /// <summary>
        /// Gets the specified ClassAssessments.
        /// </summary>
        /// <param name="assessmentID">The assessment ID.</param>
        /// <param name="schoolID">The school ID.</param>
        /// <param name="studentID">The student ID.</param>
        /// <param name="examTypeID">The exam TYPE ID.</param>
        /// <param name="classID">The class ID.</param>
        /// <param name="subjectID">The subject ID.</param>
        /// <param name="termID">The term ID.</param>
        /// <returns>A ClassAssessments.</returns>
		[global::System.ComponentModel.DataObjectMethod(global::System.ComponentModel.DataObjectMethodType.Select, false)]
		public static ClassAssessments Get( string assessmentID, string schoolID, string studentID, string examTypeID, string classID, string subjectID, string termID)
        {
            ClassAssessments classAssessments = new ClassAssessments();
            Database database = DatabaseFactory.CreateDatabase();
            string SP = "[velveria].ClassAssessments_SELECT";
            // Values passed this way are matched to the procedure's parameters by position, not by
            // name. The seven key arguments must stay in the procedure's declared order.
            DbCommand dbCommand = database.GetStoredProcCommand(SP, assessmentID, schoolID, studentID, examTypeID, classID, subjectID, termID);
            DataSet ds = database.ExecuteDataSet(dbCommand);
   
            // Only the first returned row is mapped; any further rows are ignored. An empty result
            // set ends in the exception below rather than a null return.
            if( ds != null && ds.Tables[0].Rows.Count != 0 )
            {
                // Renaming the table keeps it under the same name the other mapping code looks up.
                ds.Tables[0].TableName = TABLE_NAME;
                classAssessments.MapFrom(ds.Tables[0].Rows[0]);
                return classAssessments;
            }
            else
                throw new ApplicationException("Could not get ClassAssessments ID:" + assessmentID.ToString() + schoolID.ToString() + studentID.ToString() + examTypeID.ToString() + classID.ToString() + subjectID.ToString() + termID.ToString() + " from Database.");
        }
  
        /// <summary>
        /// Inserts the specified assessment ID.
        /// </summary>
        /// <param name="assessmentID">The assessment ID.</param>
        /// <param name="schoolID">The school ID.</param>
        /// <param name="studentID">The student ID.</param>
        /// <param name="examTypeID">The exam type ID.</param>
        /// <param name="classID">The class ID.</param>
        /// <param name="subjectID">The subject ID.</param>
        /// <param name="termID">The term ID.</param>
        /// <param name="mark">The mark.</param>
        /// <param name="assessmentDate">The assessment date.</param>
        /// <param name="transaction">The transaction.</param>
        public void Insert(string assessmentID, string schoolID, string studentID, string examTypeID, string classID, string subjectID, string termID, double? mark, DateTime? assessmentDate, DbTransaction transaction)
        {    
            Database database = DatabaseFactory.CreateDatabase();
            string SP = "[velveria].ClassAssessments_INSERT";
            // The nine values bind by position, so their order must match the insert procedure's
            // parameter list.
            DbCommand dbCommand = database.GetStoredProcCommand(SP, assessmentID, schoolID, studentID, examTypeID, classID, subjectID, termID, mark, assessmentDate);
            
            // Any scalar the procedure returns is discarded, and the instance's properties are not
            // changed by the insert. Without a transaction, the call runs on its own connection.
            if (transaction == null)
                database.ExecuteScalar(dbCommand);
            else
                database.ExecuteScalar(dbCommand, transaction);
        }

        /// <summary>
        /// Inserts the specified assessment ID.
        /// </summary>
        /// <param name="assessmentID">The assessment ID.</param>
        /// <param name="schoolID">The school ID.</param>
        /// <param name="studentID">The student ID.</param>
        /// <param name="examTypeID">The exam type ID.</param>
        /// <param name="classID">The class ID.</param>
        /// <param name="subjectID">The subject ID.</param>
        /// <param name="termID">The term ID.</param>
        /// <param name="mark">The mark.</param>
        /// <param name="assessmentDate">The assessment date.</param>
		[global::System.ComponentModel.DataObjectMethod(global::System.ComponentModel.DataObjectMethodType.Insert, true)]
        public void Insert(string assessmentID, string schoolID, string studentID, string examTypeID, string classID, string subjectID, string termID, double? mark, DateTime? assessmentDate)
        {    
            // Passing null for the transaction makes the call run outside any transaction.
            this.Insert(assessmentID, schoolID, studentID, examTypeID, classID, subjectID, termID, mark, assessmentDate, null);
        }

        /// <summary>
        /// Inserts the using a specified transaction.
        /// </summary>
        /// <param name="transaction">The transaction.</param>
        public void Insert(DbTransaction transaction)
        {
			// The current property values are sent, including nulls for unset keys, mark or date.
			this.Insert(this.AssessmentID, this.SchoolID, this.StudentID, this.ExamTypeID, this.ClassID, this.SubjectID, this.TermID, this.Mark, this.AssessmentDate,transaction);
        }

        /// <summary>
        /// Inserts this instance.
        /// </summary>
        public void Insert()
        {            
			// The cast picks the transaction overload rather than the nine-argument one.
			this.Insert((DbTransaction)null);
        }
       
        /// <summary>
        /// Updates the specified assessment ID.
        /// </summary>
        /// <param name="assessmentID">The assessment ID.</param>
        /// <param name="schoolID">The school ID.</param>
        /// <param name="studentID">The student ID.</param>
        /// <param name="examTypeID">The exam type ID.</param>
        /// <param name="classID">The class ID.</param>
        /// <param name="subjectID">The subject ID.</param>
        /// <param name="termID">The term ID.</param>
        /// <param name="mark">The mark.</param>
        /// <param name="assessmentDate">The assessment date.</param>
        /// <param name="transaction">The transaction.</param>
        public static void Update(string assessmentID, string schoolID, string studentID, string examTypeID, string classID, string subjectID, string termID, double? mark, DateTime? assessmentDate, DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();
            string SP = "[velveria].ClassAssessments_UPDATE";
            DbCommand dbCommand = database.GetStoredProcCommand(SP);
            // DiscoverParameters asks the server for the procedure's parameter list, so the names
            // indexed below must match the procedure's own parameter names. Lookup is by name
            // here, so the order of the assignments does not matter.
            database.DiscoverParameters(dbCommand);
            dbCommand.Parameters["@assessmentID"].Value = assessmentID;
            dbCommand.Parameters["@schoolID"].Value = schoolID;
            dbCommand.Parameters["@studentID"].Value = studentID;
            dbCommand.Parameters["@examTypeID"].Value = examTypeID;
            dbCommand.Parameters["@classID"].Value = classID;
            dbCommand.Parameters["@subjectID"].Value = subjectID;
            dbCommand.Parameters["@termID"].Value = termID;
            // A null mark or date is passed on as DBNull. How the procedure
            // treats it is decided on the server.
            dbCommand.Parameters["@mark"].Value = mark.HasValue ? (object)mark.Value : System.DBNull.Value;
            dbCommand.Parameters["@assessmentDate"].Value = assessmentDate.HasValue ? (object)assessmentDate.Value : System.DBNull.Value;
            
            if (transaction == null)
                database.ExecuteNonQuery(dbCommand);
            else
                database.ExecuteNonQuery(dbCommand, transaction);
        }

        /// <summary>
        /// Updates the specified assessment ID.
        /// </summary>
        /// <param name="assessmentID">The assessment ID.</param>
        /// <param name="schoolID">The school ID.</param>
        /// <param name="studentID">The student ID.</param>
        /// <param name="examTypeID">The exam type ID.</param>
        /// <param name="classID">The class ID.</param>
        /// <param name="subjectID">The subject ID.</param>
        /// <param name="termID">The term ID.</param>
        /// <param name="mark">The mark.</param>
        /// <param name="assessmentDate">The assessment date.</param>
		[global::System.ComponentModel.DataObjectMethod(global::System.ComponentModel.DataObjectMethodType.Update, true)]
        public static void Update(string assessmentID, string schoolID, string studentID, string examTypeID, string classID, string subjectID, string termID, double? mark, DateTime? assessmentDate)
        {            
			// The explicit cast selects the transaction overload; null means no transaction.
			ClassAssessments.Update(assessmentID, schoolID, studentID, examTypeID, classID, subjectID, termID, mark, assessmentDate, (DbTransaction)null);
        }

        /// <summary>
        /// Updates the specified class assessments.
        /// </summary>
        /// <param name="classAssessments">The class assessments.</param>
        public static void Update(ClassAssessments classAssessments)
        {
            // This goes through the DataSet-based instance Update, not the positional static one,
            // so both paths must agree with the same procedure.
            classAssessments.Update();
        }

        /// <summary>
        /// Updates the specified class assessments.
        /// </summary>
        /// <param name="classAssessments">The class assessments.</param>
        /// <param name="transaction">The transaction.</param>
        public static void Update(ClassAssessments classAssessments,DbTransaction transaction)
        {
            // The transaction is passed through; null means the update runs without one.
            classAssessments.Update(transaction);
        }

        /// <summary>
        /// Updates the using a specified transaction.
        /// </summary>
        /// <param name="transaction">The transaction.</param>
        public void Update(DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();
            string SP = "[velveria].ClassAssessments_UPDATE";
            DbCommand dbCommand = database.GetStoredProcCommand(SP);        
            // The parameters are discovered here rather than passed by value because UpdateDataSet
            // fills them from the row through SourceColumn. The names indexed below must exist in
            // the procedure's parameter list, or the indexer throws.
            database.DiscoverParameters(dbCommand);
        
            // Each SourceColumn names a column created by MapTo. The adapter copies that row value
            // into the parameter when it runs the command.
            dbCommand.Parameters["@assessmentID"].SourceColumn="AssessmentID";
			dbCommand.Parameters["@schoolID"].SourceColumn="SchoolID";
			dbCommand.Parameters["@studentID"].SourceColumn="StudentID";
			dbCommand.Parameters["@examTypeID"].SourceColumn="ExamTypeID";
			dbCommand.Parameters["@classID"].SourceColumn="ClassID";
			dbCommand.Parameters["@subjectID"].SourceColumn="SubjectID";
			dbCommand.Parameters["@termID"].SourceColumn="TermID";
			dbCommand.Parameters["@mark"].SourceColumn="Mark";
			dbCommand.Parameters["@assessmentDate"].SourceColumn="AssessmentDate";
  
            DataSet ds = new DataSet();
            // MapTo builds a fresh table holding exactly one row from the current property values.
            // The SourceColumn names set above must match the column names it creates, or the
            // update command gets no values.
            MapTo(ds);
            // we're only updateing one record so we can commit now and set the
            // flag for the row as unchanged. This prevents primary key violations by 
            // staggering inserts and updates
            ds.AcceptChanges();
			
            // Set flag(s) on updates.
            ds.Tables[0].Rows[0].SetModified();

            // Only the update command is supplied, with null insert and delete commands. This
            // works only because the row was marked Modified above; an Added or Deleted row would
            // have no command to run.
            if (transaction == null)
                database.UpdateDataSet(ds,TABLE_NAME,null,dbCommand,null,UpdateBehavior.Standard);
            else
                database.UpdateDataSet(ds,TABLE_NAME,null,dbCommand,null,transaction);
        }
	
        /// <summary>
        /// Updates this instance.
        /// </summary>
        public void Update()
        {
			// This is the same as Update(null): the update runs without a transaction.
			this.Update((DbTransaction)null);
        }

        /// <summary>
        /// Deletes the specified assessment ID.
        /// </summary>
        /// <param name="assessmentID">The assessment ID.</param>
        /// <param name="schoolID">The school ID.</param>
        /// <param name="studentID">The student ID.</param>
        /// <param name="examTypeID">The exam TYPE ID.</param>
        /// <param name="classID">The class ID.</param>
        /// <param name="subjectID">The subject ID.</param>
        /// <param name="termID">The term ID.</param>
        /// <param name="transaction">The transaction.</param>
		[global::System.ComponentModel.DataObjectMethod(global::System.ComponentModel.DataObjectMethodType.Delete, false)]
        public static void Delete(string assessmentID, string schoolID, string studentID, string examTypeID, string classID, string subjectID, string termID, DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();
            string SP = "[velveria].ClassAssessments_DELETE";
            // Only the seven key values are sent. Mark and date play no part in choosing the row
            // to delete.
            DbCommand dbCommand = database.GetStoredProcCommand(SP, assessmentID, schoolID, studentID, examTypeID, classID, subjectID, termID);
            
            // With a transaction, the delete commits or rolls back with it; otherwise it runs on
            // its own.
            if (transaction != null)
                database.ExecuteNonQuery(dbCommand, transaction);
            else
                database.ExecuteNonQuery(dbCommand);
        }

        /// <summary>
        /// Deletes the specified assessment ID.
        /// </summary>
        /// <param name="assessmentID">The assessment ID.</param>
        /// <param name="schoolID">The school ID.</param>
        /// <param name="studentID">The student ID.</param>
        /// <param name="examTypeID">The exam TYPE ID.</param>
        /// <param name="classID">The class ID.</param>
        /// <param name="subjectID">The subject ID.</param>
        /// <param name="termID">The term ID.</param>
		[global::System.ComponentModel.DataObjectMethod(global::System.ComponentModel.DataObjectMethodType.Delete, true)]
        public static void Delete(string assessmentID, string schoolID, string studentID, string examTypeID, string classID, string subjectID, string termID)
        {
            // Null for the transaction makes the delete run on its own.
            ClassAssessments.Delete( assessmentID, schoolID, studentID, examTypeID, classID, subjectID, termID, (DbTransaction)null);
        }

        /// <summary>
        /// Deletes the specified transaction.
        /// </summary>
        /// <param name="transaction">The transaction.</param>
        public void Delete(DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();
            string SP = "[velveria].ClassAssessments_DELETE";
            // The row is chosen by this instance's current key properties. If any key was changed
            // after loading, a different row, or none, is targeted.
            DbCommand dbCommand = database.GetStoredProcCommand(SP, this.AssessmentID, this.SchoolID, this.StudentID, this.ExamTypeID, this.ClassID, this.SubjectID, this.TermID);
  
            if (transaction != null)
                database.ExecuteNonQuery(dbCommand, transaction);
            else
                database.ExecuteNonQuery(dbCommand);
        }

        /// <summary>
        /// Deletes this instance.
        /// </summary>
        public void Delete()
        {
            // This is the same as Delete(null): the delete runs without a transaction.
            this.Delete((DbTransaction)null);
        }
        
        /// <summary>
        /// Searches the specified assessment ID.
        /// </summary>
        /// <param name="assessmentID">The assessment ID.</param>
        /// <param name="schoolID">The school ID.</param>
        /// <param name="studentID">The student ID.</param>
        /// <param name="examTypeID">The exam TYPE ID.</param>
        /// <param name="classID">The class ID.</param>
        /// <param name="subjectID">The subject ID.</param>
        /// <param name="termID">The term ID.</param>
        /// <param name="mark">The mark.</param>
        /// <param name="assessmentDate">The assessment date.</param>
        /// <returns>Array of ClassAssessments.</returns>
		[global::System.ComponentModel.DataObjectMethod(global::System.ComponentModel.DataObjectMethodType.Select, false)]
        public static ClassAssessments[] Search(string assessmentID, string schoolID, string studentID, string examTypeID, string classID, string subjectID, string termID, double? mark, DateTime? assessmentDate)
        {
            Database database = DatabaseFactory.CreateDatabase();
            string SP = "[velveria].ClassAssessments_SEARCH";
            // All nine filters bind by position in the procedure's order. Which rows a null filter
            // matches is decided by the search procedure.
            DbCommand dbCommand = database.GetStoredProcCommand(SP, assessmentID, schoolID, studentID, examTypeID, classID, subjectID, termID, mark, assessmentDate);
            DataSet ds = database.ExecuteDataSet(dbCommand);
            // The first result set is renamed so MapFrom(DataSet) finds it under TABLE_NAME. A
            // search with no matches therefore yields an empty array.
            ds.Tables[0].TableName = ClassAssessments.TABLE_NAME;
            return ClassAssessments.MapFrom(ds);
        }

        /// <summary>
        /// Searches for a specified search object.
        /// </summary>
        /// <param name="searchObject">The search object.</param>
        /// <returns>Array of ClassAssessments.</returns>
        public static ClassAssessments[] Search(ClassAssessments searchObject)
        {
			// The search object's properties are used as filters. Any unset property is passed as
			// null.
			return ClassAssessments.Search(searchObject.AssessmentID, searchObject.SchoolID, searchObject.StudentID, searchObject.ExamTypeID, searchObject.ClassID, searchObject.SubjectID, searchObject.TermID, searchObject.Mark, searchObject.AssessmentDate);
        }

        /// <summary>
        /// Searches this instance.
        /// </summary>
        /// <returns>Array of ClassAssessments.</returns>
		[global::System.ComponentModel.DataObjectMethod(global::System.ComponentModel.DataObjectMethodType.Select, true)]
		public static ClassAssessments[] Search()
        {
			// Null is passed for every filter; what that returns depends on the search procedure.
			return ClassAssessments.Search((string)null, (string)null, (string)null, (string)null, (string)null, (string)null, (string)null, null, null);
        }
    }
}
