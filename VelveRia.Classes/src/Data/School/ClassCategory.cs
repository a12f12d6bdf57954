/*
 * Maps rows of the [velveria].[ClassCategory] table to and from objects holding four string
 * columns. It runs select, insert, update, delete and search through stored procedures on the
 * default Enterprise Library database. Reads rename the first returned table to TABLE_NAME and
 * turn each row into one object through MapFrom. Most writes pass values straight to a procedure,
 * but the instance Update builds a one-row DataSet with MapTo and sends it through a data adapter.
 * Each database call takes an optional DbTransaction and runs without one when it is null.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using Microsoft.Practices.EnterpriseLibrary.Data;
using System.Data.Common;
using System.Collections.Generic;
namespace VelveRia.Classes.Data.School
{
	/// <summary>
	/// Object representation of table [velveria].[ClassCategory]
	/// </summary>
	[Serializable]
	[System.ComponentModel.DataObject]
	public class ClassCategory
	{
		/// <summary>
		/// CategoryID and SchoolID together are the key that Get and Delete pass to the SELECT and
		/// DELETE procedures.
		/// </summary>
		public string CategoryID
		{
			get
			{
				return _categoryID;
			}
			set
			{
				_categoryID = value;
			}
		}
		public string SchoolID
		{
			get
			{
				return _schoolID;
			}
			set
			{
				_schoolID = value;
			}
		}
		public string Description
		{
			get
			{
				return _description;
			}
			set
			{
				_description = value;
			}
		}
		public string GroupID
		{
			get
			{
				return _groupID;
			}
			set
			{
				_groupID = value;
			}
		}
		/// <summary>
		/// A null in any of these fields stands for a database NULL when mapping in either
		/// direction.
		/// </summary>
		private string _categoryID;
		private string _schoolID;
		private string _description;
		private string _groupID;
		/// <summary>
		/// Appends this object's values as a single new row, adding the four string columns first.
		/// Update calls it on a freshly created DataSet.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			DataRow dr;
			if (ds == null) ds = new DataSet();
			if (ds.Tables["TABLE_NAME"] == null)
				ds.Tables.Add(TABLE_NAME);
			ds.Tables[TABLE_NAME].Columns.Add("CategoryID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Description", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("GroupID", typeof(string));
			dr = ds.Tables[TABLE_NAME].NewRow();
			// Null properties become DBNull so the adapter sends SQL NULL rather than failing on a
			// null value.
			if ( CategoryID == null ) dr["CategoryID"] = DBNull.Value; else dr["CategoryID"] = CategoryID;
			if ( SchoolID == null ) dr["SchoolID"] = DBNull.Value; else dr["SchoolID"] = SchoolID;
			if ( Description == null ) dr["Description"] = DBNull.Value; else dr["Description"] = Description;
			if ( GroupID == null ) dr["GroupID"] = DBNull.Value; else dr["GroupID"] = GroupID;
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}
		/// <summary>
		/// Reads each column by name, turning DBNull into null and anything else into a string. For
		/// example, a row whose GroupID is DBNull leaves GroupID null. The row must contain all
		/// four columns, or the indexer throws.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
		    if (dr["CategoryID"] == DBNull.Value) CategoryID = null; else CategoryID = Convert.ToString(dr["CategoryID"]);
		    if (dr["SchoolID"] == DBNull.Value) SchoolID = null; else SchoolID = Convert.ToString(dr["SchoolID"]);
		    if (dr["Description"] == DBNull.Value) Description = null; else Description = Convert.ToString(dr["Description"]);
		    if (dr["GroupID"] == DBNull.Value) GroupID = null; else GroupID = Convert.ToString(dr["GroupID"]);
		}
		/// <summary>
		/// Builds one object per row of the table named TABLE_NAME, in row order, so callers must
		/// rename the result table first as Search does. A table with zero rows gives an empty
		/// array, and a null DataSet throws ApplicationException.
		/// </summary>
		public static ClassCategory[] MapFrom(DataSet ds)
		{
		    List<ClassCategory> itemList = new List<ClassCategory>();
		    if (ds == null)
		        throw (new ApplicationException("Cannot map to dataset null."));
		    if (ds.Tables[TABLE_NAME].Rows.Count == 0 )
		        return itemList.ToArray();
		    if (ds.Tables[TABLE_NAME] == null)
		        throw (new ApplicationException("Cannot find table [velveria].[ClassCategory] in DataSet."));
		    if (ds.Tables[TABLE_NAME].Rows.Count < 1)
		        throw (new ApplicationException("Table [velveria].[ClassCategory] is empty."));
		    foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
		    {
		        ClassCategory ci = new ClassCategory();
		        ci.MapFrom(dr);
		        itemList.Add(ci);
		    }
		    return itemList.ToArray();
		}
		/// <summary>
		/// Gets an object from the database.
		/// </summary>
		/// <param name="categoryID">Key of type System.String.</param>
		/// <param name="schoolID">Key of type System.String.</param>
		/// <returns>ClassCategory</returns>
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, false)]
		public static ClassCategory Get(string categoryID,string schoolID)
		{
			ClassCategory result = new ClassCategory();
			// CreateDatabase with no name uses the default database set in configuration.
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].ClassCategory_SELECT";
			// The values are matched to the procedure's parameters by position, so they must
			// follow its declared order: category, then school.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, categoryID, schoolID);
			DataSet ds = database.ExecuteDataSet(dbCommand);
			// A missing row throws ApplicationException instead of returning null, and if several
			// rows come back only the first is mapped.
			if ( ds == null || ds.Tables[ 0 ].Rows.Count == 0 ) throw (new ApplicationException("Could not get ClassCategory ID:" + categoryID.ToString() + schoolID.ToString() + " from Database."));
			ds.Tables[0].TableName = TABLE_NAME;
			result.MapFrom(ds.Tables[0].Rows[0]);
			return result;
		}
		/// <summary>
		/// Inserts type <see cref="ClassCategory" /> to database.
		/// </summary>
		public void Insert(string categoryID, string schoolID, string description, string groupID, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].ClassCategory_INSERT";
			// The four values bind by position and must match the INSERT procedure's parameter
			// order. The scalar result is discarded.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, categoryID, schoolID, description, groupID);
			if ( transaction == null )
				database.ExecuteScalar(dbCommand);
			else
				database.ExecuteScalar(dbCommand, transaction);
		}
		/// <summary>
		/// Marks this overload as the default insert method for data-source controls that bind to
		/// this class.
		/// </summary>
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Insert, true)]
		public void Insert(string categoryID, string schoolID, string description, string groupID)
		{
			Insert(categoryID, schoolID, description, groupID, null);
		}
		public void Insert(DbTransaction transaction)
		{
			// Inserts the object's current property values.
			Insert(CategoryID, SchoolID, Description, GroupID, transaction);
		}
		public void Insert()
		{
			Insert(null);
		}
		/// <summary>
		/// Updates type <see cref="ClassCategory" /> to database.
		/// </summary>
		public static void Update(string categoryID, string schoolID, string description, string groupID, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].ClassCategory_UPDATE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
			// DiscoverParameters fetches the procedure's parameter list from the server, so the
			// values below can be set by name. The names must match the procedure exactly.
			database.DiscoverParameters(dbCommand);
			dbCommand.Parameters["@categoryID"].Value = categoryID;
			dbCommand.Parameters["@schoolID"].Value = schoolID;
			// Only description and group get the DBNull conversion. Null key values are assigned
			// as they are.
			dbCommand.Parameters["@description"].Value = (object)description ?? DBNull.Value;
			dbCommand.Parameters["@groupID"].Value = (object)groupID ?? DBNull.Value;
			// execute command
			if ( transaction == null )
				database.ExecuteNonQuery(dbCommand);
			else
				database.ExecuteNonQuery(dbCommand, transaction);
		}
		/// <summary>
		/// Updates type <see cref="ClassCategory" /> to database.
		/// </summary>
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Update, true)]
		public static void Update(string categoryID, string schoolID, string description, string groupID)
		{
			Update(categoryID, schoolID, description, groupID, null);
		}
		public static void Update(ClassCategory classCategory)
		{
			// Routes to the instance Update, which goes through the adapter path.
			classCategory.Update();
		}
		public static void Update(ClassCategory classCategory, DbTransaction transaction)
		{
			classCategory.Update(transaction);
		}
		/// <summary>
		/// Instead of setting parameter values, it binds each parameter's SourceColumn to a column
		/// of the row that MapTo builds. The data adapter then copies the row's values into the
		/// parameters.
		/// </summary>
		public void Update(DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].ClassCategory_UPDATE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
			database.DiscoverParameters(dbCommand);
			dbCommand.Parameters["@categoryID"].SourceColumn = "CategoryID";
			dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
			dbCommand.Parameters["@description"].SourceColumn = "Description";
			dbCommand.Parameters["@groupID"].SourceColumn = "GroupID";
			// execute command
			DataSet ds = new DataSet();
			MapTo(ds);
			// AcceptChanges followed by SetModified marks the row as Modified. This makes the
			// adapter run the update command for it exactly once. A row left in the Added state
			// would be routed to the insert command, which is null here.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();
			// The non-transaction overload needs an UpdateBehavior, while the transaction overload
			// runs every change in the supplied transaction.
			if ( transaction == null )
				database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
			else
				database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
		}
		public void Update()
		{
			Update((DbTransaction)null);
		}
		/// <summary>
		/// Deletes type <see cref="ClassCategory" /> to database.
		/// </summary>
		/// <param name="categoryID">Argument of type System.String</param>
		/// <param name="schoolID">Argument of type System.String</param>
		/// <param name="transaction">Use supplied transaction</param>
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Delete, false)]
		public static void Delete(string categoryID, string schoolID, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].ClassCategory_DELETE";
			// The key values bind by position to the DELETE procedure in the order category, then
			// school.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, categoryID, schoolID);
			// execute command
			if ( transaction != null )
			{
				database.ExecuteNonQuery(dbCommand, transaction);
			}
			else
			{
				database.ExecuteNonQuery(dbCommand);
			}
		}
		/// <summary>
		/// Deletes type <see cref="ClassCategory" /> to database.
		/// </summary>
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Delete, true)]
		public static void Delete(string categoryID, string schoolID)
		{
			Delete(categoryID, schoolID, null);
		}
		public void Delete(DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].ClassCategory_DELETE";
			// Deletes using the object's current key properties. Description and GroupID are
			// ignored.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, CategoryID, SchoolID);
			// execute command
			if ( transaction != null )
			{
				database.ExecuteNonQuery(dbCommand, transaction);
			}
			else
			{
				database.ExecuteNonQuery(dbCommand);
			}
		}
		public void Delete()
		{
			Delete(null);
		}
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, false)]
		public static ClassCategory[] Search(string categoryID, string schoolID, string description, string groupID)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].ClassCategory_SEARCH";
			// All four criteria bind by position. How the SEARCH procedure treats null criteria is
			// decided inside the procedure, and Search() passes four nulls.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, categoryID, schoolID, description, groupID);
			DataSet ds = database.ExecuteDataSet(dbCommand);
			// The rename is needed because MapFrom(DataSet) looks the table up by TABLE_NAME.
			ds.Tables[0].TableName = TABLE_NAME;
			return MapFrom(ds);
		}
		public static ClassCategory[] Search(ClassCategory searchObject)
		{
			// The object's properties act as the search criteria. A null searchObject throws
			// NullReferenceException here.
			return Search(searchObject.CategoryID, searchObject.SchoolID, searchObject.Description, searchObject.GroupID);
		}
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, true)]
		public static ClassCategory[] Search()
		{
			return Search(null,null,null,null);
		}
		/// <summary>
		/// Used only as the DataTable name inside DataSets, and as the source table given to
		/// UpdateDataSet.
		/// </summary>
		static readonly string TABLE_NAME = "[velveria].[ClassCategory]";
	}
}
