#pragma warning disable 1591
namespace VelveRia.Classes.Data.School
{
	#region Using Directives
	
	using System;
	using System.ComponentModel;
	using System.Collections.Generic;
	using System.Data;
	using System.Data.Common;
	using System.Xml.Serialization;
	using Microsoft.Practices.EnterpriseLibrary.Data;
	
	#endregion

	/// <summary>
	/// Entity wrapper for SQL table "[velveria].Denomination"
	/// </summary>
	[Serializable()]
	[DataObject()]
	public class Denomination
	{
	
		#region Declarations
		
		/// <summary>
		/// Used only as the DataSet table name here and in UpdateDataSet; it is never sent to the
		/// database.
		/// </summary>
		private static readonly String TABLE_NAME = "[velveria].[Denomination]";
		
		private Int32? _id;

		private Int32? _relID;

		private String _denomination;

		private Int32? _sortOrder;

		#endregion

		#region Public Properties
		
		public Int32? Id
		{
			set { this._id = value; }
			get { return _id; }
		}
		
		public Int32? RelID
		{
			set { this._relID = value; }
			get { return _relID; }
		}
		
		/// <summary>
		/// Carries a suffix because C# forbids a member named like its enclosing type; it maps to
		/// the Denomination column.
		/// </summary>
		public String DenominationProperty
		{
			set { this._denomination = value; }
			get { return _denomination; }
		}
		
		public Int32? SortOrder
		{
			set { this._sortOrder = value; }
			get { return _sortOrder; }
		}
		
		#endregion
		
		#region Abstract Methods
		
		/// <summary>
		/// Builds a one-row table named TABLE_NAME whose columns mirror the properties, with null
		/// properties written as DBNull. The table and columns are added without checking, so a
		/// second call on the same DataSet throws DuplicateNameException.
		/// </summary>
		protected void MapTo(DataSet ds)  
		{
			if (ds == null)
				ds = new DataSet();
				
			if (ds.Tables["TABLE_NAME"] == null)
				ds.Tables.Add(TABLE_NAME);
				
			ds.Tables[TABLE_NAME].Columns.Add("ID", typeof(Int32));
			ds.Tables[TABLE_NAME].Columns.Add("RelID", typeof(Int32));
			ds.Tables[TABLE_NAME].Columns.Add("Denomination", typeof(String));
			ds.Tables[TABLE_NAME].Columns.Add("sortOrder", typeof(Int32));
			
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
			
			if (Id != null)
				dr["ID"] = Id;
			else
				dr["ID"] = DBNull.Value;
			
			if (RelID != null)
				dr["RelID"] = RelID;
			else
				dr["RelID"] = DBNull.Value;
			
			if (DenominationProperty != null)
				dr["Denomination"] = DenominationProperty;
			else
				dr["Denomination"] = DBNull.Value;
			
			if (SortOrder != null)
				dr["sortOrder"] = SortOrder;
			else
				dr["sortOrder"] = DBNull.Value;
			
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}
		
		/// <summary>
		/// DBNull becomes null. Convert.ToInt32 also accepts other numeric column types, so a
		/// bigint 7 becomes 7.
		/// </summary>
		protected void MapFrom(DataRow dr)  
		{			
			if (dr["ID"] != System.DBNull.Value)
				Id = Convert.ToInt32(dr["ID"]);
			else
				Id = null;
				
			if (dr["RelID"] != System.DBNull.Value)
				RelID = Convert.ToInt32(dr["RelID"]);
			else
				RelID = null;
				
			if (dr["Denomination"] != System.DBNull.Value)
				DenominationProperty = Convert.ToString(dr["Denomination"]);
			else
				DenominationProperty = null;
				
			if (dr["sortOrder"] != System.DBNull.Value)
				SortOrder = Convert.ToInt32(dr["sortOrder"]);
			else
				SortOrder = null;
				
		}
		
		public static Denomination[] MapFrom(DataSet ds) 
		{
			List<Denomination> tmpEntityList = new List<Denomination>();
			
			if (ds == null)
				throw new ApplicationException("Cannot map to dataset null.");			 

			// An empty result yields an empty array, not an exception.
			if (ds.Tables[TABLE_NAME].Rows.Count == 0)
				return tmpEntityList.ToArray();
				
			if (ds.Tables[TABLE_NAME] == null)
				throw new ApplicationException("Cannot find table [velveria].[Denomination] in DataSet.");
				
			if (ds.Tables[TABLE_NAME].Rows.Count < 1)
				throw new ApplicationException("Table [velveria].[Denomination] is empty.");			 

			foreach(DataRow row in ds.Tables[TABLE_NAME].Rows)
			{
				Denomination tmpEntity = new Denomination();
				tmpEntity.MapFrom(row);
				tmpEntityList.Add(tmpEntity);
			}
			return tmpEntityList.ToArray();
		}
		
		#endregion
				
		
		#region Get By Operations
		/// <summary>
		/// Gets an instance of the Denomination class based on the supplied parameters.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static Denomination Get(int id)
		{
			Denomination entity = new Denomination();

			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].Denomination_SELECT";
			// Values are assigned to the procedure's parameters by position, so their order must
			// follow the procedure's declaration.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, id);


			DataSet ds = database.ExecuteDataSet(dbCommand);

			// Zero rows ends in an exception, not a null return. When several rows come back, only
			// the first is mapped.
			if (ds == null || ds.Tables[0].Rows.Count == 0)
				throw (new ApplicationException("Could not get Denomination ID:" + id.ToString() + " from Database."));

			ds.Tables[0].TableName = TABLE_NAME; 
			
			entity.MapFrom(ds.Tables[0].Rows[0]);
			
			return entity;
		}
		#endregion Get By Operations 

		#region Insert Operations
				
		/// <summary>
		/// Inserts an instance of the Denomination class into the database.
		/// </summary>
		/// <remarks>Auto generated on template version 3.0.0.0</remarks>
		public void Insert(Int32? relID, string denomination, Int32? sortOrder, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();

			string sqlCommand = "[velveria].Denomination_INSERT";

			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, relID, denomination, sortOrder);

			// ExecuteScalar returns the first column of the first row, taken as the new key. An
			// empty result gives Id 0, because Convert.ToInt32(null) is 0, while a NULL value
			// throws InvalidCastException. Only Id is written back; the other properties keep
			// their values.
			if (transaction == null)
				Id = Convert.ToInt32(database.ExecuteScalar(dbCommand));
			else
				Id = Convert.ToInt32(database.ExecuteScalar(dbCommand, transaction));
		}

		/// <summary>
		/// Inserts an instance of the Denomination class into the database.
		/// </summary>
		/// <remarks>Auto generated on template version 3.0.0.0</remarks>
		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(Int32? relID, string denomination, Int32? sortOrder)
		{
			this.Insert(relID, denomination, sortOrder, null);
		}	

		/// <summary>
		/// Inserts an instance of the Denomination class into the database.
		/// </summary>
		/// <remarks>Auto generated on template version 3.0.0.0</remarks>
		public void Insert(DbTransaction transaction) 
		{
			this.Insert(RelID, DenominationProperty, SortOrder, transaction);
		}
		
		/// <summary>
		/// Inserts an instance of the Denomination class into the database.
		/// </summary>
		/// <remarks>Auto generated on template version 3.0.0.0</remarks>
		public void Insert() 
		{
			this.Insert(null);
		}

		#endregion Insert Methods 

		#region Update Operations
		
		public static void Update(Int32? id, Int32? relID, string denomination, Int32? sortOrder, DbTransaction transaction) 
		{			
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].Denomination_UPDATE";

			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
			// DiscoverParameters reads the procedure's parameter list, so the names below must
			// match it, @ prefix included.
			database.DiscoverParameters(dbCommand);

			dbCommand.Parameters["@id"].Value = (object)id ?? DBNull.Value;

			dbCommand.Parameters["@relID"].Value = (object)relID ?? DBNull.Value;

			dbCommand.Parameters["@denomination"].Value = (object)denomination ?? DBNull.Value;

			dbCommand.Parameters["@sortOrder"].Value = (object)sortOrder ?? DBNull.Value;
			if (transaction == null)
				database.ExecuteNonQuery(dbCommand);
			else
				database.ExecuteNonQuery(dbCommand, transaction);

		}


		/// <summary>
		/// Updates a record in the [velveria].[Denomination] table.
		/// </summary>
		/// <remarks>Auto generated on template version 3.0.0.0</remarks>
		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(Int32? id, Int32? relID, string denomination, Int32? sortOrder) 
		{
			Update(id, relID, denomination, sortOrder, null);
		}

		/// <summary>
		/// Updates a record in the [velveria].[Denomination] table.
		/// </summary>
		/// <remarks>Auto generated on template version 3.0.0.0</remarks>
		public static void Update(Denomination denomination)
		{
			// Passing null throws NullReferenceException.
			denomination.Update();
		}

		/// <summary>
		/// Updates a record in the [velveria].[Denomination] table.
		/// </summary>
		/// <remarks>Auto generated on template version 3.0.0.0</remarks>
		public static void Update(Denomination denomination, DbTransaction transaction)
		{
			denomination.Update(transaction);
		}

		/// <summary>
		/// Updates a record in the [velveria].[Denomination] table.
		/// </summary>
		/// <remarks>Auto generated on template version 3.0.0.0</remarks>
		public void Update(DbTransaction transaction) 
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].Denomination_UPDATE";

			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
			database.DiscoverParameters(dbCommand);

			// The adapter copies each row column into the parameter whose SourceColumn names it,
			// so these names must match the columns MapTo creates.
			dbCommand.Parameters["@id"].SourceColumn = "ID";

			dbCommand.Parameters["@relID"].SourceColumn = "RelID";

			dbCommand.Parameters["@denomination"].SourceColumn = "Denomination";

			dbCommand.Parameters["@sortOrder"].SourceColumn = "sortOrder";
			DataSet ds = new DataSet();
			// MapTo gives the new DataSet exactly one table, so Tables[0] below is TABLE_NAME.
			this.MapTo(ds);
			ds.AcceptChanges();
			// AcceptChanges must come first because SetModified throws on a row that is not
			// Unchanged. Once marked Modified, the adapter sends the row through the update
			// command. Left as Added, the row would need the insert command, which is passed as
			// null.
			ds.Tables[0].Rows[0].SetModified();
			if (transaction == null)
				database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
			else
				database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);

		}

		/// <summary>
		/// Updates a record in the [velveria].[Denomination] table.
		/// </summary>
		/// <remarks>Auto generated on template version 3.0.0.0</remarks>
		public void Update()
		{
			this.Update(null);
		}
		
		#endregion

		#region Delete Methods

		/// <summary>
		/// Deletes a record from the [velveria].[Denomination] table. 
		/// </summary>
		/// <remarks>Auto generated on template version 3.0.0.0</remarks>
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(Int32? id, DbTransaction transaction) 
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].Denomination_DELETE";

			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, id);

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
		/// Deletes a record from the [velveria].[Denomination] table. 
		/// </summary>
		/// <remarks>Auto generated on template version 3.0.0.0</remarks>
		[DataObjectMethod(DataObjectMethodType.Delete, true)]
		public static void Delete(Int32? id) 
		{
			Delete(id, null);
		}
		
		/// <summary>
		/// Deletes a record from the [velveria].[Denomination] table. 
		/// </summary>
		/// <remarks>Auto generated on template version 3.0.0.0</remarks>
		public void Delete(DbTransaction transaction) 
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].Denomination_DELETE";

			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, Id);

			if (transaction != null)
			{
				database.ExecuteNonQuery(dbCommand, transaction);
			}
			else
			{
				database.ExecuteNonQuery(dbCommand);
			}

			// Reached only when the delete did not throw. After this, Update or Delete on this
			// object sends a null id.
			Id = null;
		}

		/// <summary>
		/// Deletes a record from the [velveria].[Denomination] table. 
		/// </summary>
		/// <remarks>Auto generated on template version 3.0.0.0</remarks>
		public void Delete()
		{
			this.Delete(null);
		}
		#endregion

		#region Search Methods

		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static Denomination[] Search(Int32? id, Int32? relID, string denomination, Int32? sortOrder)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].Denomination_SEARCH";

			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, id, relID, denomination, sortOrder);
      
			DataSet ds = database.ExecuteDataSet(dbCommand);
			// MapFrom(DataSet) finds the result by TABLE_NAME, so the first result table is
			// renamed before mapping.
			ds.Tables[0].TableName = TABLE_NAME;
			return MapFrom(ds);
		}

		public static Denomination[] Search(Denomination searchObject)
		{
			return Search(searchObject.Id, searchObject.RelID, searchObject.DenominationProperty, searchObject.SortOrder);
		}

		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static Denomination[] Search() 
		{
			// Every filter is null. Flagged as the default Select method for data source controls.
			return Search(null, null, null, null);
		}
		#endregion
		
	}
}
#pragma warning restore 1591
