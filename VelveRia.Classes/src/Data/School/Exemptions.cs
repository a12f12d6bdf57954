/*
 * Maps rows of the exemptions table to and from Exemptions objects and runs the table's stored
 * procedures. Get and Search execute a procedure, rename the first result table to TABLE_NAME and
 * turn each DataRow into an object through MapFrom. Insert and Delete pass the five key values to
 * their procedures by position. The instance Update builds a one-row DataSet with MapTo and hands
 * it to UpdateDataSet. Each overload that takes a DbTransaction runs inside it when it is
 * non-null, and otherwise runs the command without one. Calls share no state beyond an object's
 * own five key fields.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Data.Common;
using System.Collections.Generic;

using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
    /// <summary>
    /// Row of [velveria].[Exemptions] keyed by five parts: SchoolID, StudentID, TermID, ClassID and
    /// SubjectID. Every operation goes through the [velveria].Exemptions_* stored procedures on the
    /// default Enterprise Library database. The DataObject attributes expose the methods to
    /// designer tools such as ObjectDataSource, and those marked true are the defaults.
    /// </summary>
    [Serializable]
	[DataObject]
	public class Exemptions
	{
		/// <summary>
		/// Name of the single table in every DataSet this class builds or reads. MapTo creates the
		/// table under this name, and the read paths rename result tables to it so that
		/// MapFrom(DataSet) can find them.
		/// </summary>
		private static readonly string TABLE_NAME = "[velveria].[Exemptions]";

		#region Properties
		/// <summary>
		/// Each of the five key parts is a string, with null standing for database NULL. MapTo
		/// writes null as DBNull, and MapFrom reads DBNull back as null.
		/// </summary>
		private string _schoolID;
		public string SchoolID
		{
			get { return _schoolID; }
			set { _schoolID = value; }
		}

		private string _studentID;
		public string StudentID
		{
			get { return _studentID; }
			set { _studentID = value; }
		}

		private string _termID;
		public string TermID
		{
			get { return _termID; }
			set { _termID = value; }
		}

		private string _classID;
		public string ClassID
		{
			get { return _classID; }
			set { _classID = value; }
		}

		private string _subjectID;
		public string SubjectID
		{
			get { return _subjectID; }
			set { _subjectID = value; }
		}
		#endregion
	
		#region MapTo
		/// <summary>
		/// Builds the one-row DataSet that the instance Update sends to UpdateDataSet. It adds
		/// string columns named after the properties, then one row with each property copied in and
		/// null written as DBNull.Value. These column names must equal the SourceColumn values set
		/// in Update, because that link is how each procedure parameter finds its value. Update
		/// passes it a new, empty DataSet.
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
			ds.Tables[TABLE_NAME].Columns.Add("ClassID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("SubjectID", typeof(string));


			// NewRow only creates a row with the table's schema. The row joins the table, in Added
			// state, when Rows.Add runs below.
			DataRow newRow = ds.Tables[TABLE_NAME].NewRow();
			
			if(SchoolID == null)
				newRow["SchoolID"] = DBNull.Value;
			else
				newRow["SchoolID"] = SchoolID;			
			
			if(StudentID == null)
				newRow["StudentID"] = DBNull.Value;
			else
				newRow["StudentID"] = StudentID;			
			
			if(TermID == null)
				newRow["TermID"] = DBNull.Value;
			else
				newRow["TermID"] = TermID;			
			
			if(ClassID == null)
				newRow["ClassID"] = DBNull.Value;
			else
				newRow["ClassID"] = ClassID;			
			
			if(SubjectID == null)
				newRow["SubjectID"] = DBNull.Value;
			else
				newRow["SubjectID"] = SubjectID;			

			ds.Tables[TABLE_NAME].Rows.Add(newRow);
		}
		#endregion
		
		#region MapFrom
		/// <summary>
		/// Copies one result row into this object's properties. Each column is looked up by name,
		/// so the procedure's result set must contain all five columns or the indexer throws.
		/// DBNull becomes null, and any other value goes through Convert.ToString, so a numeric key
		/// such as 42 becomes "42".
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
			if(dr["SchoolID"] == DBNull.Value)
			{
				string tmpSchoolID = null;
				SchoolID = null;
				SchoolID = tmpSchoolID;
			}
			else
				SchoolID = Convert.ToString(dr["SchoolID"]);		
		
			if(dr["StudentID"] == DBNull.Value)
			{
				string tmpStudentID = null;
				StudentID = null;
				StudentID = tmpStudentID;
			}
			else
				StudentID = Convert.ToString(dr["StudentID"]);		
		
			if(dr["TermID"] == DBNull.Value)
			{
				string tmpTermID = null;
				TermID = null;
				TermID = tmpTermID;
			}
			else
				TermID = Convert.ToString(dr["TermID"]);		
		
			if(dr["ClassID"] == DBNull.Value)
			{
				string tmpClassID = null;
				ClassID = null;
				ClassID = tmpClassID;
			}
			else
				ClassID = Convert.ToString(dr["ClassID"]);		
		
			if(dr["SubjectID"] == DBNull.Value)
			{
				string tmpSubjectID = null;
				SubjectID = null;
				SubjectID = tmpSubjectID;
			}
			else
				SubjectID = Convert.ToString(dr["SubjectID"]);		
		
		}
		#endregion
		
		#region MapFrom(DataSet)
		/// <summary>
		/// Turns every row of the TABLE_NAME table into a new Exemptions, keeping row order. An
		/// empty table gives an empty array rather than an error, and a null DataSet throws
		/// ApplicationException. Callers must first name the table TABLE_NAME, as Search does.
		/// </summary>
		public static Exemptions[] MapFrom(DataSet ds)
		{
			List<Exemptions> objectList = new List<Exemptions>();

			if (ds == null)
				throw new System.ApplicationException("Cannot map to dataset null.");

			if (ds.Tables[TABLE_NAME].Rows.Count == 0)
				return objectList.ToArray();			

			if (ds.Tables[TABLE_NAME] == null)
				throw new System.ApplicationException(string.Concat("Cannot find table [velveria].[Exemptions] in DataSet."));
			if (ds.Tables[TABLE_NAME].Rows.Count < 1)
				throw new System.ApplicationException(string.Concat("Table [velveria].[Exemptions] is empty."));

			// Each row gets its own instance, filled through the protected MapFrom(DataRow).
			foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
				Exemptions objExemptions = new Exemptions();
				
				objExemptions.MapFrom(dr);

				objectList.Add(objExemptions);
			}
			
			return objectList.ToArray();
		}
		#endregion
		
		#region Get
		/// <summary>
		/// Loads the row matching all five key parts through Exemptions_SELECT. Only the first row
		/// of the first result table is mapped. When that table is empty, an ApplicationException
		/// is raised whose message joins the keys with no separator, so A, B, T1, C2 and S3 read as
		/// ABT1C2S3.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static Exemptions Get(string schoolID, string studentID, string termID, string classID, string subjectID)
		{
 DataSet ds;
    
			Exemptions objExemptions = new Exemptions();

			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = string.Concat("[velveria].", "Exemptions_SELECT");
			// Enterprise Library discovers the procedure's parameters and assigns these values to
			// them by position, so the argument order must follow the procedure's parameter order.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand,
																schoolID
																,studentID
																,termID
																,classID
																,subjectID
																	);

			ds = database.ExecuteDataSet(dbCommand);

			if (ds == null || ds.Tables[0].Rows.Count == 0)
				throw new System.ApplicationException("Could not get Exemptions ID:" + schoolID.ToString()+studentID.ToString()+termID.ToString()+classID.ToString()+subjectID.ToString() +" from Database.");

			ds.Tables[0].TableName = TABLE_NAME;

			objExemptions.MapFrom(ds.Tables[0].Rows[0]);
 
			return objExemptions;
		}
		#endregion
		
		#region Insert
		/// <summary>
		/// Default insert for data-bound controls; it runs without a transaction.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string schoolID, string studentID, string termID, string classID, string subjectID)
		{ Insert(schoolID, studentID, termID, classID, subjectID, null); }
		
		/// <summary>
		/// Runs Exemptions_INSERT with the five values bound by position. ExecuteScalar is called
		/// but its result is dropped, so nothing the procedure returns reaches the caller.
		/// </summary>
		public void Insert(string schoolID, string studentID, string termID, string classID, string subjectID, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = string.Concat("[velveria].", "Exemptions_INSERT");
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand,
																schoolID
																,studentID
																,termID
																,classID
																,subjectID
																	);
    
			if(transaction == null)
				database.ExecuteScalar(dbCommand);
			else
				database.ExecuteScalar(dbCommand, transaction);
		}
		
		/// <summary>
		/// Inserts the current property values, so all five keys must be set first.
		/// </summary>
		public void Insert()
		{
			Insert(this.SchoolID
					,this.StudentID
					,this.TermID
					,this.ClassID
					,this.SubjectID
						);
		}
		
		public void Insert(DbTransaction transaction)
		{
			Insert(this.SchoolID
					,this.StudentID
					,this.TermID
					,this.ClassID
					,this.SubjectID
						, transaction);
		}
		#endregion
		
		#region Update
        
		/// <summary>
		/// Binds values by parameter name rather than by position. DiscoverParameters fills the
		/// command from the procedure's definition, and BuildParameterName adds the provider's
		/// prefix so that "schoolID" matches the discovered name. A name the procedure does not
		/// declare makes the parameter indexer throw.
		/// </summary>
		public static void Update(string schoolID, string studentID, string termID, string classID, string subjectID, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = string.Concat("[velveria].", "Exemptions_UPDATE");
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
			database.DiscoverParameters(dbCommand);

			dbCommand.Parameters[string.Concat(database.BuildParameterName("schoolID"))].Value = schoolID;
			dbCommand.Parameters[string.Concat(database.BuildParameterName("studentID"))].Value = studentID;
			dbCommand.Parameters[string.Concat(database.BuildParameterName("termID"))].Value = termID;
			dbCommand.Parameters[string.Concat(database.BuildParameterName("classID"))].Value = classID;
			dbCommand.Parameters[string.Concat(database.BuildParameterName("subjectID"))].Value = subjectID;
			
			if(transaction == null)
				database.ExecuteNonQuery(dbCommand);
			else
				database.ExecuteNonQuery(dbCommand, transaction);
		}
        
		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string schoolID, string studentID, string termID, string classID, string subjectID)
		{
			Update(schoolID
					,studentID
					,termID
					,classID
					,subjectID, null);
		}
		
		/// <summary>
		/// Both static overloads that take an object simply forward to the instance Update on that
		/// object.
		/// </summary>
		public static void Update(Exemptions exemptions)
		{
			exemptions.Update();
		}
		
		public static void Update(Exemptions exemptions, DbTransaction transaction)
		{
			exemptions.Update(transaction);
		}
		
		/// <summary>
		/// Updates through a data adapter instead of setting parameter values directly. Each
		/// discovered parameter is tied by SourceColumn to a column of the DataSet that MapTo
		/// builds, and UpdateDataSet reads the row's values through those links. Only the update
		/// command is supplied; the insert and delete commands are null.
		/// </summary>
		public void Update(DbTransaction transaction)
		{
      Database database = DatabaseFactory.CreateDatabase();
      string sqlCommand = string.Concat("[velveria].", "Exemptions_UPDATE");
      DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);

      database.DiscoverParameters(dbCommand);
      
      dbCommand.Parameters[string.Concat(database.BuildParameterName("schoolID"))].SourceColumn = "SchoolID";
      dbCommand.Parameters[string.Concat(database.BuildParameterName("studentID"))].SourceColumn = "StudentID";
      dbCommand.Parameters[string.Concat(database.BuildParameterName("termID"))].SourceColumn = "TermID";
      dbCommand.Parameters[string.Concat(database.BuildParameterName("classID"))].SourceColumn = "ClassID";
      dbCommand.Parameters[string.Concat(database.BuildParameterName("subjectID"))].SourceColumn = "SubjectID";

			// A fresh DataSet holds only the table MapTo adds, so Tables[0] below is that table
			// and Rows[0] is its one row.
			DataSet ds = new DataSet();
			MapTo(ds);
	
			// AcceptChanges turns the Added row into Unchanged, and SetModified then marks it
			// Modified, so the adapter routes it to the update command. Left as Added, the row
			// would need the insert command, which is null.
			ds.AcceptChanges();

			ds.Tables[0].Rows[0].SetModified();
      
			// Without a transaction, UpdateBehavior.Standard is passed; the transaction overload
			// takes the transaction in its place.
			if(transaction == null)
				database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
			else
				database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
		}
        
		public void Update()
		{
			this.Update((DbTransaction)null);
		}
		#endregion
		
		#region Delete
        
		/// <summary>
		/// Deletes by the five key values, passed by position to Exemptions_DELETE. When a
		/// transaction is given, the command runs inside it.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string schoolID, string studentID, string termID, string classID, string subjectID, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = string.Concat("[velveria].", "Exemptions_DELETE");
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand,
                                                          schoolID
                                                          ,studentID
                                                          ,termID
                                                          ,classID
                                                          ,subjectID
                                                            );
      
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
		public static void Delete(string schoolID, string studentID, string termID, string classID, string subjectID)
		{
			Delete(schoolID
			       ,studentID
			       ,termID
			       ,classID
			       ,subjectID, null);
		}
		
		/// <summary>
		/// Same delete as the static overload, but keyed by this object's current properties.
		/// </summary>
		public void Delete(DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = string.Concat("[velveria].", "Exemptions_DELETE");
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand,
                                                          SchoolID
                                                          ,StudentID
                                                          ,TermID
                                                          ,ClassID
                                                          ,SubjectID
                                                            );
                                                            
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
		
		#region Search
		/// <summary>
		/// Runs Exemptions_SEARCH with five filter values and maps every returned row. The
		/// procedure decides how null filters are matched.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static Exemptions[] Search(string schoolID, string studentID, string termID, string classID, string subjectID)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = string.Concat("[velveria].", "Exemptions_SEARCH");
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand
			                   				, schoolID
			                   				, studentID
			                   				, termID
			                   				, classID
			                   				, subjectID
																	);
			DataSet ds = database.ExecuteDataSet(dbCommand);

			// The rename is required because MapFrom(DataSet) finds the table by TABLE_NAME, not
			// by index.
			ds.Tables[0].TableName = TABLE_NAME;
			
			return MapFrom(ds);
		}
		
		public static Exemptions[] Search(Exemptions searchObject)
		{
			return Search(searchObject.SchoolID 
						, searchObject.StudentID 
						, searchObject.TermID 
						, searchObject.ClassID 
						, searchObject.SubjectID 
						);
		}
		
		/// <summary>
		/// Default select for data-bound controls; it passes null for all five filters.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static Exemptions[] Search()
		{
			return Search( null 
						 , null 
						 , null 
						 , null 
						 , null 
						 );
		}
		#endregion

	}
}
