/*
 * Holds one study option row, keyed by an option ID together with a school ID, and moves it
 * between object and database through the [velveria].StudyOptions stored procedures using
 * Enterprise Library. Get and Search run the SELECT or SEARCH procedure, rename the first result
 * table to TABLE_NAME and turn rows into objects with MapFrom. Insert, Delete and the static
 * Update call their procedures with argument values directly, while the instance Update builds a
 * one-row DataSet with MapTo and sends it through a data adapter. Every call opens its own
 * Database from the default configuration, and every write either joins a supplied DbTransaction
 * or runs alone when that argument is null.
 */
using System;
using System.Data;
using System.Data.Common;
using System.Data.SqlClient;
using System.ComponentModel;
using System.Collections.Generic;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
	/// <summary>
	/// The DataObject and DataObjectMethod attributes let design-time data source tools list these
	/// methods; the boolean in each DataObjectMethod flags the default method of its kind.
	/// </summary>
	[Serializable()]
	[DataObject()]
	public class StudyOptions
	{
		/// <summary>
		/// _optionID with _schoolID forms the key used by Get, Update and Delete; _optionName is
		/// the only non-key value.
		/// </summary>
		private string _optionID;
		private string _schoolID;
		private string _optionName;

		public string OptionID
		{
			get { return(_optionID); }
			set { _optionID = value; }
		}

		public string SchoolID
		{
			get { return(_schoolID); }
			set { _schoolID = value; }
		}

		public string OptionName
		{
			get { return(_optionName); }
			set { _optionName = value; }
		}

		/// <summary>
		/// Adds the three columns to the table named TABLE_NAME and appends a single row with the
		/// current properties, nulls written as DBNull. Because the columns are added
		/// unconditionally, the table must not already contain them; Update always supplies a new
		/// DataSet.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			DataRow dr;

			if (ds == null) ds = new DataSet();
			if (ds.Tables["TABLE_NAME"] == null) ds.Tables.Add(TABLE_NAME);

			ds.Tables[TABLE_NAME].Columns.Add("OptionID", System.Type.GetType("System.String"));
			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", System.Type.GetType("System.String"));
			ds.Tables[TABLE_NAME].Columns.Add("OptionName", System.Type.GetType("System.String"));

			dr = ds.Tables[TABLE_NAME].NewRow();
			if (OptionID == null) dr["OptionID"] = DBNull.Value; else dr["OptionID"] = OptionID;
			if (SchoolID == null) dr["SchoolID"] = DBNull.Value; else dr["SchoolID"] = SchoolID;
			if (OptionName == null) dr["OptionName"] = DBNull.Value; else dr["OptionName"] = OptionName;
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}
		
		/// <summary>
		/// Fills the properties from one row: DBNull becomes null, anything else is converted to a
		/// string with Convert.ToString. Columns OptionID, SchoolID and OptionName must exist in
		/// the row, or the indexer throws.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
			if(dr["OptionID"] == DBNull.Value) 
				OptionID = null; 
			else 
				OptionID = Convert.ToString(dr["OptionID"]);
			if(dr["SchoolID"] == DBNull.Value) 
				SchoolID = null; 
			else 
				SchoolID = Convert.ToString(dr["SchoolID"]);
			if(dr["OptionName"] == DBNull.Value) 
				OptionName = null; 
			else 
				OptionName = Convert.ToString(dr["OptionName"]);
		}

		/// <summary>
		/// Returns one StudyOptions per row of the table named TABLE_NAME, in row order; the caller
		/// has to rename the result table to that name first, as Search does. A null DataSet raises
		/// ApplicationException, and an empty table yields an empty array.
		/// </summary>
		public static StudyOptions[] MapFrom(DataSet ds)
		{
			List<StudyOptions> retVal = new List<StudyOptions> ();
			DataRow dr;
			StudyOptions study;

			if (ds == null) throw new ApplicationException("Cannot map to dataset null.");
			if (ds.Tables[TABLE_NAME].Rows.Count == 0) return retVal.ToArray();
			if (ds.Tables[TABLE_NAME] == null) throw new ApplicationException ("Cannot find table [velveria].[StudyOptions] in DataSet.");
			if (ds.Tables[TABLE_NAME].Rows.Count < 1) throw new ApplicationException ("Table [velveria].[StudyOptions] is empty.");

			foreach(DataRow row in ds.Tables[TABLE_NAME].Rows)
			{
				dr = (DataRow) row;
				study = new StudyOptions();
				study.MapFrom(dr);
				retVal.Add(study);
			}

			return retVal.ToArray();
		}

		/// <summary>
		/// Looks up a single option by its two key values and maps only the first row returned; an
		/// empty result raises ApplicationException instead of returning null.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static StudyOptions Get(string optionID, string schoolID)
		{
			DataSet ds;
			Database db;
			string sql;
			DbCommand dbCommand;

			StudyOptions retVal = new StudyOptions();

			db = DatabaseFactory.CreateDatabase();
			sql = "[velveria].StudyOptions_SELECT";
			// The values are bound to the discovered procedure parameters by position, so optionID
			// and schoolID must follow the procedure's parameter order.
			dbCommand = db.GetStoredProcCommand(sql, optionID, schoolID);
			ds = db.ExecuteDataSet(dbCommand);

			if (ds == null || ds.Tables[0].Rows.Count == 0) throw new ApplicationException ("Could not get StudyOptions ID:" + optionID.ToString() + schoolID.ToString()  + " from Database.");


			ds.Tables[0].TableName = TABLE_NAME;
			retVal.MapFrom (ds.Tables[0].Rows[0]);

			return retVal;
		}

		/// <summary>
		/// Sends the given arguments rather than this object's properties and ignores the scalar
		/// the procedure returns. With a non-null transaction the command runs inside it.
		/// </summary>
		public void Insert(string optionID, string schoolID, string optionName, DbTransaction transaction)
		{
			Database db;
			string sql;
			DbCommand dbCommand;

			db = DatabaseFactory.CreateDatabase();
			sql = "[velveria].StudyOptions_INSERT";
			dbCommand = db.GetStoredProcCommand(sql, optionID, schoolID, optionName);

			if (transaction == null)
			{
				db.ExecuteScalar(dbCommand);
			} 
			else 
			{
				db.ExecuteScalar(dbCommand, transaction);
			}
		}

		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string optionID, string schoolID, string optionName)
		{
			this.Insert(optionID, schoolID, optionName, null);
		}

		/// <summary>
		/// Inserts the values currently held in this object's properties.
		/// </summary>
		public void Insert(DbTransaction transaction)
		{
			this.Insert(OptionID, SchoolID, OptionName, transaction);
		}

		public void Insert()
		{
			this.Insert(null);
		}

		/// <summary>
		/// Parameters are discovered and then set by name, so this path is independent of parameter
		/// order; a null optionName becomes DBNull, while the key values are passed as given.
		/// </summary>
		public static void Update(string optionID, string schoolID, string optionName, DbTransaction transaction)
		{
			DataSet ds;
			Database db = DatabaseFactory.CreateDatabase();
			string sql;
			DbCommand dbCommand;


			sql = "[velveria].StudyOptions_UPDATE";
			dbCommand = db.GetStoredProcCommand(sql);
			db.DiscoverParameters(dbCommand);

			dbCommand.Parameters["@optionID"].Value = optionID;
			dbCommand.Parameters["@schoolID"].Value = schoolID;
			dbCommand.Parameters["@optionName"].Value = (object)optionName ?? DBNull.Value;

			if (transaction == null)
			{
				db.ExecuteNonQuery(dbCommand);
			} 
			else 
			{
				db.ExecuteNonQuery(dbCommand, transaction);
			}
		}

		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string optionID, string schoolID, string optionName)
		{
			StudyOptions.Update(optionID, schoolID, optionName, null);
		}

		public static void Update(StudyOptions studyOptions)
		{
			studyOptions.Update();
		}

		public static void Update(StudyOptions studyOptions, DbTransaction transaction)
		{
			studyOptions.Update(transaction);
		}

		/// <summary>
		/// Binds each update parameter by SourceColumn to a column of the one-row DataSet that
		/// MapTo builds, then lets UpdateDataSet read the values from that row instead of setting
		/// them directly.
		/// </summary>
		public void Update(DbTransaction transaction)
		{
			DataSet ds;
			Database db = DatabaseFactory.CreateDatabase();
			string sql;
			DbCommand dbCommand;

			sql = "[velveria].StudyOptions_UPDATE";
			dbCommand = db.GetStoredProcCommand(sql);
			db.DiscoverParameters(dbCommand);

			dbCommand.Parameters["@optionID"].SourceColumn = "OptionID";
			dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
			dbCommand.Parameters["@optionName"].SourceColumn = "OptionName";

			ds = new DataSet();
			this.MapTo(ds);
			// SetModified only works on an Unchanged row, so AcceptChanges first turns the new
			// Added row into Unchanged; once Modified, the row is routed to the update command
			// rather than to the null insert command.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();

			if (transaction == null)
			{
				db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
			} 
			else 
			{
				db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
			}
		}

		public void Update()
		{
			this.Update(null);
		}
		/// <summary>
		/// Deletes by key alone, without reading the row first.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string optionID, string schoolID, DbTransaction transaction)
		{
			Database db;
			string sql;
			DbCommand dbCommand;

			db = DatabaseFactory.CreateDatabase();
			sql = "[velveria].StudyOptions_DELETE";
			dbCommand = db.GetStoredProcCommand(sql, optionID, schoolID);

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
		public static void Delete(string optionID, string schoolID)
		{
			StudyOptions.Delete(optionID, schoolID, null);
		}

		/// <summary>
		/// Removes the row keyed by this object's OptionID and SchoolID; OptionName is not used.
		/// </summary>
		public void Delete(DbTransaction transaction)
		{
			Database db;
			string sql;
			DbCommand dbCommand;

			db = DatabaseFactory.CreateDatabase();
			sql = "[velveria].StudyOptions_DELETE";
			dbCommand = db.GetStoredProcCommand(sql, this.OptionID, this.SchoolID);

			if (transaction != null)
			{
				db.ExecuteNonQuery(dbCommand, transaction);
			} 
			else
			{
				db.ExecuteNonQuery(dbCommand);
			}
		}

		public void Delete()
		{
			this.Delete(null);
		}

		/// <summary>
		/// Runs the SEARCH procedure with the three values as filters and maps every returned row;
		/// the first table is renamed so MapFrom(DataSet) can locate it under TABLE_NAME.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static StudyOptions[] Search(string optionID, string schoolID, string optionName)
		{
			DataSet ds;
			Database db;
			string sql;
			DbCommand dbCommand;

			db = DatabaseFactory.CreateDatabase();
			sql = "[velveria].StudyOptions_SEARCH";
			dbCommand = db.GetStoredProcCommand(sql, optionID, schoolID, optionName);
			ds = db.ExecuteDataSet(dbCommand);

			ds.Tables[0].TableName = TABLE_NAME;
			return StudyOptions.MapFrom (ds);
		}

		public static StudyOptions[] Search(StudyOptions searchObject)
		{
			return StudyOptions.Search(searchObject.OptionID, searchObject.SchoolID, searchObject.OptionName);
		}

		/// <summary>
		/// Sends null for all three filters and is flagged as the default select method.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static StudyOptions[] Search()
		{
			return StudyOptions.Search(null, null, null);
		}

		/// <summary>
		/// Table name that MapTo creates and that MapFrom(DataSet) and UpdateDataSet look up by
		/// this exact string, so all three must agree.
		/// </summary>
		private static readonly string TABLE_NAME = "[velveria].[StudyOptions]";

	}
}
