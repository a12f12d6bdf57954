/*
 * Maps one row of the [velveria].[Classes] table to and from a serializable object with eight
 * nullable fields. It also offers select, insert, update, delete and search operations that call
 * the matching stored procedures through the Enterprise Library Database returned by
 * DatabaseFactory. Reads go from ExecuteDataSet into a DataSet whose first table is renamed to
 * TABLE_NAME, then through MapFrom(DataSet) and MapFrom(DataRow) into Classes objects. The
 * instance Update path goes the other way: MapTo builds a one-row DataSet, and UpdateDataSet
 * pushes it through a command whose parameters are bound by source column. Each overload without a
 * transaction argument forwards null, and the transaction-taking method then runs its command
 * without a transaction.
 */
using System;
using System.Data;
using System.Collections.Generic;
using System.Data.Common;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
	#region Classes
	/// <summary>
	/// classes
	/// </summary>
	[Serializable]
	[System.ComponentModel.DataObject]
	public class Classes
	{
		#region private members

		/// <summary>
		/// Backing fields for the properties. A null value here stands for a DBNull column, both
		/// when MapFrom reads a row and when MapTo or the static Update writes one.
		/// </summary>
		private string _classID;
		private string _schoolID;
		private string _className;
		private string _programID;
		private string _categoryID;
		private string _teacherID;
		private string _idFormat;
		/// <summary>
		/// Nullable so a DBNull sortIndex can round-trip; when HasValue is false, MapTo writes
		/// DBNull.
		/// </summary>
		private int? _sortIndex;
		#endregion

		#region private static members
		/// <summary>
		/// Name given to the result table so that MapFrom(DataSet) and UpdateDataSet can find it.
		/// Get and Search rename Tables[0] to this name before mapping.
		/// </summary>
		private static readonly string TABLE_NAME = "[velveria].[Classes]";
		#endregion

		#region internal properties
		public string ClassID
		{
			get { return _classID;  }
			set { _classID = value;}
		}
		public string SchoolID
		{
			get { return _schoolID;  }
			set { _schoolID = value;}
		}
		public string ClassName
		{
			get { return _className;  }
			set { _className = value;}
		}
		public string ProgramID
		{
			get { return _programID;  }
			set { _programID = value;}
		}
		public string CategoryID
		{
			get { return _categoryID;  }
			set { _categoryID = value;}
		}
		public string TeacherID
		{
			get { return _teacherID;  }
			set { _teacherID = value;}
		}
		public string IDFormat
		{
			get { return _idFormat;  }
			set { _idFormat = value;}
		}
		public int? SortIndex
		{
			get { return _sortIndex;  }
			set { _sortIndex = value;}
		}
		#endregion

		#region mapping methods


		/// <summary>
		/// Maps the class to a DataSet.
		/// </summary>
		/// <param name="ds">DataSet to map to.</param>
		protected void MapTo(DataSet ds)
		{
			if (ds==null)
				ds = new DataSet();

			if (ds.Tables[TABLE_NAME]==null)
				ds.Tables.Add(TABLE_NAME);

			// These column names must match the keys read in MapFrom(DataRow) and the SourceColumn
			// values set in Update(DbTransaction), including the lower-case sortIndex. A mismatch
			// breaks the mapping or the update.
			ds.Tables[TABLE_NAME].Columns.Add("ClassID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("ClassName", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("ProgramID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("CategoryID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("TeacherID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("IDFormat", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("sortIndex", typeof(int));

			// A single row is built from the current property values, with each null string or
			// empty SortIndex stored as DBNull.
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
			if (ClassID==null)
				dr["ClassID"] = System.DBNull.Value;
			else
				dr["ClassID"] = ClassID;			if (SchoolID==null)
				dr["SchoolID"] = System.DBNull.Value;
			else
				dr["SchoolID"] = SchoolID;			if (ClassName==null)
				dr["ClassName"] = System.DBNull.Value;
			else
				dr["ClassName"] = ClassName;			if (ProgramID==null)
				dr["ProgramID"] = System.DBNull.Value;
			else
				dr["ProgramID"] = ProgramID;			if (CategoryID==null)
				dr["CategoryID"] = System.DBNull.Value;
			else
				dr["CategoryID"] = CategoryID;			if (TeacherID==null)
				dr["TeacherID"] = System.DBNull.Value;
			else
				dr["TeacherID"] = TeacherID;			if (IDFormat==null)
				dr["IDFormat"] = System.DBNull.Value;
			else
				dr["IDFormat"] = IDFormat;			if (!SortIndex.HasValue)
				dr["sortIndex"] = System.DBNull.Value;
			else
				dr["sortIndex"] = SortIndex;

			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}
		

		/// <summary>
		/// Maps a DataRow to this class.
		/// </summary>
		/// <param name="dr">DataRow to map from.</param>
		protected void MapFrom(DataRow dr)
		{
			// Each column is read by name, so the row must contain all eight columns or the
			// indexer throws. DBNull becomes null, and any other value is converted with
			// Convert.ToString.
			ClassID = (dr["ClassID"]==System.DBNull.Value) ? (string)(ClassID = null) : (string)Convert.ToString(dr["ClassID"]);
			SchoolID = (dr["SchoolID"]==System.DBNull.Value) ? (string)(SchoolID = null) : (string)Convert.ToString(dr["SchoolID"]);
			ClassName = (dr["ClassName"]==System.DBNull.Value) ? (string)(ClassName = null) : (string)Convert.ToString(dr["ClassName"]);
			ProgramID = (dr["ProgramID"]==System.DBNull.Value) ? (string)(ProgramID = null) : (string)Convert.ToString(dr["ProgramID"]);
			CategoryID = (dr["CategoryID"]==System.DBNull.Value) ? (string)(CategoryID = null) : (string)Convert.ToString(dr["CategoryID"]);
			TeacherID = (dr["TeacherID"]==System.DBNull.Value) ? (string)(TeacherID = null) : (string)Convert.ToString(dr["TeacherID"]);
			IDFormat = (dr["IDFormat"]==System.DBNull.Value) ? (string)(IDFormat = null) : (string)Convert.ToString(dr["IDFormat"]);
			// SortIndex goes through Convert.ToInt32, so a stored 7 that arrives as any numeric
			// type becomes 7, while a non-numeric value throws.
			SortIndex = (dr["sortIndex"]==System.DBNull.Value) ? (int?)(SortIndex = null) : (int?)Convert.ToInt32(dr["sortIndex"]);
		}
		
		/// <summary>
		/// Maps DataSet to an Array of this class.
		/// </summary>
		/// <param name="ds">DataSet to map from</param>
		/// <returns>Collection of this class.</returns>
		public static Classes[] MapFrom(DataSet ds)
		{
			List<Classes> classesList = new List<Classes>();
			if (ds == null )
				throw (new ApplicationException("Cannot map to dataset null." ));
			// An empty result table returns an empty array instead of throwing, so a search with
			// no matches yields zero elements.
			if (ds.Tables[TABLE_NAME].Rows.Count == 0)
				return classesList.ToArray();
			if (ds.Tables[TABLE_NAME] == null)
				throw (new ApplicationException("Cannot find table [velveria].[Classes] in DataSet." ));
			else if (ds.Tables[TABLE_NAME].Rows.Count < 1)
				throw (new ApplicationException("Table [velveria].[Classes] is empty.")); 
			// Each row becomes a new Classes object, so the array keeps the row order of the
			// result set.
			foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
				Classes classes = new Classes();
				classes.MapFrom(dr);
				classesList.Add(classes);
			}
			return classesList.ToArray();
		}
		#endregion


		/// <summary>
		/// Loads the class.
		/// </summary>
		/// <returns>Object.</returns>
		[System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Select, false)]
		public static Classes Get(string classID, string schoolID)
		{
			Classes classes = new Classes();
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].Classes_SELECT";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, classID, schoolID);

			DataSet ds = database.ExecuteDataSet(dbCommand);

			// A missing row is reported as an ApplicationException. If several rows come back,
			// only the first is mapped.
			if (ds==null || ds.Tables[0].Rows.Count == 0)
				throw( new ApplicationException("Could not get Classes ID:" + classID.ToString() + schoolID.ToString() + " from Database." ));
			ds.Tables[0].TableName = TABLE_NAME;
			classes.MapFrom(ds.Tables[0].Rows[0]);
			return classes;
		}
		
		/// <summary>
		/// Inserts a record into the database.
		/// </summary>
		/// <param name="transaction">The optional transaction.</param>
		public void Insert(string classID, string schoolID, string className, string programID, string categoryID, string teacherID, string idFormat, int? sortIndex, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].Classes_INSERT";
			// GetStoredProcCommand assigns these values to the procedure's parameters by position,
			// so the argument order must match the order declared by Classes_INSERT. The scalar
			// result is discarded.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, classID, schoolID, className, programID, categoryID, teacherID, idFormat, sortIndex);
			if (transaction == null) database.ExecuteScalar(dbCommand);
			else database.ExecuteScalar(dbCommand, transaction);
		}
		[System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Insert, true)]
		public void Insert(string classID, string schoolID, string className, string programID, string categoryID, string teacherID, string idFormat, int? sortIndex)
		{
			Insert( classID, schoolID, className, programID, categoryID, teacherID, idFormat, sortIndex, null );
		}
		/// <summary>
		/// Inserts a record into the database.
		/// </summary>
		/// <param name="transaction">The optional transaction.</param>		
		public void Insert(DbTransaction transaction)
		{
			// Sends this instance's current property values as the row to insert.
			Insert( ClassID, SchoolID, ClassName, ProgramID, CategoryID, TeacherID, IDFormat, SortIndex, transaction);
		}



		/// <summary>
		/// Inserts a record into the database.
		/// </summary>
		public void Insert()
		{
			Insert(null);
		}



		/// <summary>
		/// Updates a record in the database.
		/// </summary>
		/// <param name="transaction">The optional transaction.</param>
		public static void Update(string classID, string schoolID, string className, string programID, string categoryID, string teacherID, string idFormat, int? sortIndex, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].Classes_UPDATE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
			// DiscoverParameters loads the procedure's parameter list from the database so that
			// each parameter can be set by name below.
			database.DiscoverParameters(dbCommand);
			dbCommand.Parameters["@classID"].Value=(object)classID ?? System.DBNull.Value;	
			dbCommand.Parameters["@schoolID"].Value=(object)schoolID ?? System.DBNull.Value;	
			dbCommand.Parameters["@className"].Value=(object)className ?? System.DBNull.Value;	
			dbCommand.Parameters["@programID"].Value=(object)programID ?? System.DBNull.Value;	
			dbCommand.Parameters["@categoryID"].Value=(object)categoryID ?? System.DBNull.Value;	
			dbCommand.Parameters["@teacherID"].Value=(object)teacherID ?? System.DBNull.Value;	
			dbCommand.Parameters["@idFormat"].Value=(object)idFormat ?? System.DBNull.Value;	
			// Boxing a null int? yields null, so an empty sortIndex falls through the ?? to DBNull
			// just as the strings do. For example, sortIndex = 5 is sent as 5 and sortIndex = null
			// is sent as DBNull.
			dbCommand.Parameters["@sortIndex"].Value=(object)sortIndex ?? System.DBNull.Value;
			if (transaction == null) database.ExecuteNonQuery(dbCommand);
			else database.ExecuteNonQuery(dbCommand, transaction);
		}

		/// <summary>
		/// Updates the record in the database.
		/// </summary>
		[System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Update, true)] 
		public static void Update(string classID, string schoolID, string className, string programID, string categoryID, string teacherID, string idFormat, int? sortIndex)
		{
			Update( classID, schoolID, className, programID, categoryID, teacherID, idFormat, sortIndex, null);
		}

		/// <summary>
		/// Updates the record in the database.
		/// </summary>
		/// <param name="classes">The Classes instance.</param>
		public static void Update(Classes classes)
		{
			// Delegates to the instance Update, which sends the object's current property values.
			classes.Update();
		}

		/// <summary>
		/// Updates the record in the database.
		/// </summary>
		/// <param name="classes">The Classes instance.</param>
		/// <param name="transaction">The optional transaction.</param>
		public static void Update(Classes classes, DbTransaction transaction)
		{
			classes.Update(transaction);
		}
		
		/// <summary>
		/// Updates the record in the database.
		/// </summary>
		/// <param name="transaction">The optional transaction.</param>		
		public void Update(DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].Classes_UPDATE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
			database.DiscoverParameters(dbCommand);
			// SourceColumn tells the adapter which column of the row built by MapTo feeds each
			// parameter.
			dbCommand.Parameters["@classID"].SourceColumn="ClassID";
			dbCommand.Parameters["@schoolID"].SourceColumn="SchoolID";
			dbCommand.Parameters["@className"].SourceColumn="ClassName";
			dbCommand.Parameters["@programID"].SourceColumn="ProgramID";
			dbCommand.Parameters["@categoryID"].SourceColumn="CategoryID";
			dbCommand.Parameters["@teacherID"].SourceColumn="TeacherID";
			dbCommand.Parameters["@idFormat"].SourceColumn="IDFormat";
			dbCommand.Parameters["@sortIndex"].SourceColumn="sortIndex";
			DataSet ds = new DataSet();
			MapTo(ds);
			// AcceptChanges moves the freshly added row to Unchanged, which SetModified requires.
			// The Modified state is what makes UpdateDataSet run the update command; without it
			// the row would be treated as an insert, for which no command is supplied.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();
			// Insert and delete commands are passed as null because only the one modified row is
			// sent. UpdateBehavior.Standard is used only in the call without a transaction.
			if (transaction == null) database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
			else database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
		}

	
		/// <summary>
		/// Updates the record in the database.
		/// </summary>
		public void Update()
		{
			Update((DbTransaction)null);
		}

		/// <summary>
		///  Deletes this instance of Classes.
		/// </summary>
		/// <param name="transaction">The optional transaction.</param>
		[System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Delete, false)]	
		public static void Delete(string classID, string schoolID, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].Classes_DELETE";
			// The two key values are assigned to Classes_DELETE by position, class ID first.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, classID, schoolID);

			if (transaction != null)
			{
				database.ExecuteNonQuery(dbCommand, transaction);	
			}
			else
			{
				database.ExecuteNonQuery(dbCommand);
			}
		}

		/// <summary>
		///  Deletes this instance of Classes.
		/// </summary>
		[System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Delete, true)]
		public static void Delete(string classID, string schoolID)
		{
			Delete( classID, schoolID, null );
		}

		/// <summary>
		///  Deletes this instance of Classes.
		/// </summary>
		/// <param name="transaction">The optional transaction.</param>		
		public void Delete(DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].Classes_DELETE";
			// Deletes by this instance's ClassID and SchoolID only; the other properties are
			// ignored.
			DbCommand dbCommand = database.GetStoredProcCommand(
				sqlCommand, 	ClassID,	SchoolID	);

			if (transaction != null)
			{
				database.ExecuteNonQuery(dbCommand, transaction);	
			}
			else
			{
				database.ExecuteNonQuery(dbCommand);
			}
		}
		
		/// <summary>
		///  Deletes this instance of Classes.
		/// </summary>
		public void Delete()
		{
			Delete(null);			
		}
		/// <summary>
		/// Searches for classes.
		/// </summary>
		[System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Select, false)]
		public static Classes[] Search(string classID, string schoolID, string className, string programID, string categoryID, string teacherID, string idFormat, int? sortIndex)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].Classes_SEARCH";
			// All eight criteria are passed by position, so their order must match the parameter
			// list of Classes_SEARCH. How a null criterion is treated is decided by the procedure.
			DbCommand dbCommand = database.GetStoredProcCommand(
				sqlCommand, 	classID, schoolID, className, programID, categoryID, teacherID, idFormat, sortIndex	);
			DataSet ds = database.ExecuteDataSet(dbCommand);
			// Renamed so that MapFrom(DataSet) finds the results under TABLE_NAME.
			ds.Tables[0].TableName = TABLE_NAME;
			return MapFrom(ds);
		}

		/// <summary>
		/// Searches this instance of Classes.
		/// </summary>
		/// <param name="searchObject">The object to match the filter criteria.</param>
		public static Classes[] Search(Classes searchObject)
		{
		// searchObject must not be null; each of its properties is passed as a criterion.
		return Search ( searchObject.ClassID, searchObject.SchoolID, searchObject.ClassName, searchObject.ProgramID, searchObject.CategoryID, searchObject.TeacherID, searchObject.IDFormat, searchObject.SortIndex );
		}
		/// <summary>
		/// get all data
		/// </summary>
		[System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Select,  true)]
		public static Classes[] Search()
		{
		return Search ( null, null, null, null, null, null, null, null );
		}
	}
	#endregion
}
