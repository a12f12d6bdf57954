/*
 * Maps rows of the disciplines table to Disciplines objects and back, and runs the select, insert,
 * update, delete and search stored procedures through the default Enterprise Library Database from
 * DatabaseFactory.CreateDatabase. Each operation creates its own Database and command. Overloads
 * without a transaction pass null, which runs the command outside any transaction. Reads rename
 * the first result table to TABLE_NAME and turn its rows into objects through MapFrom. The
 * instance Update goes the other way: MapTo builds a one-row DataSet from the properties, and a
 * data adapter writes it back.
 */
using System;
using System.Data;
using System.Data.Common;
using System.Data.SqlClient;
using System.Collections.Generic;
using System.ComponentModel;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
	/// <summary>
	/// DataObject and the DataObjectMethod attributes below mark the type and its methods for
	/// data-source designers such as ObjectDataSource; the true flag marks the default method of
	/// each kind.
	/// </summary>
	[DataObject]
	[Serializable]
	public class Disciplines {
		#region "Fields"

		private string _schoolID;
		private string _disciplineID;
		private string _discipline;

		#endregion


		#region "Properties"

		public string SchoolID {
			get {
				return _schoolID;
			}
			set {
				_schoolID = value;
			}
		}
		public string DisciplineID {
			get {
				return _disciplineID;
			}
			set {
				_disciplineID = value;
			}
		}
		public string Discipline {
			get {
				return _discipline;
			}
			set {
				_discipline = value;
			}
		}

		#endregion


		#region "Private & Protected Methods"

		/// <summary>
		/// Builds a table named TABLE_NAME with string columns SchoolID, DisciplineID and
		/// Discipline in ds, then adds one row holding the current property values, with DBNull for
		/// any null property. The instance Update relies on this row being the first row of the
		/// first table.
		/// </summary>
		protected void MapTo(DataSet ds) {
			if (ds == null) ds = new DataSet();
			if (ds.Tables["TABLE_NAME"] == null)
				ds.Tables.Add(TABLE_NAME);
			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("DisciplineID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Discipline", typeof(string));
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
			if (SchoolID == null)	dr["SchoolID"] = DBNull.Value;
			else dr["SchoolID"] = SchoolID;
			if (DisciplineID == null)	dr["DisciplineID"] = DBNull.Value;
			else dr["DisciplineID"] = DisciplineID;
			if (Discipline == null)	dr["Discipline"] = DBNull.Value;
			else dr["Discipline"] = Discipline;
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}

		/// <summary>
		/// Copies the three columns of one row into the properties; DBNull becomes null and any
		/// other value goes through Convert.ToString. The row must have all three columns, as
		/// indexing a missing column throws.
		/// </summary>
		protected void MapFrom(DataRow dr) {
			SchoolID = dr["SchoolID"] == DBNull.Value ? SchoolID = null : Convert.ToString(dr["SchoolID"]);
			DisciplineID = dr["DisciplineID"] == DBNull.Value ? DisciplineID = null : Convert.ToString(dr["DisciplineID"]);
			Discipline = dr["Discipline"] == DBNull.Value ? Discipline = null : Convert.ToString(dr["Discipline"]);
			}

		/// <summary>
		/// Turns each row of the table named TABLE_NAME into a new Disciplines, in row order; a
		/// table with no rows yields an empty array, and a null DataSet throws
		/// ApplicationException. Callers rename the result table to TABLE_NAME first so this lookup
		/// finds it.
		/// </summary>
		public static Disciplines[] MapFrom(DataSet ds) {
			List<Disciplines> DisciplinesList = new List<Disciplines>();
			if (ds == null) throw new ApplicationException("Cannot map to dataset null.");
			if (ds.Tables[TABLE_NAME].Rows.Count == 0) return DisciplinesList.ToArray();
			if (ds.Tables[TABLE_NAME] == null) throw new ApplicationException("Cannot find table [velveria].[Disciplines] in DataSet.");
			if (ds.Tables[TABLE_NAME].Rows.Count < 1)	throw new ApplicationException("Table [velveria].[Disciplines] is empty.");
			foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows) {
				Disciplines disciplines = new Disciplines();
				disciplines.MapFrom(dr);
				DisciplinesList.Add(disciplines);
			}
			return DisciplinesList.ToArray();
		}

		/// <summary>
		/// Name given to result tables so MapFrom(DataSet) can find them, and the source table name
		/// passed to UpdateDataSet.
		/// </summary>
		private static readonly string TABLE_NAME = "[velveria].[Disciplines]";
		#endregion


		#region "Get"

		/// <summary>
		/// Runs Disciplines_SELECT with the two keys and maps only the first row of the first
		/// result table; an empty result or a null DataSet throws ApplicationException rather than
		/// returning null.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static Disciplines Get(string schoolID, string disciplineID) {
			DataSet dsDisciplines;	
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].Disciplines_SELECT";
			// This overload fills the procedure's parameters positionally from the values, so the
			// argument order must match the parameter order of the stored procedure.
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, schoolID, disciplineID);
			dsDisciplines = db.ExecuteDataSet(dbCommand);
			if ((dsDisciplines == null) || (dsDisciplines.Tables[0].Rows.Count == 0))
				throw new ApplicationException("Could not get Disciplines ID:"+schoolID.ToString()+disciplineID.ToString()+" from Database.");
			dsDisciplines.Tables[0].TableName = TABLE_NAME;
			Disciplines Disciplines = new Disciplines();
			Disciplines.MapFrom(dsDisciplines.Tables[0].Rows[0]);
			return Disciplines;
		}
		#endregion


		#region "Insert"

		/// <summary>
		/// Runs Disciplines_INSERT with the given values, inside the transaction when one is given;
		/// the scalar result is discarded. The other Insert overloads all end here, either with
		/// their own arguments or with this object's properties.
		/// </summary>
		public void Insert(string schoolID, string disciplineID, string discipline, DbTransaction transaction) {
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].Disciplines_INSERT";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, schoolID, disciplineID, discipline);
			if (transaction == null) db.ExecuteScalar(dbCommand);
			else db.ExecuteScalar(dbCommand, transaction);
		}

		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string schoolID, string disciplineID, string discipline) {
			Insert(schoolID, disciplineID, discipline, null);
		}

		public void Insert(DbTransaction transaction) {
			Insert(this.SchoolID, this.DisciplineID, this.Discipline, transaction);
		}

		public void Insert() {
			Insert(null);
		}

		#endregion


		#region "Update"

		/// <summary>
		/// DiscoverParameters reads the procedure's parameter list from the database, and the
		/// parameters are then set by name, so these names must match the procedure; a null
		/// discipline is sent as DBNull.
		/// </summary>
		public static void Update(string schoolID, string disciplineID, string discipline, DbTransaction transaction) {
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].Disciplines_UPDATE";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand);
			db.DiscoverParameters(dbCommand);
			dbCommand.Parameters["@schoolID"].Value = schoolID;
			dbCommand.Parameters["@disciplineID"].Value = disciplineID;
			dbCommand.Parameters["@discipline"].Value = (object)discipline ?? DBNull.Value;
			if (transaction == null)
				db.ExecuteNonQuery(dbCommand);
			else db.ExecuteNonQuery(dbCommand, transaction);
		}

		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string schoolID, string disciplineID, string discipline) {
			Update(schoolID, disciplineID, discipline, null);
		}

		public static void Update(Disciplines disciplines) {
			disciplines.Update();
		}

		public static void Update(Disciplines disciplines, DbTransaction transaction) {
			disciplines.Update(transaction);
		}

		/// <summary>
		/// Writes this object's values through a data adapter rather than by direct execution: each
		/// parameter takes its value from the matching column of the one-row DataSet built by
		/// MapTo.
		/// </summary>
		public void Update(DbTransaction transaction) {
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].Disciplines_UPDATE";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand);
			db.DiscoverParameters(dbCommand);
			dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
			dbCommand.Parameters["@disciplineID"].SourceColumn = "DisciplineID";
			dbCommand.Parameters["@discipline"].SourceColumn = "Discipline";
			DataSet ds = new DataSet();
			this.MapTo(ds);
			// AcceptChanges moves the new row from Added to Unchanged, which SetModified requires.
			// The Modified state then makes UpdateDataSet run the update command for this row; an
			// Added row would go to the insert command, which is null here.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();


			// UpdateBehavior.Standard applies when no transaction is given; the other overload
			// runs the adapter's commands in the caller's transaction.
			if (transaction == null) db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null,  UpdateBehavior.Standard);
			else db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null,  transaction);
		}

		public void Update() {
			Update((DbTransaction)null);
		}

		#endregion


		#region "Delete"

		/// <summary>
		/// Runs Disciplines_DELETE for the two keys, inside the transaction when one is given.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string schoolID, string disciplineID, DbTransaction transaction) {
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].Disciplines_DELETE";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, schoolID, disciplineID);
			if (transaction != null) {
				db.ExecuteNonQuery(dbCommand, transaction);
			}
			else {
				db.ExecuteNonQuery(dbCommand);
			}
		}

		[DataObjectMethod(DataObjectMethodType.Delete, true)]
		public static void Delete(string schoolID, string disciplineID) {
			Delete(schoolID, disciplineID, null);
		}

		/// <summary>
		/// Does the same as the static Delete, but takes its keys from this object's SchoolID and
		/// DisciplineID.
		/// </summary>
		public void Delete(DbTransaction transaction) {
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].Disciplines_DELETE";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand,this.SchoolID, this.DisciplineID);
			if (transaction != null) {
				db.ExecuteNonQuery(dbCommand, transaction);
			}
			else {
				db.ExecuteNonQuery(dbCommand);
			}
		}

		public void Delete() {
			Delete(null);
		}
		#endregion


		#region "Search"

		/// <summary>
		/// Runs Disciplines_SEARCH with the three values and maps every returned row; the first
		/// result table is renamed to TABLE_NAME so MapFrom(DataSet) can find it.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static Disciplines[] Search(string schoolID, string disciplineID, string discipline) {
			DataSet dsDisciplines;
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].Disciplines_SEARCH";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, schoolID, disciplineID, discipline);
			dsDisciplines = db.ExecuteDataSet(dbCommand);
			dsDisciplines.Tables[0].TableName = TABLE_NAME;
			return MapFrom(dsDisciplines);
		}

		/// <summary>
		/// Uses the properties of searchObject as the search values.
		/// </summary>
		public static Disciplines[] Search(Disciplines searchObject) {
			return Search(searchObject.SchoolID, searchObject.DisciplineID, searchObject.Discipline);
		}

		/// <summary>
		/// Default select method; passes null for all three values.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static Disciplines[] Search() {
			return Search(null, null, null);
		}
		#endregion

	}
}
