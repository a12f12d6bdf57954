#region Using Directives
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Data.Common;

using Microsoft.Practices.EnterpriseLibrary.Data;
#endregion

namespace VelveRia.Classes.Data.School
{
	#region Titles Class
	/// <summary>
	/// Represents a record of the Titles table.
	/// </summary>
	[Serializable]
	[DataObject(true)]
	public class Titles
	{
		#region Variables Declaration
		private string _title;
		private int? _id;
		#endregion
		
		#region Properties
	    /// <summary>
		/// Title
	    /// <summary>
   	    public string Title
   	    {
			get{return _title;}
			set{_title = value;}
       	}	
	    /// <summary>
		/// ID
	    /// <summary>
   	    public int? Id
   	    {
			get{return _id;}
			set{_id = value;}
       	}	
        #endregion
       
       #region Protected Methods
       /// <summary>
       /// Maps the object to dataset.
       /// </summary>
       /// <param name="ds">An instance of DataSet object.</param>
       protected void MapTo(DataSet ds)
       {
			if(ds == null) ds = new DataSet();
			if(ds.Tables["TABLE_NAME"] == null) ds.Tables.Add(TABLE_NAME);

       		// Columns are added on every call, so a DataSet that already holds these columns makes
       		// Add throw. Update always passes a fresh DataSet.
       		ds.Tables[TABLE_NAME].Columns.Add("Title", typeof(string));
       		ds.Tables[TABLE_NAME].Columns.Add("ID", typeof(int));
       		
       		DataRow dr = ds.Tables[TABLE_NAME].NewRow();
       		// Nulls are stored as DBNull, matching the DBNull checks in MapFrom.
       		if(Title == null) dr["Title"] = DBNull.Value; else dr["Title"] = Title;
       		if(Id == null) dr["ID"] = DBNull.Value; else dr["ID"] = Id;
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}
		
		/// <summary>
		/// Maps the object from datarow.
		/// </summary>
		/// <param name="dr">An instance of DataRow object.</param>
		protected void MapFrom(DataRow dr)
		{
		    Title = (dr["Title"] == DBNull.Value)? null : Convert.ToString(dr["Title"]);
		    // DBNull becomes null, and any numeric column type is accepted through Convert.
		    Id = (dr["ID"] == DBNull.Value)? null : (int?)Convert.ToInt32(dr["ID"]);
		}
		
		/// <summary>
		/// Maps Titles to an array of Titles object.
		/// </summary>
		/// <param name="ds">An instance of DataSet object which contains records.</param>
		public static Titles[] MapFrom(DataSet ds)
		{
			List<Titles> lists = new List<Titles>();
			if(ds == null) throw new ApplicationException("Cannot map to dataset null.");
			if(ds.Tables[TABLE_NAME].Rows.Count == 0) return lists.ToArray();
			if(ds.Tables[TABLE_NAME] == null) throw new ApplicationException("Cannot find table [velveria].[Titles] in DataSet.");
			if(ds.Tables[TABLE_NAME].Rows.Count < 1) throw new ApplicationException("Table [velveria].[Titles] is empty.");

			try
			{
				foreach(DataRow dr in ds.Tables[TABLE_NAME].Rows)
				{
					Titles obj = new Titles();
					obj.MapFrom(dr);
					lists.Add(obj);
				}
			}
			finally{}
			return(lists.ToArray());
		}
		#endregion
		
		#region Public Methods

		#region Get Method
		/// <summary>
		/// Gets Titles object from the Database main entry by primary key.
		/// <summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static Titles Get(string title)
		{
			DataSet ds;
			Titles obj = new Titles();
			Database db = DatabaseFactory.CreateDatabase();

			// Passing the value makes the block discover the procedure's parameters and assign the
			// values in declaration order.
			DbCommand dbCommand = db.GetStoredProcCommand("[velveria].Titles_SELECT", title);
			ds = db.ExecuteDataSet(dbCommand);
			// Only the first returned row is mapped. A missing row is an error rather than a null
			// result.
			if(ds == null || ds.Tables[0].Rows.Count == 0) throw new  ApplicationException("Could not get Titles ID:" + title.ToString() + " from Database.");
			ds.Tables[0].TableName = TABLE_NAME;
			obj.MapFrom(ds.Tables[0].Rows[0]);
			return obj;
		}
		#endregion
		
		#region Insert Methods
		/// <summary>
		/// Inserts a record into the database.
		/// <summary>
		public void Insert(string title, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			DbCommand dbCommand = db.GetStoredProcCommand("[velveria].Titles_INSERT", title);
			// Id takes the first column of the first row the insert procedure returns. If no row
			// comes back, ExecuteScalar yields null and Convert gives 0.
			if(transaction == null) Id = Convert.ToInt32(db.ExecuteScalar(dbCommand));
			else Id = Convert.ToInt32(db.ExecuteScalar(dbCommand, transaction));
		}
		
		/// <summary>
		/// Inserts a record into database.
		/// <summary>
		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string title)
		{
			Insert(title,null);
		}
		
		/// <summary>
		/// Inserts this object to database.
		/// </summary>
		public void Insert(DbTransaction transaction)
		{
 			Insert(Title, transaction);
		}
		
		/// <summary>
		/// Inserts this object to database.
		/// </summary>
		public void Insert()
		{
 			Insert((DbTransaction)null);
		}
		#endregion
		
		#region Update Methods		
		/// <summary>
		/// Updates a record in the database.
		/// <summary>
		public static  void Update(string title, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			
			DbCommand dbCommand = db.GetStoredProcCommand("[velveria].Titles_UPDATE");
			// Reads the procedure's parameter list from the database, so the procedure must
			// declare @title or the indexer below throws.
			db.DiscoverParameters(dbCommand);
			dbCommand.Parameters["@title"].Value = title;
			if(transaction == null) db.ExecuteNonQuery(dbCommand);
			else db.ExecuteNonQuery(dbCommand, transaction);
		}
		
		/// <summary>
		/// Updates a record in the database.
		/// <summary>
		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string title)
		{
			Update(title, null);
		}
		/// <summary>
		/// Updates a record in the database.
		/// </summary>
		public static void Update(Titles titles)
		{
 			titles.Update();
		}
		
		/// <summary>
		/// Updates a record in the database.
		/// </summary>
		public static void Update(Titles titles, DbTransaction transaction)
		{
 			titles.Update(transaction);
		}
		
		/// <summary>
		/// Updates this object to database.
		/// </summary>
		public void Update(DbTransaction transaction)
		{
			DataSet ds;
			Database db = DatabaseFactory.CreateDatabase();
			
			DbCommand dbCommand = db.GetStoredProcCommand("[velveria].Titles_UPDATE");
			db.DiscoverParameters(dbCommand);
			// Binds @title to the Title column of the row built by MapTo, so the procedure
			// receives the property value at update time.
			dbCommand.Parameters["@title"].SourceColumn = "Title";

			ds = new DataSet();
			MapTo(ds);
			// Without this the row from MapTo stays Added and would need the insert command, which
			// is passed as null.
			ds.AcceptChanges();
			// AcceptChanges leaves the row Unchanged, so it is marked Modified here. UpdateDataSet
			// then sends it through the update command, the only command supplied. Without this
			// step no statement runs.
			ds.Tables[0].Rows[0].SetModified();
			// With a transaction the update joins the caller's transaction and commits nothing
			// itself. Without one it uses its own connection.
			if(transaction == null) db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
			else db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
		}
		
		/// <summary>
		/// Updates this object to database.
		/// </summary>
		public void Update()
		{
			this.Update(null);
		}
		#endregion
		
		#region Delete Methods		
		/// <summary>
		/// Deletes a record from the database.
		/// <summary>
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string title, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			DbCommand dbCommand = db.GetStoredProcCommand("[velveria].Titles_DELETE", title);
			if(transaction != null)
			{
				db.ExecuteNonQuery(dbCommand, transaction);
			}
			else
			{
				db.ExecuteNonQuery(dbCommand);
			}
		}
		
		/// <summary>
		///  Deletes a record from the database.
		/// <summary>
		[DataObjectMethod(DataObjectMethodType.Delete, true)]
		public static void Delete(string title)
		{
			Delete(title, (DbTransaction)null);
		}
		
		/// <summary>
		/// Deletes this object in database.
		/// <summary>
		public void Delete(DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			DbCommand dbCommand = db.GetStoredProcCommand("[velveria].Titles_DELETE", Title);
			if(transaction != null)
			{
				db.ExecuteNonQuery(dbCommand, transaction);
			}
			else
			{
				db.ExecuteNonQuery(dbCommand);
			}
			
			// Runs only if the delete did not throw. Title is kept, so the object can be inserted
			// again.
			Id = null;
		}
		
		/// <summary>
		/// Deletes this object in database.
		/// <summary>
		public void Delete()
		{
 			this.Delete(null);
		}
		#endregion
		
		#region Search Methods
		/// <summary>
		/// Searches for <see cref="Titles"> object using its properies as criteria.
		/// </summary>
		///<returns></returns>
		/// <param name = "title"> Title as field in the table. [Size = 40].</param>
		/// <param name = "id"> ID as field in the table. </param>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static Titles[] Search(string title, int? id)
		{
			DataSet ds;
			Database db = DatabaseFactory.CreateDatabase();

			// Title and id are passed in that order and must match the procedure's parameter
			// order.
			DbCommand dbCommand = db.GetStoredProcCommand("[velveria].Titles_SEARCH", title, id);
			ds = db.ExecuteDataSet(dbCommand);
			// The result table is renamed so the static MapFrom finds it under TABLE_NAME.
			ds.Tables[0].TableName = TABLE_NAME;
			return MapFrom(ds);
		}
		
		/// <summary>
		/// Searches for Titles object using Titles object as search criteria.
		/// <summary>
		public static Titles[] Search(Titles searchObject)
		{
			return Search(searchObject.Title, searchObject.Id);
		}
		
		/// <summary>
		/// Searches for all Titles objects.
		/// <summary>
		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static Titles[] Search()
		{
			return Search(null,null);
		}
		#endregion
		
		#endregion
		
		private static readonly string TABLE_NAME = "[velveria].[Titles]";
	}
	#endregion
}
