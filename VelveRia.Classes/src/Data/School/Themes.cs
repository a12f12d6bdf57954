/*
 * Maps rows of the [velveria].[Themes] table to and from Themes objects, calling one stored
 * procedure per operation through an Enterprise Library Database from DatabaseFactory. Reads run
 * ExecuteDataSet, rename the first result table to TABLE_NAME and fill objects through MapFrom.
 * The instance Update goes the other way: it builds a one-row DataSet with MapTo and pushes it
 * through UpdateDataSet. Each write has an overload that takes a DbTransaction and runs inside it
 * when that is not null, plus overloads that pass null. Apart from the readonly name constants, no
 * state is shared between calls.
 */
namespace VelveRia.Classes.Data.School
{
	using System;
	using System.ComponentModel;
	using System.Collections.Generic;
	using System.Data;
	using System.Data.SqlClient;
	using System.Data.Common;

	using Microsoft.Practices.EnterpriseLibrary.Data;

	[Serializable]
	[DataObject(true)]
	public class Themes
	{

		public Themes() {}


		/// <summary>
		/// ThemeID DataField
		/// </summary>
		private string _themeID;
		public string ThemeID
		{
			set { _themeID = value; }
			get { return _themeID; }
		}


		/// <summary>
		/// Name DataField
		/// </summary>
		private string _name;
		public string Name
		{
			set { _name = value; }
			get { return _name; }
		}



		#region Class method MapTo and MapFrom Db DataSource
		/// <summary>
		/// Adds the table and its two string columns to the DataSet, then appends one row of this
		/// object's values, with DBNull wherever a property is null. Columns are added every time,
		/// and adding a name twice throws, so the DataSet should not already hold them; the
		/// instance Update always passes a new one.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			if (ds == null)
			{
				ds = new DataSet();
			}

			if (ds.Tables["TABLE_NAME"] == null)
			{
				ds.Tables.Add(TABLE_NAME);
			}

			ds.Tables[TABLE_NAME].Columns.Add(ThemeID_FIELD , typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add(Name_FIELD , typeof(string));



			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
			if (ThemeID == null)
				dr[ThemeID_FIELD] = DBNull.Value;
			else dr[ThemeID_FIELD] = ThemeID;
			if (Name == null)
				dr[Name_FIELD] = DBNull.Value;
			else dr[Name_FIELD] = Name;
			ds.Tables[TABLE_NAME].Rows.Add(dr);

		}

		/// <summary>
		/// Copies one row into the properties: a DBNull column becomes null, and any other value
		/// goes through Convert.ToString. The row must have both the Theme_ID and Name columns, or
		/// the indexer throws.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{

			if (dr[ThemeID_FIELD] == DBNull.Value)
			{
				string sThemeID = null;
				ThemeID = sThemeID;
			}
			else ThemeID = Convert.ToString(dr[ThemeID_FIELD]);

			if (dr[Name_FIELD] == DBNull.Value)
			{
				string sName = null;
				Name = sName;
			}
			else Name = Convert.ToString(dr[Name_FIELD]);

		}

		/// <summary>
		/// Builds one new Themes per row of the table named TABLE_NAME, in row order; three rows
		/// give an array of three. Callers rename the result table first because the lookup is by
		/// that name.
		/// </summary>
		public static Themes[] MapFrom(DataSet ds)
		{
			List<Themes> list = new List<Themes>();


			if (ds == null)
			{
				throw new ApplicationException("Cannot map to dataset null.");
			}

			// A table with no rows gives an empty array rather than an exception.
			if (ds.Tables[TABLE_NAME].Rows.Count == 0)
			{
				return list.ToArray();
			}

			if (ds.Tables[TABLE_NAME] == null)
			{
				throw new ApplicationException("Cannot find table [velveria].[Themes] in DataSet.");
			}

			if (ds.Tables[TABLE_NAME].Rows.Count < 1)
			{
				throw new ApplicationException("Table [velveria].[Themes] is empty.");
			}

			foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
				Themes objectInstance = new Themes();
				objectInstance.MapFrom(dr);
				list.Add(objectInstance);
			}

			return list.ToArray();
		}
		#endregion

		#region Class method Get
		/// <summary>
		/// Runs the select procedure with themeID and maps only the first row of the first result
		/// table. No DataSet or no row raises ApplicationException.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static Themes Get(string themeID)
		{
			Themes objectInstance = new Themes();


			Database db = DatabaseFactory.CreateDatabase();


			string sqlCommand = USP_Themes_SELECT;

			// Passing values makes GetStoredProcCommand discover the procedure's parameters and
			// assign the values in their declared order.
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, themeID);

			DataSet ds = db.ExecuteDataSet(dbCommand);

			if (ds == null || (ds.Tables[0].Rows.Count == 0))
			{
				throw(new ApplicationException("Could not get Themes ID:" + themeID.ToString() + " from Database."));
			}

			ds.Tables[0].TableName = TABLE_NAME;
			objectInstance.MapFrom(ds.Tables[0].Rows[0]);

			return objectInstance;
		}

		#endregion

		#region Class Method Insert
		/// <summary>
		/// Runs the insert procedure with themeID and name as positional values; whatever scalar it
		/// returns is discarded.
		/// </summary>
		public void Insert(string themeID, string name, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();

			string sqlCommand = USP_Themes_INSERT;

			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, new Object[ 2 ] {themeID, name});

			if (transaction != null) 
			{
				db.ExecuteScalar(dbCommand, transaction);
			} 
			else 
			{
				db.ExecuteScalar(dbCommand);
			}
		}

		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string themeID, string name)
		{
			Insert(themeID, name, null);
		}

		/// <summary>
		/// Inserts the current ThemeID and Name; the parameterless Insert does the same outside a
		/// transaction.
		/// </summary>
		public void Insert(DbTransaction transaction)
		{
			Insert(ThemeID, Name, transaction);
		}

		public void Insert()
		{
			Insert(null);
		}

		#endregion

		#region Class Method Update
		/// <summary>
		/// DiscoverParameters has to run before the parameters are looked up by name, because the
		/// command starts with none and the indexer would throw.
		/// </summary>
		public static void Update(string themeID, string name, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();

			string sqlCommand = USP_Themes_UPDATE;

			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand);

			db.DiscoverParameters(dbCommand);

			dbCommand.Parameters["@themeID"].Value = themeID;
			// A null name is sent as DBNull so the procedure receives SQL NULL.
			dbCommand.Parameters["@name"].Value = (object)name ?? DBNull.Value;

			if (transaction != null) 
			{
				db.ExecuteNonQuery(dbCommand, transaction);
			} 
			else 
			{
				db.ExecuteNonQuery(dbCommand);
			}
		}

		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string themeID, string name)
		{
			Update(themeID, name, null);
		}

		public static void Update(Themes themes)
		{
			themes.Update();
		}

		public static void Update(Themes themes, DbTransaction transaction)
		{
			themes.Update(transaction);
		}

		/// <summary>
		/// Instead of setting parameter values, binds each discovered parameter to a column through
		/// SourceColumn, so its value is read from the row that MapTo builds.
		/// </summary>
		public void Update(DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();

			string sqlCommand = USP_Themes_UPDATE;

			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand);

			db.DiscoverParameters(dbCommand);

			dbCommand.Parameters["@themeID"].SourceColumn = ThemeID_FIELD ;
			dbCommand.Parameters["@name"].SourceColumn = Name_FIELD ;

			DataSet ds = new DataSet();
			MapTo(ds);
			// AcceptChanges turns the newly added row from Added into Unchanged, and SetModified
			// then marks it Modified, so UpdateDataSet routes it to the update command. A row left
			// as Added would go to the insert command, which is null here.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();

			// Without a transaction UpdateBehavior.Standard is used; with one, the row is written
			// inside it.
			if (transaction == null)
				db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
			else db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);

		}

		public void Update()
		{
			Update((DbTransaction)null);
		}

		#endregion

		#region Class Method Delete
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string themeID, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();

			string sqlCommand = USP_Themes_DELETE;

			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, themeID);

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
		public static void Delete(string themeID)
		{
			Delete(themeID, null);
		}

		/// <summary>
		/// Deletes by this object's current ThemeID.
		/// </summary>
		public void Delete(DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();

			string sqlCommand = USP_Themes_DELETE;

			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, ThemeID);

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
			Delete((DbTransaction)null);
		}

		#endregion

		#region Class Method Search
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static Themes[] Search(string themeID, string name)
		{
			Database db = DatabaseFactory.CreateDatabase();

			string sqlCommand = USP_Themes_SEARCH;

			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, new Object[ 2 ] {themeID, name});

			DataSet ds = db.ExecuteDataSet(dbCommand);

			// The first result table is renamed so MapFrom(DataSet) can find it by TABLE_NAME.
			ds.Tables[0].TableName = TABLE_NAME;
			return MapFrom(ds);
		}

		public static Themes[] Search(Themes searchObject)
		{
			return Search(searchObject.ThemeID, searchObject.Name);
		}

		/// <summary>
		/// Passes null for both criteria; the search procedure decides how nulls filter the rows.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static Themes[] Search()
		{
			return Search(null, null);
		}

		#endregion


		//Table name
		private static readonly string TABLE_NAME = "[velveria].[Themes]";


		//Store Procedure Name
		private static readonly string USP_Themes_DELETE = "[velveria].Themes_DELETE";
		private static readonly string USP_Themes_INSERT = "[velveria].Themes_INSERT";
		private static readonly string USP_Themes_SEARCH = "[velveria].Themes_SEARCH";
		private static readonly string USP_Themes_SELECT = "[velveria].Themes_SELECT";
		private static readonly string USP_Themes_UPDATE = "[velveria].Themes_UPDATE";

		// Column Names in Table
		private static readonly string ThemeID_FIELD = "Theme_ID";
		/// <summary>
		/// These must match the column names that the select and search procedures return, since
		/// MapFrom reads rows by them and MapTo creates columns with them.
		/// </summary>
		private static readonly string Name_FIELD = "Name";
	}
}
