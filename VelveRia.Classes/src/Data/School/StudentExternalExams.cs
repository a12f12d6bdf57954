/*
 * Reads and writes rows of the [velveria].[StudentExternalExams] table, where a row is addressed
 * by ExamID, StudentID and SchoolID together, by running stored procedures on the default
 * Enterprise Library database. Get and Search run the SELECT and SEARCH procedures, name the first
 * result table TABLE_NAME and build instances from its rows with MapFrom. Insert, Delete and the
 * static Update give their values to the procedures directly. The instance Update copies the
 * object into a one-row DataSet with MapTo and lets UpdateDataSet pass it to the UPDATE procedure.
 * Overloads without a transaction argument pass null, which runs the command outside any
 * transaction.
 */
using System;
using System.Data;
using System.Data.Common;
using System.Collections.Generic;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
	/// <summary>
	/// Manager of the base functionality of Table [velveria].[StudentExternalExams].
	/// </summary>
	[Serializable()]
	[System.ComponentModel.DataObject(true)]
	public class StudentExternalExams
	{
		/// <summary>
		/// The DataTable name shared by several steps, so they must agree: MapTo creates its table
		/// under it, Get and Search rename their result table to it, and MapFrom(DataSet) and
		/// UpdateDataSet look the table up by it.
		/// </summary>
		private static readonly string TABLE_NAME="[velveria].[StudentExternalExams]";
		
		#region Public Properties
		/// <summary>
		/// Getter & Setter for ExamID : System.String.
		/// </summary>
		private string _examID;
		/// <summary>
		/// The first of the three values that Get and both Delete methods use to pick out one row;
		/// StudentID and SchoolID are the other two.
		/// </summary>
		public string ExamID
		{
			get
			{
				return  _examID;
			}
			set
			{
				_examID = value;
			}
		}
				
		/// <summary>
		/// Getter & Setter for StudentID : System.String.
		/// </summary>
		private string _studentID;
		public string StudentID
		{
			get
			{
				return  _studentID;
			}
			set
			{
				_studentID = value;
			}
		}
				
		/// <summary>
		/// Getter & Setter for SchoolID : System.String.
		/// </summary>
		private string _schoolID;
		public string SchoolID
		{
			get
			{
				return  _schoolID;
			}
			set
			{
				_schoolID = value;
			}
		}
				
		/// <summary>
		/// Getter & Setter for ExtExamID : System.String.
		/// </summary>
		private string _extExamID;
		/// <summary>
		/// Not one of the three lookup values. Get and Delete leave it out, while Insert, Update
		/// and Search pass it on.
		/// </summary>
		public string ExtExamID
		{
			get
			{
				return  _extExamID;
			}
			set
			{
				_extExamID = value;
			}
		}
				
		/// <summary>
		/// Getter & Setter for Location : System.String.
		/// </summary>
		private string _location;
		public string Location
		{
			get
			{
				return  _location;
			}
			set
			{
				_location = value;
			}
		}
				
		/// <summary>
		/// Getter & Setter for ExamDate : System.Nullable`1[System.DateTime].
		/// </summary>
		private DateTime? _examDate;
		/// <summary>
		/// Nullable so that a missing exam date survives the round trip: MapFrom turns DBNull into
		/// null, and MapTo and the static Update turn null back into DBNull.
		/// </summary>
		public DateTime? ExamDate
		{
			get
			{
				return  _examDate;
			}
			set
			{
				_examDate = value;
			}
		}
				
		/// <summary>
		/// Getter & Setter for Comment : System.String.
		/// </summary>
		private string _comment;
		/// <summary>
		/// Like the other strings, a null Comment is written as DBNull and read back as null.
		/// </summary>
		public string Comment
		{
			get
			{
				return  _comment;
			}
			set
			{
				_comment = value;
			}
		}
        		#endregion	//Public Properties
		
		#region Data Manipulation Methods
		
		/// <summary>
		/// Maps to DataSet ds, from Entity.
		/// </summary>
		protected void MapTo(DataSet ds)
        {
			if (ds == null) ds = new DataSet();
            if (ds.Tables["TABLE_NAME"] == null) ds.Tables.Add(TABLE_NAME);
			
            // Update passes a new DataSet, so these seven columns are created on an empty table.
            // Each name must match a SourceColumn set in Update(DbTransaction), or that parameter
            // gets no value from the row.
            ds.Tables[TABLE_NAME].Columns.Add("ExamID",typeof(System.String));
			ds.Tables[TABLE_NAME].Columns.Add("StudentID",typeof(System.String));
			ds.Tables[TABLE_NAME].Columns.Add("SchoolID",typeof(System.String));
			ds.Tables[TABLE_NAME].Columns.Add("ExtExamID",typeof(System.String));
			ds.Tables[TABLE_NAME].Columns.Add("Location",typeof(System.String));
			ds.Tables[TABLE_NAME].Columns.Add("ExamDate",typeof(System.DateTime));
			ds.Tables[TABLE_NAME].Columns.Add("Comment",typeof(System.String));

			// NewRow gives a detached row with the seven columns. Rows.Add below attaches it in
			// the Added state.
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
						
            		// Null properties are stored as DBNull.Value, the DataRow form of a missing
            		// value, which the adapter sends to the procedure as SQL NULL.
            		if (ExamID==null)
			dr["ExamID"] = DBNull.Value;
		else
			dr["ExamID"] = ExamID;
	            		if (StudentID==null)
			dr["StudentID"] = DBNull.Value;
		else
			dr["StudentID"] = StudentID;
	            		if (SchoolID==null)
			dr["SchoolID"] = DBNull.Value;
		else
			dr["SchoolID"] = SchoolID;
	            		if (ExtExamID==null)
			dr["ExtExamID"] = DBNull.Value;
		else
			dr["ExtExamID"] = ExtExamID;
	            		if (Location==null)
			dr["Location"] = DBNull.Value;
		else
			dr["Location"] = Location;
	            		// A present ExamDate is stored as a boxed DateTime, matching the column
	            		// type declared above.
	            		if (ExamDate==null)
			dr["ExamDate"] = DBNull.Value;
		else
			dr["ExamDate"] = ExamDate;
	            		if (Comment==null)
			dr["Comment"] = DBNull.Value;
		else
			dr["Comment"] = Comment;
				
			ds.Tables[TABLE_NAME].Rows.Add(dr);

		}
		
		
		/// <summary>
		/// Maps from DataRow dr, to Entity.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
									         			// Each column named here must be in the row, or the
									         			// DataRow indexer throws ArgumentException. A DBNull
									         			// cell becomes null, and any other cell is
									         			// converted, so a numeric ExamID column would arrive
									         			// as its string form.
									         			if (dr["ExamID"]==DBNull.Value)
				ExamID=null;
			else
				ExamID=Convert.ToString(dr["ExamID"]);
			         			if (dr["StudentID"]==DBNull.Value)
				StudentID=null;
			else
				StudentID=Convert.ToString(dr["StudentID"]);
			         			if (dr["SchoolID"]==DBNull.Value)
				SchoolID=null;
			else
				SchoolID=Convert.ToString(dr["SchoolID"]);
			         			if (dr["ExtExamID"]==DBNull.Value)
				ExtExamID=null;
			else
				ExtExamID=Convert.ToString(dr["ExtExamID"]);
			         			if (dr["Location"]==DBNull.Value)
				Location=null;
			else
				Location=Convert.ToString(dr["Location"]);
			         			// Convert.ToDateTime returns a DateTime cell as it is and parses a
			         			// string cell with the current culture.
			         			if (dr["ExamDate"]==DBNull.Value)
				ExamDate=null;
			else
				ExamDate=Convert.ToDateTime(dr["ExamDate"]);
			         			if (dr["Comment"]==DBNull.Value)
				Comment=null;
			else
				Comment=Convert.ToString(dr["Comment"]);
			   		}
		
		
		/// <summary>
		/// Maps a DataSet ds to Entity array.
		/// </summary>
		public static StudentExternalExams[] MapFrom(DataSet ds)
		{
			// Results are gathered in a list and returned with ToArray, so a table with no rows
			// gives a zero-length array rather than null.
			List<StudentExternalExams> _StudentExternalExamsArray = new List<StudentExternalExams>();
			
			if (ds == null) 
				throw new ApplicationException("Cannot map to dataset null.");
			
			if (ds.Tables[TABLE_NAME].Rows.Count == 0)
				return _StudentExternalExamsArray.ToArray();
				
			if (ds.Tables[TABLE_NAME] == null)
				throw new ApplicationException("Cannot find table [velveria].[StudentExternalExams] in DataSet.");
			
			if (ds.Tables[TABLE_NAME].Rows.Count < 1)
				throw new ApplicationException("Table [velveria].[StudentExternalExams] is empty.");
			
			// Builds one instance per row, in row order, each filled by the DataRow overload of
			// MapFrom.
			foreach(DataRow dr in ds.Tables[TABLE_NAME].Rows) 
			{
				StudentExternalExams _StudentExternalExams = new StudentExternalExams();
				_StudentExternalExams.MapFrom(dr);
            	_StudentExternalExamsArray.Add(_StudentExternalExams);
			}
			return _StudentExternalExamsArray.ToArray();
		}
		
		/// <summary>
		/// Gets an Entity by PK; if not found throws ApplicationException.
		/// </summary>
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select,false)]
		public static StudentExternalExams Get(System.String examID, System.String studentID, System.String schoolID)
		{
			DataSet ds;
			// CreateDatabase with no name returns the default database from the application's
			// configuration.
			Database db = DatabaseFactory.CreateDatabase();
			string procName = "[velveria].StudentExternalExams_SELECT";
			// The three key values are matched to the procedure's parameters by position, so their
			// order must follow the procedure's declaration.
			DbCommand procCommand = db.GetStoredProcCommand(procName, examID , studentID , schoolID);
			
			ds = db.ExecuteDataSet(procCommand);
			
			// A null DataSet or an empty first table means not found. For "E1", "ST2" and "SC3"
			// the message reads "Could not get StudentExternalExams ID:E1ST2SC3 from Database.",
			// with the parts joined without separators.
			if (ds==null || ds.Tables[0].Rows.Count==0)
			{
				throw new ApplicationException("Could not get StudentExternalExams ID:" 
					+ examID.ToString()
					+ studentID.ToString()
					+ schoolID.ToString() + " from Database.");
			}

			ds.Tables[0].TableName = TABLE_NAME;
			StudentExternalExams _StudentExternalExams = new StudentExternalExams();
			// Only the first row is mapped; further rows are left out.
			_StudentExternalExams.MapFrom(ds.Tables[0].Rows[0]);
			return _StudentExternalExams;
		}
	    
		/// <summary>
        /// Adds an Entity to Database.
        /// </summary>
		public void Insert(System.String examID, System.String studentID, System.String schoolID, System.String extExamID, System.String location, System.Nullable<System.DateTime> examDate, System.String comment, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string procName = "[velveria].StudentExternalExams_INSERT";
			// All seven values go to the procedure by position, so this argument order must follow
			// the procedure's parameter order.
			DbCommand procCommand = db.GetStoredProcCommand(procName, examID , studentID , schoolID , extExamID , location , examDate , comment );
			
			// A null transaction runs the procedure on its own. Otherwise the command joins the
			// caller's transaction, and the caller owns its connection and commit.
			if (transaction == null)
				db.ExecuteScalar(procCommand);
			else
				db.ExecuteScalar(procCommand, transaction);
		}
	
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Insert,true)]
		public void Insert(System.String examID, System.String studentID, System.String schoolID, System.String extExamID, System.String location, System.Nullable<System.DateTime> examDate, System.String comment)
		{
			Insert(examID, studentID, schoolID, extExamID, location, examDate, comment, null);
		}
        
		public void Insert(DbTransaction transaction)
		{
			// Inserts the current property values. Insert() reaches this overload with a null
			// transaction.
			Insert(ExamID, StudentID, SchoolID, ExtExamID, Location, ExamDate, Comment, transaction);
		}
		
		public void Insert()
		{
			Insert( (DbTransaction) null );
		}
	
        /// <summary>
        /// Update a Database Entity.
        /// </summary>
		public static void Update(System.String examID, System.String studentID, System.String schoolID, System.String extExamID, System.String location, System.Nullable<System.DateTime> examDate, System.String comment, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string procName = "[velveria].StudentExternalExams_UPDATE";
				        
			DbCommand procCommand = db.GetStoredProcCommand(procName);
			// DiscoverParameters loads the procedure's parameters by name, so each name below must
			// match the procedure exactly or the lookup throws.
			db.DiscoverParameters(procCommand);

			// The three key values are assigned as given, without the DBNull substitution that the
			// four columns below receive.
			procCommand.Parameters["@examID"].Value = examID;
			procCommand.Parameters["@studentID"].Value = studentID;
			procCommand.Parameters["@schoolID"].Value = schoolID;
			// The cast to object lets ?? choose between the value and DBNull.Value. For examDate,
			// a Nullable with no value boxes to null and so also becomes DBNull.
			procCommand.Parameters["@extExamID"].Value = (object)extExamID ?? DBNull.Value;
			procCommand.Parameters["@location"].Value = (object)location ?? DBNull.Value;
			procCommand.Parameters["@examDate"].Value = (object)examDate ?? DBNull.Value;
			procCommand.Parameters["@comment"].Value = (object)comment ?? DBNull.Value;

			if (transaction == null)
				db.ExecuteNonQuery(procCommand);
			else
				db.ExecuteNonQuery(procCommand, transaction);
		}
		
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Update,true)]
		public static void Update(System.String examID, System.String studentID, System.String schoolID, System.String extExamID, System.String location, System.Nullable<System.DateTime> examDate, System.String comment)
		{
			Update(examID, studentID, schoolID, extExamID, location, examDate, comment, null);
		}
		
		/// <summary>
		/// Forwards to the instance Update with no transaction; a null argument throws
		/// NullReferenceException.
		/// </summary>
		public static void Update(StudentExternalExams studentExternalExams)
		{
			studentExternalExams.Update();
		}
		
		/// <summary>
		/// Same as the overload above, but the update joins the given transaction.
		/// </summary>
		public static void Update(StudentExternalExams studentExternalExams, DbTransaction transaction)
		{
			studentExternalExams.Update(transaction);
		}
		
		/// <summary>
		/// Sends this object's values through the UPDATE procedure by handing a one-row DataSet to
		/// the adapter, instead of setting parameter values directly.
		/// </summary>
		public void Update(DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string procName = "[velveria].StudentExternalExams_UPDATE";
				
			
			DbCommand updateCommand = db.GetStoredProcCommand(procName);
			db.DiscoverParameters(updateCommand);
		
			
			                        // SourceColumn tells the adapter which column of the updated
			                        // row feeds each parameter. The seven names must match the
			                        // columns MapTo adds.
			                        updateCommand.Parameters["@examID"].SourceColumn = "ExamID";
			                        updateCommand.Parameters["@studentID"].SourceColumn = "StudentID";
			                        updateCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
			                        updateCommand.Parameters["@extExamID"].SourceColumn = "ExtExamID";
			                        updateCommand.Parameters["@location"].SourceColumn = "Location";
			                        updateCommand.Parameters["@examDate"].SourceColumn = "ExamDate";
			                        updateCommand.Parameters["@comment"].SourceColumn = "Comment";
			                                                    
			DataSet ds = new DataSet();
			MapTo(ds);
			
			// The row leaves MapTo as Added, and SetModified works only on an Unchanged row.
			// AcceptChanges therefore runs first, and the Modified state then sends the row to the
			// update command.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();

			// The insert and delete commands are null, which is enough because the single row is
			// Modified. Without a transaction, UpdateBehavior.Standard is used.
			if (transaction == null)
				db.UpdateDataSet(ds ,TABLE_NAME, null, updateCommand, null, UpdateBehavior.Standard);
			else
				db.UpdateDataSet(ds ,TABLE_NAME, null, updateCommand, null, transaction);
		}
		
		public void Update()
		{
			Update((DbTransaction) null);
		}
		
		
         /// <summary>
        /// Delete an Entity from Database.
        /// </summary>
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Delete,false)]
		public static void Delete(System.String examID, System.String studentID, System.String schoolID, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string procName = "[velveria].StudentExternalExams_DELETE";
			
			// The key values are passed by position in the procedure's parameter order.
			DbCommand procCommand = db.GetStoredProcCommand(procName, examID , studentID , schoolID );

			// The early return keeps the procedure from running a second time outside the
			// transaction.
			if (transaction != null)
			{
				db.ExecuteNonQuery(procCommand, transaction);
				return;
			}

			db.ExecuteNonQuery(procCommand);
		}
		
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Delete,true)]
		public static void Delete(System.String examID, System.String studentID, System.String schoolID)
		{
			Delete(examID, studentID, schoolID, null);
		}
		
		public void Delete(DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string procName = "[velveria].StudentExternalExams_DELETE";
			
			// The key comes from the current ExamID, StudentID and SchoolID properties, so all
			// three must be set before calling.
			DbCommand procCommand = db.GetStoredProcCommand(procName, ExamID , StudentID , SchoolID );

			if (transaction != null)
			{
				db.ExecuteNonQuery(procCommand, transaction);
				return;
			}

			db.ExecuteNonQuery(procCommand);
		}
		         
		public void Delete()
		{
			Delete((DbTransaction) null);
		}
		
        /// <summary>
        /// Search from Database an arary of Entities.
        /// </summary>
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select,false)]
		public static StudentExternalExams[] Search(System.String examID, System.String studentID, System.String schoolID, System.String extExamID, System.String location, System.Nullable<System.DateTime> examDate, System.String comment)
		{
			DataSet ds;
			Database db = DatabaseFactory.CreateDatabase();
			string procName = "[velveria].StudentExternalExams_SEARCH";
			
			// All seven values are passed as criteria in parameter order. Nulls are passed as
			// given, and the procedure decides how they filter.
			DbCommand procCommand = db.GetStoredProcCommand(procName , examID , studentID , schoolID , extExamID , location , examDate , comment );
			
			ds = db.ExecuteDataSet(procCommand);
			
			// Renamed so that MapFrom(DataSet) can find the table by TABLE_NAME.
			ds.Tables[0].TableName = TABLE_NAME;
			return MapFrom(ds);

		}
		
        /// <summary>
        /// Search from Database an arary of Entities.
        /// </summary>
		public static StudentExternalExams[] Search(StudentExternalExams searchObject)
		{
			// Uses every property of the search object as a criterion; a null searchObject throws
			// NullReferenceException.
			return Search(searchObject.ExamID, searchObject.StudentID, searchObject.SchoolID, searchObject.ExtExamID, searchObject.Location, searchObject.ExamDate, searchObject.Comment);
		}
		
        
		/// <summary>
        /// Search from Database an arary of Entities.
        /// </summary>
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select,true)]
		public static StudentExternalExams[] Search()
		{
		// Passes null for each of the seven criteria of the full Search overload.
		return Search((System.String)null, (System.String)null, (System.String)null, (System.String)null, (System.String)null, (System.Nullable<System.DateTime>)null, (System.String)null);		}
		#endregion	//Data Manipulation Methods

		#region Construction & Destruction

		/// <summary>
		/// All seven properties start out null, and MapTo writes them as DBNull.
		/// </summary>
		public StudentExternalExams()
		{
		}
		#endregion	//Construction & Destruction
	}

} //end of root namespace
