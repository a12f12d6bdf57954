/*
 * Maps rows of the [velveria].[FundIncomeTypes] table to objects with three string properties, and
 * runs stored procedures for get, search, insert, update and delete on the default database from
 * Enterprise Library's DatabaseFactory. Reads fill a DataSet from a procedure, rename its first
 * table to TABLE_NAME and copy each row through MapFrom, which turns DBNull into null. Writes
 * either pass values straight to a procedure or, in the instance Update, build a one-row DataSet
 * with MapTo and hand it to UpdateDataSet. Every method with a DbTransaction parameter runs inside
 * that transaction when one is given; the overloads without one pass null.
 */
using System;
using System.Data;
using System.Data.Common;
using System.Collections.Generic;
using System.ComponentModel;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
	/// <summary>
	/// TypeID and SchoolID together pick out one row: Get and both Delete forms send exactly this
	/// pair as the key.
	/// </summary>
	[Serializable]
	[DataObject]
	public class FundIncomeTypes
	{
		#region Static

		// This is used to refer to the database table name
		private static readonly string TABLE_NAME = "[velveria].[FundIncomeTypes]";

		#endregion

		#region Fields

		private string _typeID;
		private string _schoolID;
		private string _type;

		#endregion

		#region Properties

		public string TypeID { get { return _typeID; } set { _typeID = value; } }
		public string SchoolID { get { return _schoolID; } set { _schoolID = value; } }
		public string Type { get { return _type; } set { _type = value; } }

		#endregion

		#region Database mapping methods

		/// <summary>
		/// Adds the current property values as a new row of a table named TABLE_NAME with three
		/// string columns, writing DBNull for each null property. Update(DbTransaction) passes in a
		/// fresh DataSet, so this table and row are the only ones and can be reached as
		/// Tables[0].Rows[0].
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			if(ds == null) ds = new DataSet();
			if(ds.Tables["TABLE_NAME"] == null) ds.Tables.Add(TABLE_NAME);
			ds.Tables[TABLE_NAME].Columns.Add("TypeID", typeof(String));
			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(String));
			ds.Tables[TABLE_NAME].Columns.Add("Type", typeof(String));
			
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();

			if(TypeID == null) dr["TypeID"] = DBNull.Value; else dr["TypeID"] = TypeID;
			if(SchoolID == null) dr["SchoolID"] = DBNull.Value; else dr["SchoolID"] = SchoolID;
			if(Type == null) dr["Type"] = DBNull.Value; else dr["Type"] = Type;
			
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}

		/// <summary>
		/// The row must have TypeID, SchoolID and Type columns; a missing column makes the DataRow
		/// indexer throw rather than leave the property null.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
			if(dr["TypeID"] == DBNull.Value) TypeID = null; else TypeID = Convert.ToString(dr["TypeID"]);
			if(dr["SchoolID"] == DBNull.Value) SchoolID = null; else SchoolID = Convert.ToString(dr["SchoolID"]);
			if(dr["Type"] == DBNull.Value) Type = null; else Type = Convert.ToString(dr["Type"]);
		}

		/// <summary>
		/// Returns one object per row of the table named TABLE_NAME, in row order, so callers must
		/// rename the result table first, as Search does. An empty table gives an empty array and a
		/// null DataSet throws ApplicationException.
		/// </summary>
		public static FundIncomeTypes[] MapFrom(DataSet ds)
		{
			List<FundIncomeTypes> collection = new List<FundIncomeTypes>();
			if(ds == null) throw new ApplicationException("Cannot map to dataset null.");
			if(ds.Tables[TABLE_NAME].Rows.Count == 0) return collection.ToArray();
			if(ds.Tables[TABLE_NAME] == null) throw new ApplicationException("Cannot find table " + TABLE_NAME + " in DataSet.");
			if(ds.Tables[TABLE_NAME].Rows.Count < 1) throw new ApplicationException("Table " + TABLE_NAME + " is empty.");

			foreach(DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
				FundIncomeTypes item = new FundIncomeTypes();
				item.MapFrom(dr);
				collection.Add(item);
			}
			return collection.ToArray();
		}

		#endregion

		#region Select methods
	
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static FundIncomeTypes Get(string typeID, string schoolID) 
		{
			FundIncomeTypes fundIncomeTypes = new FundIncomeTypes();
			Database database = DatabaseFactory.CreateDatabase();
			string spName = "[velveria].FundIncomeTypes_SELECT";
			// The values after the procedure name are bound to its parameters by position, so
			// typeID must stay first and schoolID second.
			DbCommand dbCommand = database.GetStoredProcCommand(spName, typeID, schoolID);
			DataSet ds = database.ExecuteDataSet(dbCommand);
			// No matching row throws instead of returning null. The message joins both keys with
			// no separator: typeID "T1" and schoolID "S2" give "ID:T1S2".
			if(ds == null || ds.Tables[0].Rows.Count == 0) throw new ApplicationException("Could not get FundIncomeTypes ID:" + typeID.ToString() +schoolID.ToString()+ " from Database.");
			ds.Tables[0].TableName = TABLE_NAME;
			// Only the first row is read; any further rows the procedure returns are ignored.
			fundIncomeTypes.MapFrom(ds.Tables[0].Rows[0]);
			return fundIncomeTypes; 
		}

		#endregion

		#region Insert methods

		/// <summary>
		/// This overload sends only its arguments and ignores this object's own properties. The
		/// scalar the procedure returns is discarded.
		/// </summary>
		public void Insert(string typeID, string schoolID, string type, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string spName = "[velveria].FundIncomeTypes_INSERT";
			// Arguments are bound positionally, so their order must match the parameter order of
			// the INSERT procedure.
			DbCommand dbCommand = database.GetStoredProcCommand(spName,
				typeID,
				schoolID,
				type);
			if(transaction == null) database.ExecuteScalar(dbCommand);
			else database.ExecuteScalar(dbCommand, transaction);
		}

		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string typeID, string schoolID, string type)
		{
			this.Insert(typeID, schoolID, type, null);
		}

		/// <summary>
		/// Sends this object's current TypeID, SchoolID and Type values.
		/// </summary>
		public void Insert(DbTransaction transaction) 
		{
			this.Insert(this.TypeID, this.SchoolID, this.Type, transaction);
		}

		public void Insert() 
		{
			this.Insert(null);
		}
		#endregion

		#region Update methods

		public static void Update(string typeID, string schoolID, string type, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string spName = "[velveria].FundIncomeTypes_UPDATE";
			DbCommand dbCommand = database.GetStoredProcCommand(spName);
			// DiscoverParameters loads the procedure's parameter list so the parameters below can
			// be set by name. A procedure without @typeID, @schoolID or @type makes the indexer
			// throw.
			database.DiscoverParameters(dbCommand);
			dbCommand.Parameters["@typeID"].Value = typeID;
			dbCommand.Parameters["@schoolID"].Value = schoolID;
			// Only @type is converted to DBNull when null; the two key values are assigned as
			// given.
			dbCommand.Parameters["@type"].Value = (object)type ?? DBNull.Value;
			if(transaction == null) database.ExecuteNonQuery(dbCommand);
			else database.ExecuteNonQuery(dbCommand, transaction);
		}

		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string typeID, string schoolID, string type)
		{
			Update(typeID, schoolID, type, null);
		}

		public static void Update(FundIncomeTypes fundIncomeTypes) 
		{
			fundIncomeTypes.Update();
		}
		
		public static void Update(FundIncomeTypes fundIncomeTypes, DbTransaction transaction) 
		{
			fundIncomeTypes.Update(transaction);
		}

		public void Update(DbTransaction transaction) 
		{
			Database database = DatabaseFactory.CreateDatabase();
			string spName = "[velveria].FundIncomeTypes_UPDATE";
			DbCommand dbCommand = database.GetStoredProcCommand(spName);
			database.DiscoverParameters(dbCommand);
			// SourceColumn links each parameter to a column of the row built by MapTo, so
			// UpdateDataSet reads the values from that row.
			dbCommand.Parameters["@typeID"].SourceColumn = "TypeID";
			dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
			dbCommand.Parameters["@type"].SourceColumn = "Type";
			DataSet ds = new DataSet();
			this.MapTo(ds);
			// MapTo leaves the row in the Added state. AcceptChanges makes it Unchanged, the only
			// state SetModified accepts, and SetModified then marks it Modified so UpdateDataSet
			// sends it to the update command. Left as Added, the row would go to the insert
			// command, which is passed as null here.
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
		public static void Delete(string typeID, string schoolID, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string spName = "[velveria].FundIncomeTypes_DELETE";
			DbCommand dbCommand = database.GetStoredProcCommand(spName,
				typeID, schoolID);
			// Removes the row matching both keys, bound in the same position order as in Get.
			if(transaction != null) { database.ExecuteNonQuery(dbCommand, transaction); }
			else { database.ExecuteNonQuery(dbCommand); }
		}

		[DataObjectMethod(DataObjectMethodType.Delete, true)]
		public static void Delete(string typeID, string schoolID)
		{
			Delete(typeID, schoolID, null);
		}

		/// <summary>
		/// Deletes by this object's TypeID and SchoolID; Type plays no part.
		/// </summary>
		public void Delete(DbTransaction transaction) 
		{
			Database database = DatabaseFactory.CreateDatabase();
			string spName = "[velveria].FundIncomeTypes_DELETE";
			DbCommand dbCommand = database.GetStoredProcCommand(spName,
				this.TypeID, this.SchoolID);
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
		public static FundIncomeTypes[] Search(string typeID, string schoolID, string type)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string spName = "[velveria].FundIncomeTypes_SEARCH";
			DataSet ds;
			// The three filters are bound positionally to the SEARCH procedure.
			DbCommand dbCommand = database.GetStoredProcCommand(spName,
				typeID,
				schoolID,
				type);
			ds = database.ExecuteDataSet(dbCommand);
			// Renames the result table so that MapFrom(DataSet) can find it under TABLE_NAME.
			ds.Tables[0].TableName = TABLE_NAME;
			return MapFrom(ds);
		}

		public static FundIncomeTypes[] Search(FundIncomeTypes searchObject)
		{
			return Search(searchObject.TypeID, searchObject.SchoolID, searchObject.Type);
		}

		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static FundIncomeTypes[] Search()
		{
			// Passes null for every criterion; the procedure decides what a null filter matches.
			return Search(null, null, null);
		}
		#endregion
	}
}
