/*
 * Maps rows of the [velveria].[Term] table, keyed by term, school and year IDs, to objects, and
 * runs stored procedures to select, insert, update, delete and search them. Each database method
 * creates the default Enterprise Library Database, builds a stored-procedure command and runs it
 * on the given DbTransaction when one is passed, or on its own otherwise. Reads go through
 * ExecuteDataSet, and the first result table is renamed to TABLE_NAME so MapFrom can find it and
 * copy each row into the nullable properties. The instance Update goes the other way: MapTo writes
 * the properties into a one-row DataSet whose columns feed the command's parameters. Overloads
 * without a transaction pass null on to the full versions.
 */
using System;
using System.Data;
using System.Data.Common;
using System.ComponentModel;
using System.Collections.Generic;
using Microsoft.Practices.EnterpriseLibrary.Data;


namespace VelveRia.Classes.Data.School
{
	/// <summary>
	/// DataObject, together with the DataObjectMethod attributes below, exposes the class and its
	/// static methods to data-source designers such as ObjectDataSource.
	/// </summary>
	[Serializable()]
	[DataObject]
	public class Term
	{
		#region Properties
		
		/// <summary>
		/// TermID, SchoolID and YearID together form the key that Get and Delete pass to their
		/// stored procedures.
		/// </summary>
		private string _termID;
		public string TermID 
		{ 
			get { return _termID; }  
			set { _termID = value; }
		} 

		private string _schoolID;
		public string SchoolID 
		{ 
			get { return _schoolID; }  
			set { _schoolID = value; }
		} 

		private string _yearID;
		public string YearID 
		{ 
			get { return _yearID; }  
			set { _yearID = value; }
		} 

		private string _termName;
		public string TermName 
		{ 
			get { return _termName; }  
			set { _termName = value; }
		} 

		/// <summary>
		/// The nullable fields let a missing value travel as DBNull in both directions, through
		/// MapTo and MapFrom.
		/// </summary>
		private DateTime? _beginningDate;
		public DateTime? BeginningDate 
		{ 
			get { return _beginningDate; }  
			set { _beginningDate = value; }
		} 

		private DateTime? _endingDate;
		public DateTime? EndingDate 
		{ 
			get { return _endingDate; }  
			set { _endingDate = value; }
		} 

		private bool? _isCurrent;
		public bool? IsCurrent 
		{ 
			get { return _isCurrent; }  
			set { _isCurrent = value; }
		} 

		private int? _sortIndex;
		public int? SortIndex 
		{ 
			get { return _sortIndex; }  
			set { _sortIndex = value; }
		} 

		#endregion
		
		#region Private & Protected Methods
		
		/// <summary>
		/// This string serves as the DataSet table name, not just a SQL name, so Get and Search
		/// rename their result tables to it before mapping.
		/// </summary>
		private static readonly string TABLE_NAME = "[velveria].[Term]";

		/// <summary>
		/// Builds the Term schema in the given DataSet and adds one row holding the current
		/// property values. Update passes a new empty DataSet, so the table and its columns are
		/// created fresh each time.
		/// </summary>
		protected void MapTo(DataSet ds) {			
			
			if(ds == null) ds = new DataSet();
			
			if(ds.Tables[TABLE_NAME] == null) ds.Tables.Add(TABLE_NAME);	

			ds.Tables[TABLE_NAME].Columns.Add("TermID", typeof(System.String));
ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(System.String));
ds.Tables[TABLE_NAME].Columns.Add("YearID", typeof(System.String));
ds.Tables[TABLE_NAME].Columns.Add("TermName", typeof(System.String));
ds.Tables[TABLE_NAME].Columns.Add("BeginningDate", typeof(System.DateTime));
ds.Tables[TABLE_NAME].Columns.Add("EndingDate", typeof(System.DateTime));
ds.Tables[TABLE_NAME].Columns.Add("IsCurrent", typeof(System.Boolean));
// The column is spelled "sortIndex" in lower camel case, matching MapFrom and the @sortIndex
// SourceColumn in Update. Renaming it in one place means renaming it in all three.
ds.Tables[TABLE_NAME].Columns.Add("sortIndex", typeof(System.Int32));
			
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();

			// Null strings and empty nullables are stored as DBNull.Value so the row carries
			// database nulls rather than CLR nulls.
			if(_termID == null) dr["TermID"] = DBNull.Value; else dr["TermID"]= _termID;	
			if(_schoolID == null) dr["SchoolID"] = DBNull.Value; else dr["SchoolID"]= _schoolID;	
			if(_yearID == null) dr["YearID"] = DBNull.Value; else dr["YearID"]= _yearID;	
			if(_termName == null) dr["TermName"] = DBNull.Value; else dr["TermName"]= _termName;	
			if(!_beginningDate.HasValue) dr["BeginningDate"] = DBNull.Value; else dr["BeginningDate"]= _beginningDate;	
			if(!_endingDate.HasValue) dr["EndingDate"] = DBNull.Value; else dr["EndingDate"]= _endingDate;	
			if(!_isCurrent.HasValue) dr["IsCurrent"] = DBNull.Value; else dr["IsCurrent"]= _isCurrent;
			if(!_sortIndex.HasValue) dr["sortIndex"] = DBNull.Value; else dr["sortIndex"]= _sortIndex;

			// Rows.Add leaves the row in the Added state. Update relies on changing this state
			// afterwards.
			ds.Tables[TABLE_NAME].Rows.Add(dr);



		}//Map To

		/// <summary>
		/// Reads each column by name, turning DBNull into null and converting every other value
		/// with Convert. A column missing from the row makes the DataRow indexer throw.
		/// </summary>
		protected void MapFrom(DataRow dr) {
			
			
						
			TermID = dr["TermID"] == DBNull.Value ? null : Convert.ToString(dr["TermID"]);
			
						
			SchoolID = dr["SchoolID"] == DBNull.Value ? null : Convert.ToString(dr["SchoolID"]);
			
						
			YearID = dr["YearID"] == DBNull.Value ? null : Convert.ToString(dr["YearID"]);
			
						
			TermName = dr["TermName"] == DBNull.Value ? null : Convert.ToString(dr["TermName"]);
			
						
			BeginningDate = dr["BeginningDate"] == DBNull.Value ? (DateTime?)null : Convert.ToDateTime(dr["BeginningDate"]);
			
						
			EndingDate = dr["EndingDate"] == DBNull.Value ? (DateTime?)null : Convert.ToDateTime(dr["EndingDate"]);
			
						
			IsCurrent = dr["IsCurrent"] == DBNull.Value ? (bool?)null : Convert.ToBoolean(dr["IsCurrent"]);
			
						
			SortIndex = dr["sortIndex"] == DBNull.Value ? (int?)null : Convert.ToInt32(dr["sortIndex"]);
			

		}//Map From

		//Maps a dataset into an array of objects
		public static Term[] MapFrom(DataSet ds) { 			if(ds == null) throw new ApplicationException("Cannot map to dataset null.");
		    
			//List to hold results
			List<Term> results = new List<Term>();

			// The lookup is by name, so callers must first rename the result table to TABLE_NAME.
			// A table with no rows yields an empty array rather than an exception.
			if(ds.Tables[TABLE_NAME] == null) throw new ApplicationException("Cannot find table [velveria].[Term] in DataSet.");

			//check if empty
			if(ds.Tables[TABLE_NAME].Rows.Count == 0) return results.ToArray(); 

			//If not, make sure we have at least one row
			if(ds.Tables[TABLE_NAME].Rows.Count < 1) throw new ApplicationException("Table [velveria].[Term] is empty.");
			
			//Iterate through dr's and map
			foreach(DataRow row in ds.Tables[TABLE_NAME].Rows)
			{
		    	// Each row is mapped into its own new Term, so the array's elements share no
		    	// state.
		    	Term term = new Term();
				term.MapFrom(row);

				results.Add(term);
			}

			//Return array to caller
			return results.ToArray();
		}//Map From
		
		#endregion
		
		#region Public CRUD Methods
				
		/// <summary>
		/// Sends the three key values positionally, in the order the procedure declares its
		/// parameters. Only the first returned row is mapped, and an empty result throws
		/// ApplicationException.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static Term Get(string termID, string schoolID, string yearID) {
			
			//Set up the return ds;
			DataSet ds = null;
			Term term = new Term();

			//Configure the database
			Microsoft.Practices.EnterpriseLibrary.Data.Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].Term_SELECT";

			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, termID, schoolID, yearID);
			ds = database.ExecuteDataSet(dbCommand);

			// The IDs are joined without separators, so "T1", "S1" and "Y1" appear as "T1S1Y1" in
			// the message.
			if(ds == null || ds.Tables[0].Rows.Count == 0)
				throw new ApplicationException("Could not get Term ID:" + termID.ToString() + schoolID.ToString() + yearID.ToString() + " from Database.");
		
			ds.Tables[0].TableName = TABLE_NAME;

			term.MapFrom(ds.Tables[0].Rows[0]);
			return term;
		}

		/// <summary>
		/// The command is built from the arguments alone, not from this instance's properties. The
		/// ExecuteScalar result is discarded.
		/// </summary>
		public void Insert(string termID, string schoolID, string yearID, string termName, DateTime? beginningDate, DateTime? endingDate, bool? isCurrent, int? sortIndex, DbTransaction transaction) {
			
			//Configure the database
			Microsoft.Practices.EnterpriseLibrary.Data.Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].Term_INSERT";
			
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, termID, schoolID, yearID, termName, beginningDate, endingDate, isCurrent, sortIndex);
			
			//Check if there is a transaction
			if(transaction == null)
				database.ExecuteScalar(dbCommand);
			else
				database.ExecuteScalar(dbCommand, transaction);
						
		}

		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string termID, string schoolID, string yearID, string termName, DateTime? beginningDate, DateTime? endingDate, bool? isCurrent, int? sortIndex) {
			Insert(termID, schoolID, yearID, termName, beginningDate, endingDate, isCurrent, sortIndex, null);
		}
		
		/// <summary>
		/// Inserts this object's current property values, optionally inside the caller's
		/// transaction.
		/// </summary>
		public void Insert(DbTransaction transaction) {
			Insert(TermID, SchoolID, YearID, TermName, BeginningDate, EndingDate, IsCurrent, SortIndex, transaction);
		}
		
		public void Insert() {
			Insert(null);
		}

		/// <summary>
		/// DiscoverParameters asks the database for the procedure's parameters so they can be set
		/// by name. The names used here must match those in Term_UPDATE.
		/// </summary>
		public static void Update(string termID, string schoolID, string yearID, string termName, DateTime? beginningDate, DateTime? endingDate, bool? isCurrent, int? sortIndex, DbTransaction transaction) {
			
			//Configure the database
			Microsoft.Practices.EnterpriseLibrary.Data.Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].Term_UPDATE";
			
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
			database.DiscoverParameters(dbCommand);	
						
			// Casting to object boxes an empty nullable as null, so the ?? operator sends
			// DBNull.Value. For example, a null sortIndex reaches @sortIndex as a database null.
			dbCommand.Parameters["@termID"].Value = (object)termID ?? DBNull.Value;
			dbCommand.Parameters["@schoolID"].Value = (object)schoolID ?? DBNull.Value;
			dbCommand.Parameters["@yearID"].Value = (object)yearID ?? DBNull.Value;
			dbCommand.Parameters["@termName"].Value = (object)termName ?? DBNull.Value;
			dbCommand.Parameters["@beginningDate"].Value = (object)beginningDate ?? DBNull.Value;
			dbCommand.Parameters["@endingDate"].Value = (object)endingDate ?? DBNull.Value;
			dbCommand.Parameters["@isCurrent"].Value = (object)isCurrent ?? DBNull.Value;
			dbCommand.Parameters["@sortIndex"].Value = (object)sortIndex ?? DBNull.Value;
			
			//Check if there is a transaction
			if(transaction == null)
				database.ExecuteNonQuery(dbCommand);
			else
				database.ExecuteNonQuery(dbCommand, transaction);
		
		}
		
		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string termID, string schoolID, string yearID, string termName, DateTime? beginningDate, DateTime? endingDate, bool? isCurrent, int? sortIndex) {
			Update(termID, schoolID, yearID, termName, beginningDate, endingDate, isCurrent, sortIndex, null);
		}
		
		/// <summary>
		/// Both static wrappers delegate to the instance Update, which goes through the DataSet
		/// path below.
		/// </summary>
		public static void Update(Term term) {
			term.Update();
		}
		
		public static void Update(Term term, DbTransaction transaction) {
			term.Update(transaction);
		}

		/// <summary>
		/// Writes this object back through UpdateDataSet instead of setting parameter values
		/// directly. Each SourceColumn binds a parameter to the column of the same data in the row
		/// that MapTo builds.
		/// </summary>
		public void Update(DbTransaction transaction) {
			
			//Configure the database
			Microsoft.Practices.EnterpriseLibrary.Data.Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].Term_UPDATE";
			
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
			database.DiscoverParameters(dbCommand);	
						
			dbCommand.Parameters["@termID"].SourceColumn = "TermID";
			dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
			dbCommand.Parameters["@yearID"].SourceColumn = "YearID";
			dbCommand.Parameters["@termName"].SourceColumn = "TermName";
			dbCommand.Parameters["@beginningDate"].SourceColumn = "BeginningDate";
			dbCommand.Parameters["@endingDate"].SourceColumn = "EndingDate";
			dbCommand.Parameters["@isCurrent"].SourceColumn = "IsCurrent";
			dbCommand.Parameters["@sortIndex"].SourceColumn = "sortIndex";
			
			DataSet ds = new DataSet();
			MapTo(ds);
			// AcceptChanges moves the new row from Added to Unchanged, and SetModified then marks
			// it Modified. This way UpdateDataSet runs only the update command; an Added row would
			// call for the insert command, which is passed as null.
			ds.AcceptChanges();
			//Flag the row for update
			ds.Tables[0].Rows[0].SetModified();
			
			//Check if there is a transaction
			if(transaction == null)
				database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
			else
				database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
		
		}

		public void Update() {
			Update((DbTransaction)null);
		}

				
		/// <summary>
		/// Deletes by key alone. A non-null transaction makes the delete part of the caller's unit
		/// of work.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string termID, string schoolID, string yearID, DbTransaction transaction)
	    {
			
	
			//Configure the database
			Microsoft.Practices.EnterpriseLibrary.Data.Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].Term_DELETE";
			
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, termID, schoolID, yearID);
			
			//Check if there is a transaction
			if(transaction != null) {
				database.ExecuteNonQuery(dbCommand, transaction);
			}else{
				database.ExecuteNonQuery(dbCommand);
			}
			

		}
		
		[DataObjectMethod(DataObjectMethodType.Delete, true)]
		public static void Delete(string termID, string schoolID, string yearID) {
			Delete(termID, schoolID, yearID, null);
		}

		/// <summary>
		/// Uses this object's current key properties, so they must be set before calling.
		/// </summary>
		public void Delete(DbTransaction transaction) {
			
	    	//Configure the database
			Microsoft.Practices.EnterpriseLibrary.Data.Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].Term_DELETE";
			
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, TermID, SchoolID, YearID);
			
			//Check if there is a transaction
			if(transaction != null)
				database.ExecuteNonQuery(dbCommand, transaction);
			else
				database.ExecuteNonQuery(dbCommand);

		}

		public void Delete() 	    
		{
			Delete(null);
		}
		
		/// <summary>
		/// Passes all eight values positionally to Term_SEARCH. The result table is renamed so that
		/// MapFrom(DataSet) finds it, and an empty result comes back as an empty array.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static Term[] Search(string termID, string schoolID, string yearID, string termName, DateTime? beginningDate, DateTime? endingDate, bool? isCurrent, int? sortIndex) {
			
			//Configure the database
			Microsoft.Practices.EnterpriseLibrary.Data.Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].Term_SEARCH";
			
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, termID, schoolID, yearID, termName, beginningDate, endingDate, isCurrent, sortIndex);
			
			DataSet ds = database.ExecuteDataSet(dbCommand);
			ds.Tables[0].TableName = TABLE_NAME;
				
			return MapFrom(ds);
			
		}
		
		/// <summary>
		/// Copies the search object's eight properties into the full overload. A null searchObject
		/// throws before any database call.
		/// </summary>
		public static Term[] Search(Term searchObject) {
			return Search(searchObject.TermID, searchObject.SchoolID, searchObject.YearID, searchObject.TermName, searchObject.BeginningDate, searchObject.EndingDate, searchObject.IsCurrent, searchObject.SortIndex);
		}
		
		/// <summary>
		/// Sends null for every criterion, and is the default Select method for data-source
		/// designers.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static Term[] Search() {
			return Search(null, null, null, null, null, null, null, null);
		}
		
		#endregion
	}
}
