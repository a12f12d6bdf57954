/*
 * Maps rows of the [velveria].[GenExamTitle] table, keyed by SchoolID alone and holding one
 * ReportTitle string, to objects, and runs the table's select, search, insert, update and delete
 * stored procedures on the default Enterprise Library database. Results come back as a DataSet
 * whose first table is renamed to TABLE_NAME and copied row by row through MapFrom, which turns
 * DBNull into null. The instance Update builds a one-row DataSet with MapTo and saves it through
 * UpdateDataSet, while the other writes pass values to a procedure directly. Each overload without
 * a DbTransaction passes null and runs outside any transaction.
 */
using System;
using System.Data;
using System.Data.Common;
using System.Collections.Generic;
using System.ComponentModel;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
	[Serializable]
	[DataObject]
	public class GenExamTitle
	{
		#region Static

		// This is used to refer to the database table name
		private static readonly string TABLE_NAME = "[velveria].[GenExamTitle]";

		#endregion

		#region Fields

		private string _schoolID;
		private string _reportTitle;

		#endregion

		#region Properties

		public string SchoolID { get { return _schoolID; } set { _schoolID = value; } }
		public string ReportTitle { get { return _reportTitle; } set { _reportTitle = value; } }

		#endregion

		#region Database mapping methods

		/// <summary>
		/// Builds a one-row table named TABLE_NAME with SchoolID and ReportTitle columns from the
		/// current values, using DBNull for nulls. Update(DbTransaction) depends on this being the
		/// first table and row of the DataSet it passes in.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			if(ds == null) ds = new DataSet();
			if(ds.Tables["TABLE_NAME"] == null) ds.Tables.Add(TABLE_NAME);
			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(String));
			ds.Tables[TABLE_NAME].Columns.Add("ReportTitle", typeof(String));
			
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();

			if(SchoolID == null) dr["SchoolID"] = DBNull.Value; else dr["SchoolID"] = SchoolID;
			if(ReportTitle == null) dr["ReportTitle"] = DBNull.Value; else dr["ReportTitle"] = ReportTitle;
			
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}

		/// <summary>
		/// Both columns must exist in the row; a DBNull value becomes a null property, and any
		/// other value is converted with Convert.ToString.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
			if(dr["SchoolID"] == DBNull.Value) SchoolID = null; else SchoolID = Convert.ToString(dr["SchoolID"]);
			if(dr["ReportTitle"] == DBNull.Value) ReportTitle = null; else ReportTitle = Convert.ToString(dr["ReportTitle"]);
		}

		/// <summary>
		/// Produces one GenExamTitle per row of the TABLE_NAME table. An empty table yields an
		/// empty array, a null DataSet throws, and the table has to be renamed to TABLE_NAME
		/// beforehand.
		/// </summary>
		public static GenExamTitle[] MapFrom(DataSet ds)
		{
			List<GenExamTitle> collection = new List<GenExamTitle>();
			if(ds == null) throw new ApplicationException("Cannot map to dataset null.");
			if(ds.Tables[TABLE_NAME].Rows.Count == 0) return collection.ToArray();
			if(ds.Tables[TABLE_NAME] == null) throw new ApplicationException("Cannot find table " + TABLE_NAME + " in DataSet.");
			if(ds.Tables[TABLE_NAME].Rows.Count < 1) throw new ApplicationException("Table " + TABLE_NAME + " is empty.");

			foreach(DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
				GenExamTitle item = new GenExamTitle();
				item.MapFrom(dr);
				collection.Add(item);
			}
			return collection.ToArray();
		}

		#endregion

		#region Select methods
	
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static GenExamTitle Get(string schoolID) 
		{
			GenExamTitle genExamTitle = new GenExamTitle();
			Database database = DatabaseFactory.CreateDatabase();
			string spName = "[velveria].GenExamTitle_SELECT";
			// schoolID is bound by position as the procedure's single argument.
			DbCommand dbCommand = database.GetStoredProcCommand(spName, schoolID);
			DataSet ds = database.ExecuteDataSet(dbCommand);
			// Throws ApplicationException when nothing matches, so callers never get a null result
			// back from this method.
			if(ds == null || ds.Tables[0].Rows.Count == 0) throw new ApplicationException("Could not get GenExamTitle ID:" + schoolID.ToString() + " from Database.");
			ds.Tables[0].TableName = TABLE_NAME;
			// Reads the first row only, even if the procedure returns several.
			genExamTitle.MapFrom(ds.Tables[0].Rows[0]);
			return genExamTitle; 
		}

		#endregion

		#region Insert methods

		/// <summary>
		/// Sends the given arguments, not this object's properties; the scalar returned by the
		/// procedure is not used.
		/// </summary>
		public void Insert(string schoolID, string reportTitle, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string spName = "[velveria].GenExamTitle_INSERT";
			DbCommand dbCommand = database.GetStoredProcCommand(spName,
				schoolID,
				reportTitle);
			if(transaction == null) database.ExecuteScalar(dbCommand);
			else database.ExecuteScalar(dbCommand, transaction);
		}

		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string schoolID, string reportTitle)
		{
			this.Insert(schoolID, reportTitle, null);
		}

		public void Insert(DbTransaction transaction) 
		{
			// Inserts this object's own SchoolID and ReportTitle.
			this.Insert(this.SchoolID, this.ReportTitle, transaction);
		}

		public void Insert() 
		{
			this.Insert(null);
		}
		#endregion

		#region Update methods

		public static void Update(string schoolID, string reportTitle, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string spName = "[velveria].GenExamTitle_UPDATE";
			DbCommand dbCommand = database.GetStoredProcCommand(spName);
			// Fetches the UPDATE procedure's parameters so @schoolID and @reportTitle can be
			// filled by name; a name the procedure lacks makes the indexer throw.
			database.DiscoverParameters(dbCommand);
			dbCommand.Parameters["@schoolID"].Value = schoolID;
			// A null ReportTitle is written as DBNull; schoolID is passed unchanged.
			dbCommand.Parameters["@reportTitle"].Value = (object)reportTitle ?? DBNull.Value;
			if(transaction == null) database.ExecuteNonQuery(dbCommand);
			else database.ExecuteNonQuery(dbCommand, transaction);
		}

		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string schoolID, string reportTitle)
		{
			Update(schoolID, reportTitle, null);
		}

		public static void Update(GenExamTitle genExamTitle) 
		{
			genExamTitle.Update();
		}
		
		public static void Update(GenExamTitle genExamTitle, DbTransaction transaction) 
		{
			genExamTitle.Update(transaction);
		}

		public void Update(DbTransaction transaction) 
		{
			Database database = DatabaseFactory.CreateDatabase();
			string spName = "[velveria].GenExamTitle_UPDATE";
			DbCommand dbCommand = database.GetStoredProcCommand(spName);
			database.DiscoverParameters(dbCommand);
			// SourceColumn tells UpdateDataSet which column of the MapTo row feeds each parameter.
			dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
			dbCommand.Parameters["@reportTitle"].SourceColumn = "ReportTitle";
			DataSet ds = new DataSet();
			this.MapTo(ds);
			// AcceptChanges moves the new row from Added to Unchanged, which SetModified requires,
			// and SetModified marks it Modified so it is routed to the update command. Without
			// both calls it would be routed to the insert command, passed here as null.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();
			if(transaction == null) database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
			else database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
		}

		public void Update() 
		{
			this.Update(null);
		}
		#endregion

		#region Delete methods

		[DataObjectMethod(DataObjectMethodType.Delete, false)]	
		public static void Delete(string schoolID, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string spName = "[velveria].GenExamTitle_DELETE";
			// Deletes by the single SchoolID key, bound positionally.
			DbCommand dbCommand = database.GetStoredProcCommand(spName,
				schoolID);
			if(transaction != null) { database.ExecuteNonQuery(dbCommand, transaction); }
			else { database.ExecuteNonQuery(dbCommand); }
		}

		[DataObjectMethod(DataObjectMethodType.Delete, true)]
		public static void Delete(string schoolID)
		{
			Delete(schoolID, null);
		}

		public void Delete(DbTransaction transaction) 
		{
			// Uses only this object's SchoolID as the key.
			Database database = DatabaseFactory.CreateDatabase();
			string spName = "[velveria].GenExamTitle_DELETE";
			DbCommand dbCommand = database.GetStoredProcCommand(spName,
				this.SchoolID);
			if(transaction != null) { database.ExecuteNonQuery(dbCommand, transaction); }
			else { database.ExecuteNonQuery(dbCommand); }
		}

		public void Delete() 
		{
			this.Delete(null);
		}
		#endregion

		#region Advance methods

		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static GenExamTitle[] Search(string schoolID, string reportTitle)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string spName = "[velveria].GenExamTitle_SEARCH";
			DataSet ds;
			// Both filters are bound by position to the SEARCH procedure.
			DbCommand dbCommand = database.GetStoredProcCommand(spName,
				schoolID,
				reportTitle);
			ds = database.ExecuteDataSet(dbCommand);
			// The rename lets MapFrom(DataSet) locate the results under TABLE_NAME.
			ds.Tables[0].TableName = TABLE_NAME;
			return MapFrom(ds);
		}

		public static GenExamTitle[] Search(GenExamTitle searchObject)
		{
			return Search(searchObject.SchoolID, searchObject.ReportTitle);
		}

		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static GenExamTitle[] Search()
		{
			// Sends null for both filters; what null matches is decided by the procedure.
			return Search(null, null);
		}
		#endregion
	}
}
