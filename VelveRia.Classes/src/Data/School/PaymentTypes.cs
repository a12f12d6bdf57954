/*
 * Holds one payment type row, keyed by a type ID together with a school ID, and moves it between
 * object and database through the [velveria].PaymentTypes stored procedures using Enterprise
 * Library. Reads go through Get or Search, which run the SELECT or SEARCH procedure, rename the
 * first result table to TABLE_NAME and copy rows into objects with MapFrom. Writes either pass
 * arguments straight to the INSERT, UPDATE or DELETE procedures or, for the instance Update, build
 * a one-row DataSet with MapTo and push it through a data adapter. Each call creates its own
 * Database from the default configuration, and each write joins the caller's DbTransaction or runs
 * alone when it is null.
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
	/// The DataObject and DataObjectMethod attributes expose the class to design-time data source
	/// tools; the boolean in each DataObjectMethod marks the default method of that kind.
	/// </summary>
	[Serializable()]
	[DataObject()]
	public class PaymentTypes
	{
		/// <summary>
		/// _typeID and _schoolID together identify a row for Get, Update and Delete; _type is the
		/// only value that is not part of the key.
		/// </summary>
		private string _typeID;
		private string _schoolID;
		private string _type;

		public string TypeID
		{
			get { return(_typeID); }
			set { _typeID = value; }
		}

		public string SchoolID
		{
			get { return(_schoolID); }
			set { _schoolID = value; }
		}

		public string Type
		{
			get { return(_type); }
			set { _type = value; }
		}

		/// <summary>
		/// Appends one row holding the current property values to the table named TABLE_NAME,
		/// storing null properties as DBNull. It adds the three columns on every call, so it
		/// expects a table that does not have them yet; Update passes a new DataSet each time.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			DataRow dr;

			if (ds == null) ds = new DataSet();
			if (ds.Tables["TABLE_NAME"] == null) ds.Tables.Add(TABLE_NAME);

			ds.Tables[TABLE_NAME].Columns.Add("TypeID", System.Type.GetType("System.String"));
			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", System.Type.GetType("System.String"));
			ds.Tables[TABLE_NAME].Columns.Add("Type", System.Type.GetType("System.String"));

			dr = ds.Tables[TABLE_NAME].NewRow();
			if (TypeID == null) dr["TypeID"] = DBNull.Value; else dr["TypeID"] = TypeID;
			if (SchoolID == null) dr["SchoolID"] = DBNull.Value; else dr["SchoolID"] = SchoolID;
			if (Type == null) dr["Type"] = DBNull.Value; else dr["Type"] = Type;
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}
		
		/// <summary>
		/// Copies one row into the properties, turning DBNull into null and any other value into a
		/// string via Convert.ToString. The row must have columns named TypeID, SchoolID and Type,
		/// or the indexer throws.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
			if(dr["TypeID"] == DBNull.Value) 
				TypeID = null; 
			else 
				TypeID = Convert.ToString(dr["TypeID"]);
			if(dr["SchoolID"] == DBNull.Value) 
				SchoolID = null; 
			else 
				SchoolID = Convert.ToString(dr["SchoolID"]);
			if(dr["Type"] == DBNull.Value) 
				Type = null; 
			else 
				Type = Convert.ToString(dr["Type"]);
		}

		/// <summary>
		/// Builds one PaymentTypes per row of the table named TABLE_NAME, in row order, so callers
		/// must rename the result table first, as Search does. A null DataSet raises
		/// ApplicationException; a table with no rows gives an empty array.
		/// </summary>
		public static PaymentTypes[] MapFrom(DataSet ds)
		{
			List<PaymentTypes> retVal = new List<PaymentTypes> ();
			DataRow dr;
			PaymentTypes payment;

			if (ds == null) throw new ApplicationException("Cannot map to dataset null.");
			if (ds.Tables[TABLE_NAME].Rows.Count == 0) return retVal.ToArray();
			if (ds.Tables[TABLE_NAME] == null) throw new ApplicationException ("Cannot find table [velveria].[PaymentTypes] in DataSet.");
			if (ds.Tables[TABLE_NAME].Rows.Count < 1) throw new ApplicationException ("Table [velveria].[PaymentTypes] is empty.");

			foreach(DataRow row in ds.Tables[TABLE_NAME].Rows)
			{
				dr = (DataRow) row;
				payment = new PaymentTypes();
				payment.MapFrom(dr);
				retVal.Add(payment);
			}

			return retVal.ToArray();
		}

		/// <summary>
		/// Runs the SELECT procedure with the two key values and maps only the first returned row;
		/// when no row comes back it throws ApplicationException rather than returning null.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static PaymentTypes Get(string typeID, string schoolID)
		{
			DataSet ds;
			Database db;
			string sql;
			DbCommand dbCommand;

			PaymentTypes retVal = new PaymentTypes();

			db = DatabaseFactory.CreateDatabase();
			sql = "[velveria].PaymentTypes_SELECT";
			// Passing values to GetStoredProcCommand discovers the procedure's parameters and
			// assigns the values by position, so the argument order must match the procedure's
			// parameter order.
			dbCommand = db.GetStoredProcCommand(sql, typeID, schoolID);
			ds = db.ExecuteDataSet(dbCommand);

			if (ds == null || ds.Tables[0].Rows.Count == 0) throw new ApplicationException ("Could not get PaymentTypes ID:" + typeID.ToString() + schoolID.ToString()  + " from Database.");


			ds.Tables[0].TableName = TABLE_NAME;
			retVal.MapFrom (ds.Tables[0].Rows[0]);

			return retVal;
		}

		/// <summary>
		/// Inserts the given arguments, not this object's properties, and discards the scalar the
		/// procedure returns. A null transaction runs the command on its own; otherwise it runs
		/// inside that transaction.
		/// </summary>
		public void Insert(string typeID, string schoolID, string type, DbTransaction transaction)
		{
			Database db;
			string sql;
			DbCommand dbCommand;

			db = DatabaseFactory.CreateDatabase();
			sql = "[velveria].PaymentTypes_INSERT";
			dbCommand = db.GetStoredProcCommand(sql, typeID, schoolID, type);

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
		public void Insert(string typeID, string schoolID, string type)
		{
			this.Insert(typeID, schoolID, type, null);
		}

		/// <summary>
		/// Inserts this object's current property values.
		/// </summary>
		public void Insert(DbTransaction transaction)
		{
			this.Insert(TypeID, SchoolID, Type, transaction);
		}

		public void Insert()
		{
			this.Insert(null);
		}

		/// <summary>
		/// Discovers the parameters and then sets them by name, so this path does not depend on
		/// parameter order; a null type is sent as DBNull, while the key values are assigned as
		/// given.
		/// </summary>
		public static void Update(string typeID, string schoolID, string type, DbTransaction transaction)
		{
			DataSet ds;
			Database db = DatabaseFactory.CreateDatabase();
			string sql;
			DbCommand dbCommand;


			sql = "[velveria].PaymentTypes_UPDATE";
			dbCommand = db.GetStoredProcCommand(sql);
			db.DiscoverParameters(dbCommand);

			dbCommand.Parameters["@typeID"].Value = typeID;
			dbCommand.Parameters["@schoolID"].Value = schoolID;
			dbCommand.Parameters["@type"].Value = (object)type ?? DBNull.Value;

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
		public static void Update(string typeID, string schoolID, string type)
		{
			PaymentTypes.Update(typeID, schoolID, type, null);
		}

		public static void Update(PaymentTypes paymentTypes)
		{
			paymentTypes.Update();
		}

		public static void Update(PaymentTypes paymentTypes, DbTransaction transaction)
		{
			paymentTypes.Update(transaction);
		}

		/// <summary>
		/// Updates through a data adapter: each procedure parameter is tied by SourceColumn to a
		/// column of a one-row DataSet built by MapTo, and UpdateDataSet reads the values from that
		/// row.
		/// </summary>
		public void Update(DbTransaction transaction)
		{
			DataSet ds;
			Database db = DatabaseFactory.CreateDatabase();
			string sql;
			DbCommand dbCommand;

			sql = "[velveria].PaymentTypes_UPDATE";
			dbCommand = db.GetStoredProcCommand(sql);
			db.DiscoverParameters(dbCommand);

			dbCommand.Parameters["@typeID"].SourceColumn = "TypeID";
			dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
			dbCommand.Parameters["@type"].SourceColumn = "Type";

			ds = new DataSet();
			this.MapTo(ds);
			// AcceptChanges turns the new Added row into Unchanged, which SetModified requires; as
			// Modified the row goes to the update command, whereas as Added it would need the
			// insert command, which is passed as null.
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
		/// Deletes by key without loading the row first.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string typeID, string schoolID, DbTransaction transaction)
		{
			Database db;
			string sql;
			DbCommand dbCommand;

			db = DatabaseFactory.CreateDatabase();
			sql = "[velveria].PaymentTypes_DELETE";
			dbCommand = db.GetStoredProcCommand(sql, typeID, schoolID);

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
		public static void Delete(string typeID, string schoolID)
		{
			PaymentTypes.Delete(typeID, schoolID, null);
		}

		/// <summary>
		/// Deletes the row keyed by this object's TypeID and SchoolID; the Type value plays no
		/// part.
		/// </summary>
		public void Delete(DbTransaction transaction)
		{
			Database db;
			string sql;
			DbCommand dbCommand;

			db = DatabaseFactory.CreateDatabase();
			sql = "[velveria].PaymentTypes_DELETE";
			dbCommand = db.GetStoredProcCommand(sql, this.TypeID, this.SchoolID);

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
		/// Runs the SEARCH procedure with the three values as filters and returns every row it
		/// yields; renaming the first table lets MapFrom(DataSet) find it under TABLE_NAME.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static PaymentTypes[] Search(string typeID, string schoolID, string type)
		{
			DataSet ds;
			Database db;
			string sql;
			DbCommand dbCommand;

			db = DatabaseFactory.CreateDatabase();
			sql = "[velveria].PaymentTypes_SEARCH";
			dbCommand = db.GetStoredProcCommand(sql, typeID, schoolID, type);
			ds = db.ExecuteDataSet(dbCommand);

			ds.Tables[0].TableName = TABLE_NAME;
			return PaymentTypes.MapFrom (ds);
		}

		public static PaymentTypes[] Search(PaymentTypes searchObject)
		{
			return PaymentTypes.Search(searchObject.TypeID, searchObject.SchoolID, searchObject.Type);
		}

		/// <summary>
		/// Passes null for every filter and is marked as the default select method.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static PaymentTypes[] Search()
		{
			return PaymentTypes.Search(null, null, null);
		}

		/// <summary>
		/// Name given to the DataSet table by MapTo and expected by MapFrom(DataSet) and
		/// UpdateDataSet, which look the table up by this exact string.
		/// </summary>
		private static readonly string TABLE_NAME = "[velveria].[PaymentTypes]";

	}
}
