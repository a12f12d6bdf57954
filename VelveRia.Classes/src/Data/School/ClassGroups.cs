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
	/// Entity wrapper for SQL table "[velveria].ClassGroups"
	/// </summary>
	[Serializable()]
	[DataObject()]
	public class ClassGroups
	{
	
		#region Declarations
		
		/// <summary>
		/// Used only as the DataSet table name here and in UpdateDataSet; it is never sent to the
		/// database.
		/// </summary>
		private static readonly String TABLE_NAME = "[velveria].[ClassGroups]";
		
		private String _groupID;

		private String _schoolID;

		private String _description;

		#endregion

		#region Public Properties
		
		public String GroupID
		{
			set { this._groupID = value; }
			get { return _groupID; }
		}
		
		public String SchoolID
		{
			set { this._schoolID = value; }
			get { return _schoolID; }
		}
		
		public String Description
		{
			set { this._description = value; }
			get { return _description; }
		}
		
		#endregion
		
		#region Abstract Methods
		
		/// <summary>
		/// Builds a one-row table named TABLE_NAME, with null properties written as DBNull. The
		/// table and columns are added without checking, so a second call on the same DataSet
		/// throws DuplicateNameException.
		/// </summary>
		protected void MapTo(DataSet ds)  
		{
			if (ds == null)
				ds = new DataSet();
				
			if (ds.Tables["TABLE_NAME"] == null)
				ds.Tables.Add(TABLE_NAME);
				
			ds.Tables[TABLE_NAME].Columns.Add("GroupID", typeof(String));
			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(String));
			ds.Tables[TABLE_NAME].Columns.Add("Description", typeof(String));
			
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
			
			if (GroupID != null)
				dr["GroupID"] = GroupID;
			else
				dr["GroupID"] = DBNull.Value;
			
			if (SchoolID != null)
				dr["SchoolID"] = SchoolID;
			else
				dr["SchoolID"] = DBNull.Value;
			
			if (Description != null)
				dr["Description"] = Description;
			else
				dr["Description"] = DBNull.Value;
			
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}
		
		/// <summary>
		/// DBNull becomes null. Any other value is turned into a string by Convert.ToString.
		/// </summary>
		protected void MapFrom(DataRow dr)  
		{			
			if (dr["GroupID"] != System.DBNull.Value)
				GroupID = Convert.ToString(dr["GroupID"]);
			else
				GroupID = null;
				
			if (dr["SchoolID"] != System.DBNull.Value)
				SchoolID = Convert.ToString(dr["SchoolID"]);
			else
				SchoolID = null;
				
			if (dr["Description"] != System.DBNull.Value)
				Description = Convert.ToString(dr["Description"]);
			else
				Description = null;
				
		}
		
		public static ClassGroups[] MapFrom(DataSet ds) 
		{
			List<ClassGroups> tmpEntityList = new List<ClassGroups>();
			
			if (ds == null)
				throw new ApplicationException("Cannot map to dataset null.");			 

			// An empty result yields an empty array, not an exception.
			if (ds.Tables[TABLE_NAME].Rows.Count == 0)
				return tmpEntityList.ToArray();
				
			if (ds.Tables[TABLE_NAME] == null)
				throw new ApplicationException("Cannot find table [velveria].[ClassGroups] in DataSet.");
				
			if (ds.Tables[TABLE_NAME].Rows.Count < 1)
				throw new ApplicationException("Table [velveria].[ClassGroups] is empty.");			 

			foreach(DataRow row in ds.Tables[TABLE_NAME].Rows)
			{
				ClassGroups tmpEntity = new ClassGroups();
				tmpEntity.MapFrom(row);
				tmpEntityList.Add(tmpEntity);
			}
			return tmpEntityList.ToArray();
		}
		
		#endregion
				
		
		#region Get By Operations
		/// <summary>
		/// Gets an instance of the ClassGroups class based on the supplied parameters.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static ClassGroups Get(string groupID, string schoolID)
		{
			ClassGroups entity = new ClassGroups();

			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].ClassGroups_SELECT";
			// Values bind to the procedure's parameters by position, so groupID must stay before
			// schoolID.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, groupID, schoolID);


			DataSet ds = database.ExecuteDataSet(dbCommand);

			// Zero rows ends in an exception. When several rows come back, only the first is
			// mapped.
			if (ds == null || ds.Tables[0].Rows.Count == 0)
				throw (new ApplicationException("Could not get ClassGroups ID:" + groupID.ToString() + schoolID.ToString() + " from Database."));

			ds.Tables[0].TableName = TABLE_NAME; 
			
			entity.MapFrom(ds.Tables[0].Rows[0]);
			
			return entity;
		}
		#endregion Get By Operations 

		#region Insert Operations
				
		/// <summary>
		/// Inserts an instance of the ClassGroups class into the database.
		/// </summary>
		/// <remarks>Auto generated on template version 3.0.0.0</remarks>
		public void Insert(string groupID, string schoolID, string description, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();

			string sqlCommand = "[velveria].ClassGroups_INSERT";

			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, groupID, schoolID, description);

			// The scalar result is discarded. The key is the caller-supplied groupID and schoolID,
			// so nothing is written back to this object.
			if (transaction == null)
				database.ExecuteScalar(dbCommand);
			else
				database.ExecuteScalar(dbCommand, transaction);
		}

		/// <summary>
		/// Inserts an instance of the ClassGroups class into the database.
		/// </summary>
		/// <remarks>Auto generated on template version 3.0.0.0</remarks>
		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string groupID, string schoolID, string description)
		{
			this.Insert(groupID, schoolID, description, null);
		}	

		/// <summary>
		/// Inserts an instance of the ClassGroups class into the database.
		/// </summary>
		/// <remarks>Auto generated on template version 3.0.0.0</remarks>
		public void Insert(DbTransaction transaction) 
		{
			this.Insert(GroupID, SchoolID, Description, transaction);
		}
		
		/// <summary>
		/// Inserts an instance of the ClassGroups class into the database.
		/// </summary>
		/// <remarks>Auto generated on template version 3.0.0.0</remarks>
		public void Insert() 
		{
			this.Insert(null);
		}

		#endregion Insert Methods 

		#region Update Operations
		
		public static void Update(string groupID, string schoolID, string description, DbTransaction transaction) 
		{			
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].ClassGroups_UPDATE";

			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
			// DiscoverParameters reads the procedure's parameter list, so the names below must
			// match it, @ prefix included.
			database.DiscoverParameters(dbCommand);

			dbCommand.Parameters["@groupID"].Value = groupID;

			dbCommand.Parameters["@schoolID"].Value = schoolID;

			dbCommand.Parameters["@description"].Value = (object)description ?? DBNull.Value;
			if (transaction == null)
				database.ExecuteNonQuery(dbCommand);
			else
				database.ExecuteNonQuery(dbCommand, transaction);

		}


		/// <summary>
		/// Updates a record in the [velveria].[ClassGroups] table.
		/// </summary>
		/// <remarks>Auto generated on template version 3.0.0.0</remarks>
		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string groupID, string schoolID, string description) 
		{
			Update(groupID, schoolID, description, null);
		}

		/// <summary>
		/// Updates a record in the [velveria].[ClassGroups] table.
		/// </summary>
		/// <remarks>Auto generated on template version 3.0.0.0</remarks>
		public static void Update(ClassGroups classGroups)
		{
			// Passing null throws NullReferenceException.
			classGroups.Update();
		}

		/// <summary>
		/// Updates a record in the [velveria].[ClassGroups] table.
		/// </summary>
		/// <remarks>Auto generated on template version 3.0.0.0</remarks>
		public static void Update(ClassGroups classGroups, DbTransaction transaction)
		{
			classGroups.Update(transaction);
		}

		/// <summary>
		/// Updates a record in the [velveria].[ClassGroups] table.
		/// </summary>
		/// <remarks>Auto generated on template version 3.0.0.0</remarks>
		public void Update(DbTransaction transaction) 
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].ClassGroups_UPDATE";

			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
			database.DiscoverParameters(dbCommand);

			// Each parameter takes its value from the row column named here, so these names must
			// match the columns MapTo creates.
			dbCommand.Parameters["@groupID"].SourceColumn = "GroupID";

			dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";

			dbCommand.Parameters["@description"].SourceColumn = "Description";
			DataSet ds = new DataSet();
			// MapTo gives this fresh DataSet exactly one table, which is why Tables[0] is used
			// next.
			this.MapTo(ds);
			ds.AcceptChanges();
			// AcceptChanges must come first because SetModified throws on a row that is not
			// Unchanged. Marked Modified, the row goes through the update command; as an Added row
			// it would need the insert command, passed here as null.
			ds.Tables[0].Rows[0].SetModified();
			if (transaction == null)
				database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
			else
				database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);

		}

		/// <summary>
		/// Updates a record in the [velveria].[ClassGroups] table.
		/// </summary>
		/// <remarks>Auto generated on template version 3.0.0.0</remarks>
		public void Update()
		{
			this.Update(null);
		}
		
		#endregion

		#region Delete Methods

		/// <summary>
		/// Deletes a record from the [velveria].[ClassGroups] table. 
		/// </summary>
		/// <remarks>Auto generated on template version 3.0.0.0</remarks>
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string groupID, string schoolID, DbTransaction transaction) 
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].ClassGroups_DELETE";

			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, groupID, schoolID);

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
		/// Deletes a record from the [velveria].[ClassGroups] table. 
		/// </summary>
		/// <remarks>Auto generated on template version 3.0.0.0</remarks>
		[DataObjectMethod(DataObjectMethodType.Delete, true)]
		public static void Delete(string groupID, string schoolID) 
		{
			Delete(groupID, schoolID, null);
		}
		
		/// <summary>
		/// Deletes a record from the [velveria].[ClassGroups] table. 
		/// </summary>
		/// <remarks>Auto generated on template version 3.0.0.0</remarks>
		public void Delete(DbTransaction transaction) 
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].ClassGroups_DELETE";

			// The key properties keep their values after the delete, so the same object can be
			// inserted again.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, GroupID, SchoolID);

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
		/// Deletes a record from the [velveria].[ClassGroups] table. 
		/// </summary>
		/// <remarks>Auto generated on template version 3.0.0.0</remarks>
		public void Delete()
		{
			this.Delete(null);
		}
		#endregion

		#region Search Methods

		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static ClassGroups[] Search(string groupID, string schoolID, string description)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].ClassGroups_SEARCH";

			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, groupID, schoolID, description);
      
			DataSet ds = database.ExecuteDataSet(dbCommand);
			// MapFrom(DataSet) looks the table up by TABLE_NAME, so the first result table is
			// renamed before mapping.
			ds.Tables[0].TableName = TABLE_NAME;
			return MapFrom(ds);
		}

		public static ClassGroups[] Search(ClassGroups searchObject)
		{
			// A null searchObject throws NullReferenceException.
			return Search(searchObject.GroupID, searchObject.SchoolID, searchObject.Description);
		}

		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static ClassGroups[] Search() 
		{
			// Every filter is null. Flagged as the default Select method for data source controls.
			return Search(null, null, null);
		}
		#endregion
		
	}
}
#pragma warning restore 1591
