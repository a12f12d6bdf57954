/*
 * Reads and writes ClassSubject records through named stored procedures, using the Enterprise
 * Library Database returned by DatabaseFactory. Get and Search rename the first result table to
 * TABLE_NAME, and MapFrom turns its rows into ClassSubject instances. Insert, Delete and the
 * static Update pass values straight to their procedures. The instance Update instead builds a
 * one-row DataSet with MapTo, marks the row modified and lets UpdateDataSet fill the parameters
 * from its columns. Every overload without a transaction forwards null, and the command then runs
 * without one; the DataObjectMethod attributes expose these methods to design-time data binding.
 */
namespace VelveRia.Classes.Data.School
{
	using System;
	using System.Data;
	using System.Data.Common;
	using System.Data.SqlClient;
	using Microsoft.Practices.EnterpriseLibrary.Data;
	using System.ComponentModel;
	using System.Collections.Generic;

	[Serializable]
	[DataObject]
	public class ClassSubject
	{
		private string _classSubjID;
		private string _schoolID;
		private string _classID;
		private string _subjectID;
		/// <summary>
		/// Name of the DataTable that MapFrom(DataSet) and the instance Update look up, so every
		/// DataSet handed to them must carry a table with exactly this name.
		/// </summary>
		private static readonly string TABLE_NAME = "[velveria].[ClassSubject]";

		#region Proeprties
		public string ClassSubjID
		{
			get{ return _classSubjID; }
			set{ _classSubjID = value; }
		}

		public string SchoolID
		{
			get{ return _schoolID; }
			set{ _schoolID = value; }
		}

		public string ClassID
		{
			get{ return _classID; }
			set{ _classID = value; }
		}

		public string SubjectID
		{
			get{ return _subjectID; }
			set{ _subjectID = value; }
		}

		#endregion

		#region Mapping Methods
		
		/// <summary>
		/// Adds the four string columns and then one row holding the current property values, with
		/// null properties stored as DBNull. Column names equal the property names that
		/// Update(DbTransaction) sets as SourceColumn. Columns.Add throws on a duplicate name, so
		/// this expects a fresh DataSet, as Update passes.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			DataRow dr;
			if(ds == null) ds = new DataSet();
			if(ds.Tables["TABLE_NAME"] == null) 
				ds.Tables.Add(TABLE_NAME);

			ds.Tables[TABLE_NAME].Columns.Add("ClassSubjID", typeof(System.String));
			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(System.String));
			ds.Tables[TABLE_NAME].Columns.Add("ClassID", typeof(System.String));
			ds.Tables[TABLE_NAME].Columns.Add("SubjectID", typeof(System.String));


			dr = ds.Tables[TABLE_NAME].NewRow();
			if(this.ClassSubjID == null)
				dr["ClassSubjID"] = DBNull.Value;
			else
				dr["ClassSubjID"] = this.ClassSubjID;
			if(this.SchoolID == null)
				dr["SchoolID"] = DBNull.Value;
			else
				dr["SchoolID"] = this.SchoolID;
			if(this.ClassID == null)
				dr["ClassID"] = DBNull.Value;
			else
				dr["ClassID"] = this.ClassID;
			if(this.SubjectID == null)
				dr["SubjectID"] = DBNull.Value;
			else
				dr["SubjectID"] = this.SubjectID;
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}

		/// <summary>
		/// Reads the four columns by name, so the row must contain all of them or the indexer
		/// throws. DBNull becomes null, and any other value is turned into text by
		/// Convert.ToString.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
			this.ClassSubjID = (dr["ClassSubjID"] == DBNull.Value) ? null : System.Convert.ToString(dr["ClassSubjID"]);
			this.SchoolID = (dr["SchoolID"] == DBNull.Value) ? null : System.Convert.ToString(dr["SchoolID"]);
			this.ClassID = (dr["ClassID"] == DBNull.Value) ? null : System.Convert.ToString(dr["ClassID"]);
			this.SubjectID = (dr["SubjectID"] == DBNull.Value) ? null : System.Convert.ToString(dr["SubjectID"]);
		}

		/// <summary>
		/// Returns one instance per row of the TABLE_NAME table, in row order. A null DataSet
		/// raises ApplicationException, and an empty table gives an empty array.
		/// </summary>
		public static ClassSubject[] MapFrom(DataSet ds)
		{
			List<ClassSubject> alResults = new List<ClassSubject>();

			if(ds == null)
				throw new ApplicationException("Cannot map to dataset null.");

			// With zero rows the method returns an empty array here, so the later empty-table
			// exception is never reached.
			if(ds.Tables[TABLE_NAME].Rows.Count == 0)
				return alResults.ToArray();

			if(ds.Tables[TABLE_NAME] == null)
				throw new ApplicationException("Cannot find table [velveria].[ClassSubject] in DataSet.");

			if(ds.Tables[TABLE_NAME].Rows.Count < 1)
				throw new ApplicationException("Table [velveria].[ClassSubject] is empty.");

			foreach(DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
				ClassSubject temp = new ClassSubject();
				temp.MapFrom(dr);
				alResults.Add(temp);
			}

			return alResults.ToArray();
		}

		#endregion
		
		#region Constructors
		
		public ClassSubject()
		{
		}

		#endregion

		#region Public Methods

		/// public static methods	
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static ClassSubject Get(string classSubjID, string schoolID)
		{
			// Initialize values
			DataSet ds;
	
			// Get sends the two key values to ClassSubject_SELECT and keeps only the first row of
			// the first result table.
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].ClassSubject_SELECT";
			// This overload derives the procedure's parameters and assigns the values in order, so
			// the argument order must match the procedure's parameter order.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, classSubjID, schoolID);
			
			ds = database.ExecuteDataSet(dbCommand);

			ClassSubject temp = new ClassSubject();

			// No rows raises ApplicationException. The message joins both keys with no separator,
			// so keys "C1" and "S1" read as "C1S1".
			if(ds == null || ds.Tables[0].Rows.Count == 0)
				throw new ApplicationException("Could not get ClassSubject ID:" + classSubjID.ToString() + schoolID.ToString() + " from Database.");
			
			ds.Tables[0].TableName = TABLE_NAME;
			temp.MapFrom(ds.Tables[0].Rows[0]);
			return temp;
		}

		/// <summary>
		/// Passes the given values, not this object's properties, in the procedure's parameter
		/// order. The ExecuteScalar result is discarded.
		/// </summary>
		public void Insert(string classSubjID, string schoolID, string classID, string subjectID, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].ClassSubject_INSERT";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, classSubjID, schoolID, classID, subjectID);
			if (transaction == null)
				database.ExecuteScalar(dbCommand);
			else
				database.ExecuteScalar(dbCommand, transaction);
		}

		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string classSubjID, string schoolID, string classID, string subjectID)
		{
			Insert(classSubjID, schoolID, classID, subjectID, null);
		}
		public void Insert(DbTransaction transaction)
		{
			// Sends this object's four properties as the inserted values.
			Insert(ClassSubjID, SchoolID, ClassID, SubjectID, transaction);
		}
		public void Insert()
		{
			Insert(null);
		}

		public static void Update(string classSubjID, string schoolID, string classID, string subjectID, DbTransaction transaction)
		{
			DataSet ds;
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].ClassSubject_UPDATE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
			database.DiscoverParameters(dbCommand);

			// overwrite parameters so they directly map to the data object properties
			dbCommand.Parameters["@classSubjID"].Value = classSubjID;
			dbCommand.Parameters["@schoolID"].Value = schoolID;
			dbCommand.Parameters["@classID"].Value = (object)classID ?? DBNull.Value;
			dbCommand.Parameters["@subjectID"].Value = (object)subjectID ?? DBNull.Value;

			if (transaction == null)
				database.ExecuteNonQuery(dbCommand);
			else
				database.ExecuteNonQuery(dbCommand, transaction);
		}

		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string classSubjID, string schoolID, string classID, string subjectID)
		{
			Update(classSubjID, schoolID, classID, subjectID, null);
		}

       	
		public static void Update(ClassSubject classSubject)
		{
			// Forwards to the instance Update; a null classSubject throws NullReferenceException.
			classSubject.Update();
		}

		public static void Update(ClassSubject classSubject, DbTransaction transaction)
		{
		    classSubject.Update(transaction);
		}

		/// <summary>
		/// Binds each parameter to a column of the row that MapTo builds, so the values come from
		/// this object's properties. AcceptChanges and then SetModified make UpdateDataSet run
		/// dbCommand as the update command for that row. The insert and delete commands are null.
		/// </summary>
		public void Update(DbTransaction transaction)
		{
			DataSet ds;
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].ClassSubject_UPDATE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
			database.DiscoverParameters(dbCommand);

			// overwrite parameters so they directly map to the data object properties
			dbCommand.Parameters["@classSubjID"].SourceColumn = "ClassSubjID";
			dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
			dbCommand.Parameters["@classID"].SourceColumn = "ClassID";
			dbCommand.Parameters["@subjectID"].SourceColumn = "SubjectID";

			ds = new DataSet();
			MapTo(ds);

			// Note: Have to call AcceptChanges() so DataSet saves information
			// needed to determine INSERT, UPDATE and DELETE commands.
			ds.AcceptChanges();
			// force the row to be changed so that everytime save changes are 
			// called, the changes will be updated
			ds.Tables[0].Rows[0].SetModified();
			// Without a transaction, UpdateBehavior.Standard is used; otherwise the update runs
			// inside the given transaction.
			if(transaction ==  null)
				database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
			else
				database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
		}
		public void Update()
		{
			this.Update(null);
		}
		
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string classSubjID, string schoolID, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].ClassSubject_DELETE";
			// Only the two key values are passed, in the procedure's parameter order.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, classSubjID, schoolID);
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
		public static void Delete(string classSubjID, string schoolID)
		{
			Delete(classSubjID, schoolID, null);
		}

		public void Delete(DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].ClassSubject_DELETE";
			// Uses only the ClassSubjID and SchoolID properties as the key; ClassID and SubjectID
			// play no part in the delete.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, ClassSubjID, SchoolID);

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
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static ClassSubject[] Search(string classSubjID, string schoolID, string classID, string subjectID)
		{
			DataSet ds;

			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].ClassSubject_SEARCH";
			// The four filters are passed in order and may be null.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, classSubjID, schoolID, classID, subjectID);

			ds = database.ExecuteDataSet(dbCommand);
			// MapFrom(DataSet) finds the table by TABLE_NAME, so the first result table must be
			// renamed before mapping.
			ds.Tables[0].TableName = TABLE_NAME;

			return MapFrom(ds);
		}

		public static ClassSubject[] Search(ClassSubject searchObject)
		{
			// Uses the properties of an example object as the four filters; a null searchObject
			// throws NullReferenceException.
			return Search(searchObject.ClassSubjID, searchObject.SchoolID, searchObject.ClassID, searchObject.SubjectID);
		}

		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static ClassSubject[] Search()
		{
			// Passes null for every filter; the attribute marks this as the default Select method
			// for data binding.
			return Search(null, null, null, null);
		}
	
		#endregion
	}
}
