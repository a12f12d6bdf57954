/*
 * Maps rows of the SubCategory table to SubCategory objects and back, and runs the table's stored
 * procedures for select, insert, update, delete and search through the Enterprise Library
 * DatabaseFactory. Reads run a procedure into a DataSet, then MapFrom turns each row into one
 * object. The instance Update goes the other way: MapTo builds a one-row DataSet and UpdateDataSet
 * sends it. Each write method has a form that takes a DbTransaction and a shorter form that passes
 * null, which runs the command outside any transaction.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.ComponentModel.Design;
using System.Data;
using System.Data.Common;
using System.Data.SqlClient;
using System.Linq;
using System.Linq.Expressions;
using System.Web;
using Microsoft.Practices.EnterpriseLibrary.Data;
namespace VelveRia.Classes.Data.School
{
	#region SubCategory
	/// <summary>
	/// Record for one row of [velveria].[SubCategory]. SubCatID and SchoolID together identify a
	/// row, so Get and both Delete forms take the pair.
	/// </summary>
	[Serializable()]
	[DataObject]
	public class SubCategory
	{
		#region Constants
		/// <summary>
		/// Name given to the DataTable that MapTo builds; Get and Search rename their first result
		/// table to it, so MapFrom(DataSet) can look the table up by this name.
		/// </summary>
		private static readonly string TABLE_NAME = "[velveria].[SubCategory]";
		#endregion

		#region Properties
		private string _subCatID;
		/// <summary>
		/// PrimaryKey
		/// </summary>
		public string SubCatID
		{
			get { return this._subCatID; }
			set { this._subCatID = value; }
		}

		private string _schoolID;
		/// <summary>
		/// PrimaryKey
		/// </summary>
		public string SchoolID
		{
			get { return this._schoolID; }
			set { this._schoolID = value; }
		}

		private string _category;
		public string Category
		{
			get { return this._category; }
			set { this._category = value; }
		}

		private int? _sortIndex;
		public int? SortIndex
		{
			get { return this._sortIndex; }
			set { this._sortIndex = value; }
		}

		#endregion

		#region Methods
		/// <summary>
		/// Adds the four columns and one row of this object's values, writing null properties as
		/// DBNull. The column names must match the SourceColumn names set in Update(DbTransaction).
		/// The columns are added without checking, so the table must not already hold them, or
		/// Columns.Add throws a DuplicateNameException.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			if (ds == null)
				ds = new DataSet();

			if (ds.Tables[TABLE_NAME] == null)
				ds.Tables.Add(TABLE_NAME);

			ds.Tables[TABLE_NAME].Columns.Add("subCatID", typeof(System.String));
			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(System.String));
			ds.Tables[TABLE_NAME].Columns.Add("Category", typeof(System.String));
			ds.Tables[TABLE_NAME].Columns.Add("sortIndex", typeof(System.Int32));
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
			if (SubCatID == null) dr["subCatID"] = DBNull.Value; else dr["subCatID"] = SubCatID;
			if (SchoolID == null) dr["SchoolID"] = DBNull.Value; else dr["SchoolID"] = SchoolID;
			if (Category == null) dr["Category"] = DBNull.Value; else dr["Category"] = Category;
			if (SortIndex == null) dr["sortIndex"] = DBNull.Value; else dr["sortIndex"] = SortIndex;

			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}// end of MapTo(...)

		/// <summary>
		/// Reads the four columns by name and turns DBNull into null; the row must have every one
		/// of them, as the DataRow indexer throws for a missing column. sortIndex goes through
		/// Convert.ToInt32, so a stored 3 becomes SortIndex 3.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
			if (dr["subCatID"] == DBNull.Value) SubCatID = null;
			else SubCatID = Convert.ToString(dr["subCatID"]);

			if (dr["SchoolID"] == DBNull.Value) SchoolID = null;
			else SchoolID = Convert.ToString(dr["SchoolID"]);

			if (dr["Category"] == DBNull.Value) Category = null;
			else Category = Convert.ToString(dr["Category"]);

			if (dr["sortIndex"] == DBNull.Value) SortIndex = null;
			else SortIndex = Convert.ToInt32(dr["sortIndex"]);

		}// end of MapFrom(...)

		/// <summary>
		/// Builds one SubCategory per row, in row order, from the table named TABLE_NAME, so a
		/// caller must first give the result table that name, as Search does.
		/// </summary>
		public static SubCategory[] MapFrom(DataSet ds)
		{
			List<SubCategory> al = new List<SubCategory>();

			if (ds == null) throw new ApplicationException("Cannot map to dataset null.");
			if (ds.Tables[TABLE_NAME].Rows.Count == 0) return al.ToArray();
			if (ds.Tables[TABLE_NAME] == null) throw new ApplicationException("Cannot find table [velveria].[SubCategory] in DataSet.");
			if (ds.Tables[TABLE_NAME].Rows.Count < 1) throw new ApplicationException("Table [velveria].[SubCategory] is empty.");

			foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
				SubCategory entity = new SubCategory();
				entity.MapFrom(dr);
				al.Add(entity);
			}
			return al.ToArray();
		}// end of MapFrom(...)
		#endregion

		#region Select
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static SubCategory Get(string subCatID, string schoolID)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].SubCategory_SELECT";
			// When given values, GetStoredProcCommand discovers the procedure's parameters and
			// assigns the values in order, so this array must follow the procedure's parameter
			// order.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, new object[] { subCatID, schoolID });

			DataSet ds = database.ExecuteDataSet(dbCommand);
			// An empty result throws rather than returning null. For keys "A" and "B" the message
			// reads "Could not get SubCategory ID:AB from Database." because the two keys are
			// joined with no separator.
			if (ds == null || ds.Tables[0].Rows.Count == 0) throw new ApplicationException("Could not get SubCategory ID:" + subCatID.ToString() + schoolID.ToString() + " from Database.");
			ds.Tables[0].TableName = TABLE_NAME;

			SubCategory entity = new SubCategory();
			// Only the first row is mapped, and any further rows are ignored.
			entity.MapFrom(ds.Tables[0].Rows[0]);

			return entity;
		}// end of Get(...)
		#endregion

		#region Insert
		/// <summary>
		/// Runs the insert procedure with ExecuteScalar and discards the returned value. With a
		/// transaction, the command runs on that transaction's connection; otherwise it runs on its
		/// own.
		/// </summary>
		public void Insert(string subCatID, string schoolID, string category, int? sortIndex, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].SubCategory_INSERT";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, new object[] { subCatID, schoolID, category, sortIndex });
			if (transaction == null) database.ExecuteScalar(dbCommand);
			else database.ExecuteScalar(dbCommand, transaction);
		}// end of Insert(...)

		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string subCatID, string schoolID, string category, int? sortIndex)
		{
			Insert(subCatID, schoolID, category, sortIndex, null);
		}// end of Insert(...)

		/// <summary>
		/// Inserts the object's current property values as a new row.
		/// </summary>
		public void Insert(DbTransaction transaction)
		{
			Insert(this.SubCatID, this.SchoolID, this.Category, this.SortIndex, transaction);
		}// end of Insert(...)

		public void Insert()
		{
			Insert(null);
		}// end of Insert(...)
		#endregion

		#region Update
		/// <summary>
		/// Sets the parameters by name after discovering them, so their order does not matter here.
		/// Only category and sortIndex are turned into DBNull when null.
		/// </summary>
		public static void Update(string subCatID, string schoolID, string category, int? sortIndex, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].SubCategory_UPDATE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
			database.DiscoverParameters(dbCommand);
			dbCommand.Parameters["@subCatID"].Value = subCatID;
			dbCommand.Parameters["@schoolID"].Value = schoolID;
			dbCommand.Parameters["@category"].Value = (object)category ?? DBNull.Value;
			dbCommand.Parameters["@sortIndex"].Value = (object)sortIndex ?? DBNull.Value;
			if (transaction == null) database.ExecuteNonQuery(dbCommand);
			else database.ExecuteNonQuery(dbCommand, transaction);
		}// end of Update(...)

		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string subCatID, string schoolID, string category, int? sortIndex)
		{
			Update(subCatID, schoolID, category, sortIndex, null);
		}// end of Update(...)

		public static void Update(SubCategory subCategory)
		{
			subCategory.Update();
		}// end of Update(...)

		public static void Update(SubCategory subCategory, DbTransaction transaction)
		{
			subCategory.Update(transaction);
		}// end of Update(...)

		public void Update(DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].SubCategory_UPDATE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
			database.DiscoverParameters(dbCommand);
			// SourceColumn tells UpdateDataSet which column of the row feeds each parameter, so
			// these names must match the columns MapTo creates.
			dbCommand.Parameters["@subCatID"].SourceColumn = "subCatID";
			dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
			dbCommand.Parameters["@category"].SourceColumn = "Category";
			dbCommand.Parameters["@sortIndex"].SourceColumn = "sortIndex";
			DataSet dataSet = new DataSet();
			MapTo(dataSet);
			// AcceptChanges moves the new row from Added to Unchanged, which SetModified requires.
			// The Modified state then makes UpdateDataSet run the update command for the row. Left
			// as Added, the row would go to the insert command, which is passed as null here.
			dataSet.AcceptChanges();
			dataSet.Tables[0].Rows[0].SetModified();
			if (transaction == null) database.UpdateDataSet(dataSet, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
			else database.UpdateDataSet(dataSet, TABLE_NAME, null, dbCommand, null, transaction);
		}// end of Update(...)

		public void Update()
		{
			// The cast is needed because a bare null would match both this overload and the static
			// Update(SubCategory), and the call would not compile as it would be ambiguous.
			this.Update((DbTransaction)null);
		}// end of Update(...)
		#endregion

		#region Delete
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string subCatID, string schoolID, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].SubCategory_DELETE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, new object[] { subCatID, schoolID });
			if (transaction != null)
			{
				database.ExecuteNonQuery(dbCommand, transaction);
			}
			else
			{
				database.ExecuteNonQuery(dbCommand);
			}
		}// end of Delete(...)

		[DataObjectMethod(DataObjectMethodType.Delete, true)]
		public static void Delete(string subCatID, string schoolID)
		{
			Delete(subCatID, schoolID, null);
		}// end of Delete(...)

		public void Delete(DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].SubCategory_DELETE";
			// Deletes the row keyed by the object's current SubCatID and SchoolID, whatever values
			// it was loaded with.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, new object[] { SubCatID, SchoolID });
			if (transaction != null)
			{
				database.ExecuteNonQuery(dbCommand, transaction);
			}
			else
			{
				database.ExecuteNonQuery(dbCommand);
			}

		}// end of Delete(...)

		public void Delete()
		{
			Delete(null);
		}// end of Delete(...)
		#endregion

		#region Search
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static SubCategory[] Search(string subCatID, string schoolID, string category, int? sortIndex)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].SubCategory_SEARCH";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, new object[] { subCatID, schoolID, category, sortIndex });

			DataSet ds = database.ExecuteDataSet(dbCommand);
			// Naming the first result table lets MapFrom(DataSet) find it by TABLE_NAME.
			ds.Tables[0].TableName = TABLE_NAME;
			return MapFrom(ds);
		}// end of Search(...)

		public static SubCategory[] Search(SubCategory searchObject)
		{
			// Every property of searchObject is passed on as a filter, null ones included.
			return Search(searchObject.SubCatID, searchObject.SchoolID, searchObject.Category, searchObject.SortIndex);
		}// end of Search(...)

		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static SubCategory[] Search()
		{
			// Passes null for all four filters; which rows that matches is decided by the SEARCH
			// procedure.
			return Search(null, null, null, null);
		}// end of Search(...)
		#endregion
	}// end of SubCategory
	#endregion
}
