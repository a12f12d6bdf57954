/*
 * Reads and writes fees setup records through stored procedures and holds one record as nullable
 * fields. Get, Insert, Delete and Search pass their values to the procedure in position order. The
 * instance Update instead builds a one-row DataSet with MapTo and sends it through a data adapter.
 * Results come back as DataSets whose first table is renamed to TABLE_NAME, then each row is read
 * by MapFrom(DataRow). Every call opens the default configured Database, and an optional
 * DbTransaction lets callers group several writes so they commit or roll back together.
 */
using System;
using System.Data;
using System.Data.Common;
using System.ComponentModel;
using System.Collections.Generic;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
	#region FeesSetup

	/// <summary>
	/// DataObject and the DataObjectMethod attributes below let ObjectDataSource designers list
	/// this class and pick its default select, insert, update and delete methods.
	/// </summary>
	[Serializable]
	[DataObject]
	public class FeesSetup
	{
		#region Table Name

		/// <summary>
		/// Used only as the DataSet table name: MapTo creates it, result tables are renamed to it,
		/// and UpdateDataSet looks it up. The SQL object names come from the procedure strings
		/// instead.
		/// </summary>
		private static readonly string TABLE_NAME = "[velveria].[FeesSetup]";

		#endregion
		
		#region Instance Fields

		private string _feesID;

		private string _schoolID;

		private string _feesItemID;

		private string _termID;

		private string _classID;

		/// <summary>
		/// A null here is written to the database as DBNull and read back as null.
		/// </summary>
		private bool? _boarding;

		private double? _amount;

		#endregion

		#region Instance Properties

		public string FeesID
		{
			get { return _feesID; }
			set { _feesID = value; }
		}

		public string SchoolID
		{
			get { return _schoolID; }
			set { _schoolID = value; }
		}

		public string FeesItemID
		{
			get { return _feesItemID; }
			set { _feesItemID = value; }
		}

		public string TermID
		{
			get { return _termID; }
			set { _termID = value; }
		}

		public string ClassID
		{
			get { return _classID; }
			set { _classID = value; }
		}

		public bool? Boarding
		{
			get { return _boarding; }
			set { _boarding = value; }
		}

		public double? Amount
		{
			get { return _amount; }
			set { _amount = value; }
		}

		#endregion

		#region Mapping Methods

		/// <summary>
		/// Adds every column unconditionally, so the DataSet must not already hold these columns in
		/// TABLE_NAME; adding them a second time throws DuplicateNameException.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			if (ds == null)
				ds = new DataSet();

			if (ds.Tables[TABLE_NAME] == null)
				ds.Tables.Add(TABLE_NAME);

			ds.Tables[TABLE_NAME].Columns.Add("FeesID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("FeesItemID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("TermID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("ClassID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Boarding", typeof(bool));
			ds.Tables[TABLE_NAME].Columns.Add("Amount", typeof(double));

			// The new row takes the table's schema, so each column set below must match one added
			// above.
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();

			if (FeesID == null)
				dr["FeesID"] = DBNull.Value;
			else
				dr["FeesID"] = FeesID;

			if (SchoolID == null)
				dr["SchoolID"] = DBNull.Value;
			else
				dr["SchoolID"] = SchoolID;

			if (FeesItemID == null)
				dr["FeesItemID"] = DBNull.Value;
			else
				dr["FeesItemID"] = FeesItemID;

			if (TermID == null)
				dr["TermID"] = DBNull.Value;
			else
				dr["TermID"] = TermID;

			if (ClassID == null)
				dr["ClassID"] = DBNull.Value;
			else
				dr["ClassID"] = ClassID;

			// A bool? with a value boxes to a plain bool, which fits the bool column.
			if (!Boarding.HasValue)
				dr["Boarding"] = DBNull.Value;
			else
				dr["Boarding"] = Boarding;

			if (!Amount.HasValue)
				dr["Amount"] = DBNull.Value;
			else
				dr["Amount"] = Amount;

			// The row enters the table in the Added state; the instance Update changes that state
			// before sending it.
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}

		/// <summary>
		/// Each column must exist in the row, or the indexer throws ArgumentException. DBNull
		/// becomes null; any other value goes through Convert. For example, a decimal Amount of
		/// 1500.50 becomes the double 1500.5.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
			FeesID = (dr["FeesID"]==System.DBNull.Value)?FeesID = null:Convert.ToString(dr["FeesID"]);
			SchoolID = (dr["SchoolID"]==System.DBNull.Value)?SchoolID = null:Convert.ToString(dr["SchoolID"]);
			FeesItemID = (dr["FeesItemID"]==System.DBNull.Value)?FeesItemID = null:Convert.ToString(dr["FeesItemID"]);
			TermID = (dr["TermID"]==System.DBNull.Value)?TermID = null:Convert.ToString(dr["TermID"]);
			ClassID = (dr["ClassID"]==System.DBNull.Value)?ClassID = null:Convert.ToString(dr["ClassID"]);
			Boarding = (dr["Boarding"]==System.DBNull.Value)?Boarding = null:Convert.ToBoolean(dr["Boarding"]);
			Amount = (dr["Amount"]==System.DBNull.Value)?Amount = null:Convert.ToDouble(dr["Amount"]);
		}

		/// <summary>
		/// Checks run in this order. A null DataSet throws. A present but empty table returns an
		/// empty array, so a search with no matches yields zero items rather than an error. A
		/// missing table throws.
		/// </summary>
		public static FeesSetup[] MapFrom(DataSet ds)
		{
			List<FeesSetup> feesSetup = new List<FeesSetup>();

			if (ds == null)
				throw (new ApplicationException("Cannot map to dataset null."));

			if (ds.Tables[TABLE_NAME] != null && ds.Tables[TABLE_NAME].Rows.Count == 0)
				return feesSetup.ToArray();

			if (ds.Tables[TABLE_NAME] == null)
				throw (new ApplicationException("Cannot find table " + TABLE_NAME + " in DataSet."));

			if (ds.Tables[TABLE_NAME].Rows.Count < 1)
				throw (new ApplicationException("Table " + TABLE_NAME + " is empty."));

			// Rows map in table order, one new instance per row.
			foreach(DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
				FeesSetup entity = new FeesSetup();
				entity.MapFrom(dr);
				feesSetup.Add(entity);
			}

			return feesSetup.ToArray();
		}

		#endregion
		
		#region Get Methods

		/// <summary>
		/// Loads a single FeesSetup object from the database using FeesSetup_SELECT .
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static FeesSetup Get(string feesID, string schoolID, string termID, string classID, bool boarding)
		{
			// Looks a record up by fees, school, term, class and boarding only. The values are
			// assigned to the procedure's parameters by position, so this array must keep the
			// procedure's parameter order.
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].FeesSetup_SELECT";

			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, new object[] { feesID, schoolID, termID, classID, boarding });

			DataSet ds = database.ExecuteDataSet(dbCommand);

			// Throws when nothing matches. When several rows come back, only the first is mapped.
			if (ds == null || ds.Tables[0].Rows.Count == 0)
				throw (new ApplicationException("Could not get FeesSetup ID:" + feesID.ToString() + schoolID.ToString() + termID.ToString() + classID.ToString() + boarding.ToString() + " from Database."));

			// The rename only keeps the table name in line with the other methods;
			// MapFrom(DataRow) does not read it.
			ds.Tables[0].TableName = TABLE_NAME;

			FeesSetup feesSetup = new FeesSetup();
			feesSetup.MapFrom(ds.Tables[0].Rows[0]);

			return feesSetup;
		}

		/// <summary>
		/// Inserts this FeesSetup into the database using FeesSetup_INSERT .
		/// </summary>
		public void Insert(DbTransaction transaction)
		{
			// Sends the current property values, so set every key property before calling.
			Insert(FeesID, SchoolID, FeesItemID, TermID, ClassID, Boarding, Amount, transaction);
		}

		/// <summary>
		/// Inserts this FeesSetup into the database using FeesSetup_INSERT .
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string feesID, string schoolID, string feesItemID, string termID, string classID, bool? boarding, double? amount) 
		{
			Insert(feesID, schoolID, feesItemID, termID, classID, boarding, amount, null );
		}

		/// <summary>
		/// Inserts this FeesSetup into the database using FeesSetup_INSERT .
		/// </summary>
		public void Insert(string feesID, string schoolID, string feesItemID, string termID, string classID, bool? boarding, double? amount, DbTransaction transaction) 
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].FeesSetup_INSERT";

			// Values bind by position here as well, in the order of the procedure's parameters.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, feesID, schoolID, feesItemID, termID, classID, boarding, amount);

			// When a transaction is given, the command runs inside it, and the caller must commit
			// or roll it back.
			if (transaction == null) 
				database.ExecuteScalar(dbCommand);
			else
				database.ExecuteScalar(dbCommand, transaction);
		}

		/// <summary>
		/// Inserts this FeesSetup into the database using FeesSetup_INSERT .
		/// </summary>
		public void Insert() 
		{
			Insert(null);
		}
		#endregion		
		
		#region Update Methods

		/// <summary>
		/// Updates this FeesSetup in the database using FeesSetup_UPDATE .
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string feesID, string schoolID, string feesItemID, string termID, string classID, bool? boarding, double? amount)
		{
			Update(feesID, schoolID, feesItemID, termID, classID, boarding, amount, null);
		}

		/// <summary>
		/// Updates this FeesSetup in the database using FeesSetup_UPDATE .
		/// </summary>
		public static void Update(FeesSetup feesSetup) 
		{
			// A null argument throws NullReferenceException here.
			feesSetup.Update();
		}

		/// <summary>
		/// Updates this FeesSetup in the database using FeesSetup_UPDATE .
		/// </summary>
		public static void Update(FeesSetup feesSetup, DbTransaction transaction) 
		{
			feesSetup.Update(transaction);
		}

		/// <summary>
		/// Updates this FeesSetup in the database using FeesSetup_UPDATE .
		/// </summary>
		public static void Update(string feesID, string schoolID, string feesItemID, string termID, string classID, bool? boarding, double? amount, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].FeesSetup_UPDATE";
		
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
			// DiscoverParameters reads the procedure's parameter list from the database, so the
			// names set below must match that procedure's own names.
			database.DiscoverParameters(dbCommand);

			// The cast to object is needed for ?? to combine a value with DBNull.Value; boxing a
			// null bool? or double? also gives null, so the same pattern covers them.
			dbCommand.Parameters["@feesID"].Value = (object)feesID ?? DBNull.Value;
			dbCommand.Parameters["@schoolID"].Value = (object)schoolID ?? DBNull.Value;
			dbCommand.Parameters["@feesItemID"].Value = (object)feesItemID ?? DBNull.Value;
			dbCommand.Parameters["@termID"].Value = (object)termID ?? DBNull.Value;
			dbCommand.Parameters["@classID"].Value = (object)classID ?? DBNull.Value;
			// A null value is assigned as DBNull.Value, as the instance Update's mapping does.
			dbCommand.Parameters["@boarding"].Value = (object)boarding ?? DBNull.Value;
			dbCommand.Parameters["@amount"].Value = (object)amount ?? DBNull.Value;

			// The affected-row count is ignored, so updating a key with no matching row raises no
			// error here.
			if (transaction == null)
				database.ExecuteNonQuery(dbCommand);
			else
				database.ExecuteNonQuery(dbCommand, transaction);
		}

		/// <summary> 
		/// Updates this FeesSetup in the database using FeesSetup_UPDATE . 
		/// </summary>
		public void Update(DbTransaction transaction) 
		{ 
			// Binds each parameter to a column by SourceColumn instead of a value; the adapter
			// then reads the values from the row that MapTo builds.
			Database database = DatabaseFactory.CreateDatabase();

			string sqlCommand = "[velveria].FeesSetup_UPDATE";

			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
			database.DiscoverParameters(dbCommand);

			dbCommand.Parameters["@feesID"].SourceColumn = "FeesID";
			dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
			dbCommand.Parameters["@feesItemID"].SourceColumn = "FeesItemID";
			dbCommand.Parameters["@termID"].SourceColumn = "TermID";
			dbCommand.Parameters["@classID"].SourceColumn = "ClassID";
			dbCommand.Parameters["@boarding"].SourceColumn = "Boarding";
			dbCommand.Parameters["@amount"].SourceColumn = "Amount";

			DataSet ds = new DataSet();

			MapTo(ds);

			// AcceptChanges turns the Added row into Unchanged, and SetModified then marks it
			// Modified. The adapter therefore runs only the update command. An Added row would
			// need the insert command, which is passed as null, and an Unchanged row would send
			// nothing.
			ds.AcceptChanges();
			// The DataSet was created empty just above, so table 0 is the one MapTo filled.
			ds.Tables[0].Rows[0].SetModified();

			// Insert and delete commands are null because only the single modified row is ever
			// sent.
			if (transaction == null) 
				database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard); 
			else
				database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction); 
		} 

		/// <summary>
		/// Updates this FeesSetup in the database using FeesSetup_UPDATE .
		/// </summary>
		public void Update() 
		{
			// The cast picks this instance overload; a bare null would be ambiguous with the
			// static Update(FeesSetup).
			Update((DbTransaction)null);
		}

		#endregion

		#region Delete Methods

		/// <summary>
		/// Deletes this FeesSetup from the database using FeesSetup_DELETE .
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string feesID, string schoolID, string termID, string classID, bool? boarding, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].FeesSetup_DELETE";

			// Uses the same five-value key as Get. FeesItemID and Amount play no part in choosing
			// the row to delete.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, new object[] { feesID, schoolID, termID, classID, boarding });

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
		/// Deletes this FeesSetup from the database using FeesSetup_DELETE .
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Delete, true)]
		public static void Delete(string feesID, string schoolID, string termID, string classID, bool? boarding)
		{
			Delete(feesID, schoolID, termID, classID, boarding, null);
		}

		/// <summary>
		/// Deletes this FeesSetup from the database using FeesSetup_DELETE .
		/// </summary>
		public void Delete(DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].FeesSetup_DELETE";

			// Takes the key from the current properties, so they must still hold the values of the
			// stored row.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, new object[] { FeesID, SchoolID, TermID, ClassID, Boarding });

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
		/// Deletes this FeesSetup from the database using FeesSetup_DELETE .
		/// </summary>
		public void Delete()
		{
			Delete(null);
		}
		#endregion

		#region Search Methods

		/// <summary>
		/// Searches for FeesSetup objects in the database using FeesSetup_SEARCH .
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static FeesSetup[] Search()
		{
			// Passes null for every criterion; how nulls filter the result is decided by the
			// procedure.
			return Search(null, null, null, null, null, null, null);
		}

		/// <summary>
		/// Searches for FeesSetup objects in the database using FeesSetup_SEARCH .
		/// </summary>
		public static FeesSetup[] Search(FeesSetup searchObject) 
		{
			// Throws NullReferenceException when searchObject is null.
			return Search(searchObject.FeesID, searchObject.SchoolID, searchObject.FeesItemID, searchObject.TermID, searchObject.ClassID, searchObject.Boarding, searchObject.Amount);
		}

		/// <summary>
		/// Searches for FeesSetup objects in the database using FeesSetup_SEARCH .
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static FeesSetup[] Search(string feesID, string schoolID, string feesItemID, string termID, string classID, bool? boarding, double? amount)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].FeesSetup_SEARCH";

			// The seven criteria bind by position, in the procedure's parameter order.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, new object[] { feesID, schoolID, feesItemID, termID, classID, boarding, amount });

			DataSet ds = database.ExecuteDataSet(dbCommand);

			// The rename lets MapFrom(DataSet) find the table. With no rows, the result is an
			// empty array.
			ds.Tables[0].TableName = TABLE_NAME;

			return MapFrom(ds);
		}

		#endregion
	}

	#endregion
}
