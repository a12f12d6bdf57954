/*
 * Maps reciept-template records between this object's properties and the
 * [velveria].[RecieptTemplates] table, using stored procedures run through the Enterprise Library
 * Database that DatabaseFactory.CreateDatabase returns. Get and Search run a procedure into a
 * DataSet and hand its rows to MapFrom, which turns DBNull into null properties. Insert, Delete
 * and the static Update pass values straight to the procedure. The instance Update instead builds
 * a one-row DataSet with MapTo and lets UpdateDataSet bind its parameters to the columns. Every
 * write overload that takes a DbTransaction runs inside it when one is given, and the overloads
 * without one pass null.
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
	/// The DataObject attribute and the DataObjectMethod attributes below let
	/// ObjectDataSource-style designers list this type as a data source and pick default Select,
	/// Insert, Update and Delete methods.
	/// </summary>
	[Serializable()]
	[DataObject()]
	public class RecieptTemplates 
	{ 
		/// <summary>
		/// Backing fields for the properties. A null reference, or a null ForFees, is written as
		/// DBNull and read back from DBNull as null, so null means the column holds no value.
		/// </summary>
		private string _id;		private string _name;		private string _path;		private string _itemizedPath;		private byte[] _previewPic;		private byte[] _itemizePreviewdPic;		private string _contentType;		private string _itemizedContentType;		private string _dimension;		private string _notes;		private bool? _forFees;		
		
		public string Id { 
			get { return _id; }
			set { _id = value; }
		}		
		public string Name { 
			get { return _name; }
			set { _name = value; }
		}		
		public string Path { 
			get { return _path; }
			set { _path = value; }
		}		
		public string ItemizedPath { 
			get { return _itemizedPath; }
			set { _itemizedPath = value; }
		}		
		public byte[] PreviewPic { 
			get { return _previewPic; }
			set { _previewPic = value; }
		}		
		public byte[] ItemizePreviewdPic { 
			get { return _itemizePreviewdPic; }
			set { _itemizePreviewdPic = value; }
		}		
		public string ContentType { 
			get { return _contentType; }
			set { _contentType = value; }
		}		
		public string ItemizedContentType { 
			get { return _itemizedContentType; }
			set { _itemizedContentType = value; }
		}		
		public string Dimension { 
			get { return _dimension; }
			set { _dimension = value; }
		}		
		public string Notes { 
			get { return _notes; }
			set { _notes = value; }
		}		
		public bool? ForFees { 
			get { return _forFees; }
			set { _forFees = value; }
		}		
		/// <summary>
		/// Used as the DataTable name in DataSets built or renamed here and as the source table
		/// passed to UpdateDataSet, so all of these must agree.
		/// </summary>
		static readonly string TABLE_NAME = "[velveria].[RecieptTemplates]";
		
		/// <summary>
		/// Adds eleven typed columns and one row holding the current property values, with null
		/// properties stored as DBNull. The column names must match the SourceColumn names set in
		/// Update(DbTransaction), including the lowercase "notes". Columns are added without
		/// checking, so it expects a fresh DataSet like the one Update passes in.
		/// </summary>
		protected void MapTo(DataSet ds) 
		{ 
			if (ds == null) ds = new DataSet(); 
			if (ds.Tables["TABLE_NAME"] == null) ds.Tables.Add(TABLE_NAME); 
			
			ds.Tables[TABLE_NAME].Columns.Add("ID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Name", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Path", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("ItemizedPath", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("PreviewPic", typeof(byte[]));
			ds.Tables[TABLE_NAME].Columns.Add("ItemizePreviewdPic", typeof(byte[]));
			ds.Tables[TABLE_NAME].Columns.Add("ContentType", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("ItemizedContentType", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Dimension", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("notes", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("ForFees", typeof(bool));
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
			// ForFees is bool? while the column is typed bool. A non-null value is stored as a
			// boxed bool, and null becomes DBNull.
			if (Id == null) dr["ID"] = DBNull.Value; else dr["ID"] = Id;			if (Name == null) dr["Name"] = DBNull.Value; else dr["Name"] = Name;			if (Path == null) dr["Path"] = DBNull.Value; else dr["Path"] = Path;			if (ItemizedPath == null) dr["ItemizedPath"] = DBNull.Value; else dr["ItemizedPath"] = ItemizedPath;			if (PreviewPic == null) dr["PreviewPic"] = DBNull.Value; else dr["PreviewPic"] = PreviewPic;			if (ItemizePreviewdPic == null) dr["ItemizePreviewdPic"] = DBNull.Value; else dr["ItemizePreviewdPic"] = ItemizePreviewdPic;			if (ContentType == null) dr["ContentType"] = DBNull.Value; else dr["ContentType"] = ContentType;			if (ItemizedContentType == null) dr["ItemizedContentType"] = DBNull.Value; else dr["ItemizedContentType"] = ItemizedContentType;			if (Dimension == null) dr["Dimension"] = DBNull.Value; else dr["Dimension"] = Dimension;			if (Notes == null) dr["notes"] = DBNull.Value; else dr["notes"] = Notes;			if (ForFees == null) dr["ForFees"] = DBNull.Value; else dr["ForFees"] = ForFees;			ds.Tables[TABLE_NAME].Rows.Add(dr); 
		} 
		
		/// <summary>
		/// Reads each column by name, so the row must carry all eleven columns or the indexer
		/// throws. Strings go through Convert.ToString, and ForFees goes through Convert.ToBoolean,
		/// which also accepts values like 1 or "True". The binary columns are cast directly, so a
		/// non-byte[] value throws InvalidCastException.
		/// </summary>
		protected void MapFrom(DataRow dr) 
		{ 
			if (dr["ID"] == DBNull.Value) Id = null; else Id = Convert.ToString(dr["ID"]);			if (dr["Name"] == DBNull.Value) Name = null; else Name = Convert.ToString(dr["Name"]);			if (dr["Path"] == DBNull.Value) Path = null; else Path = Convert.ToString(dr["Path"]);			if (dr["ItemizedPath"] == DBNull.Value) ItemizedPath = null; else ItemizedPath = Convert.ToString(dr["ItemizedPath"]);			if (dr["PreviewPic"] == DBNull.Value) PreviewPic = null; else PreviewPic = (byte[])dr["PreviewPic"];			if (dr["ItemizePreviewdPic"] == DBNull.Value) ItemizePreviewdPic = null; else ItemizePreviewdPic = (byte[])dr["ItemizePreviewdPic"];			if (dr["ContentType"] == DBNull.Value) ContentType = null; else ContentType = Convert.ToString(dr["ContentType"]);			if (dr["ItemizedContentType"] == DBNull.Value) ItemizedContentType = null; else ItemizedContentType = Convert.ToString(dr["ItemizedContentType"]);			if (dr["Dimension"] == DBNull.Value) Dimension = null; else Dimension = Convert.ToString(dr["Dimension"]);			if (dr["notes"] == DBNull.Value) Notes = null; else Notes = Convert.ToString(dr["notes"]);			if (dr["ForFees"] == DBNull.Value) ForFees = null; else ForFees = Convert.ToBoolean(dr["ForFees"]); 
		} 
		
		/// <summary>
		/// Returns one object per row, in row order. A table with no rows yields an empty array,
		/// and a null DataSet throws ApplicationException.
		/// </summary>
		public static RecieptTemplates[] MapFrom(DataSet ds) 
		{ 
			List<RecieptTemplates> list = new List<RecieptTemplates>(); 
			
			if (ds == null) throw new ApplicationException("Cannot map to dataset null."); 
			if (ds.Tables[TABLE_NAME].Rows.Count == 0) return list.ToArray(); 
			if (ds.Tables[TABLE_NAME] == null) throw new ApplicationException("Cannot find table [velveria].[RecieptTemplates] in DataSet."); 
			if (ds.Tables[TABLE_NAME].Rows.Count < 1) throw new ApplicationException("Table [velveria].[RecieptTemplates] is empty."); 
			
			// Each row fills its own new instance, so the returned objects share no state.
			foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows) 
			{ 
				RecieptTemplates oRecieptTemplates = new RecieptTemplates(); 
				oRecieptTemplates.MapFrom(dr); 
				list.Add(oRecieptTemplates);
			} return list.ToArray(); 
		} 
		
		
		/// <summary>
		/// Passes id as the procedure's only value. Parameters given as a value array are
		/// discovered and filled by position. An empty first result table throws
		/// ApplicationException, and when several rows come back only the first is mapped.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static RecieptTemplates Get(string id) 
		{ 
			DataSet ds; 
			Database database = DatabaseFactory.CreateDatabase(); 
			string sqlCommand = "[velveria].RecieptTemplates_SELECT"; 
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, new object [] {id}); 
			ds = database.ExecuteDataSet(dbCommand); 
			if (ds == null || ds.Tables[0].Rows.Count == 0) throw new ApplicationException("Could not get RecieptTemplates ID:" + id.ToString() + " from Database.");  
			
			// Only the first result table is read, and its rows are mapped directly; the rename
			// keeps the table name consistent with TABLE_NAME.
			ds.Tables[0].TableName = TABLE_NAME; 
			
			RecieptTemplates oRecieptTemplates = new RecieptTemplates(); 
			oRecieptTemplates.MapFrom(ds.Tables[0].Rows[0]); 
			return oRecieptTemplates; 
		} 
		
		/// <summary>
		/// Values are assigned to RecieptTemplates_INSERT's parameters by position, so the array
		/// order (id, name, path, … forFees) must follow the procedure's parameter order.
		/// ExecuteScalar's result is discarded.
		/// </summary>
		public void Insert(string id, string name, string path, string itemizedPath, byte[] previewPic, byte[] itemizePreviewdPic, string contentType, string itemizedContentType, string dimension, string notes, bool? forFees, DbTransaction transaction) 
		{ 
			Database database = DatabaseFactory.CreateDatabase(); 
			string sqlCommand; 
			DbCommand dbCommand; 
			sqlCommand = "[velveria].RecieptTemplates_INSERT"; 
			dbCommand = database.GetStoredProcCommand(sqlCommand, new object [] {id, name, path, itemizedPath, previewPic, itemizePreviewdPic, contentType, itemizedContentType, dimension, notes, forFees}); 
			// With a transaction the command runs on that transaction's connection, so the insert
			// commits or rolls back with it.
			if (transaction == null) database.ExecuteScalar(dbCommand); 
			else database.ExecuteScalar(dbCommand, transaction); 
		} 
		
		/// <summary>
		/// Default designer insert method; runs outside any transaction.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string id, string name, string path, string itemizedPath, byte[] previewPic, byte[] itemizePreviewdPic, string contentType, string itemizedContentType, string dimension, string notes, bool? forFees) 
		{ 
			Insert(id, name, path, itemizedPath, previewPic, itemizePreviewdPic, contentType, itemizedContentType, dimension, notes, forFees, null); 
		} 
		
		/// <summary>
		/// Sends this object's current property values.
		/// </summary>
		public void Insert(DbTransaction transaction) 
		{ 
			Insert(Id, Name, Path, ItemizedPath, PreviewPic, ItemizePreviewdPic, ContentType, ItemizedContentType, Dimension, Notes, ForFees, transaction); 
		} 
		
		public void Insert() 
		{ 
			Insert(null); 
		} 
		
		public static void Update(string id, string name, string path, string itemizedPath, byte[] previewPic, byte[] itemizePreviewdPic, string contentType, string itemizedContentType, string dimension, string notes, bool? forFees, DbTransaction transaction) 
		{ 
			Database database = DatabaseFactory.CreateDatabase(); 
			string sqlCommand; 
			DbCommand dbCommand; 
			sqlCommand = "[velveria].RecieptTemplates_UPDATE"; 
			dbCommand = database.GetStoredProcCommand(sqlCommand); 
			database.DiscoverParameters(dbCommand); 
			// The (object) cast lets ?? mix each type with DBNull. A null bool? boxes to null and
			// so also becomes DBNull. ADO.NET treats a null parameter Value as unset rather than
			// as SQL NULL, hence the conversion for every value except id, which is assigned as
			// given.
			dbCommand.Parameters["@id"].Value = id; 			dbCommand.Parameters["@name"].Value = (object)name ?? DBNull.Value; 			dbCommand.Parameters["@path"].Value = (object)path ?? DBNull.Value; 			dbCommand.Parameters["@itemizedPath"].Value = (object)itemizedPath ?? DBNull.Value; 			dbCommand.Parameters["@previewPic"].Value = (object)previewPic ?? DBNull.Value; 			dbCommand.Parameters["@itemizePreviewdPic"].Value = (object)itemizePreviewdPic ?? DBNull.Value; 			dbCommand.Parameters["@contentType"].Value = (object)contentType ?? DBNull.Value; 			dbCommand.Parameters["@itemizedContentType"].Value = (object)itemizedContentType ?? DBNull.Value; 			dbCommand.Parameters["@dimension"].Value = (object)dimension ?? DBNull.Value; 			dbCommand.Parameters["@notes"].Value = (object)notes ?? DBNull.Value; 			dbCommand.Parameters["@forFees"].Value = (object)forFees ?? DBNull.Value; 			
			if (transaction == null) database.ExecuteNonQuery(dbCommand); 
			else database.ExecuteNonQuery(dbCommand, transaction); 
		} 
		
		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string id, string name, string path, string itemizedPath, byte[] previewPic, byte[] itemizePreviewdPic, string contentType, string itemizedContentType, string dimension, string notes, bool? forFees) 
		{ 
			Update(id, name, path, itemizedPath, previewPic, itemizePreviewdPic, contentType, itemizedContentType, dimension, notes, forFees, null); 
		} 
		
		/// <summary>
		/// Delegates to the instance Update of the given object; a null argument throws
		/// NullReferenceException.
		/// </summary>
		public static void Update(RecieptTemplates recieptTemplates) 
		{ 
			recieptTemplates.Update(); 
		} 
		
		/// <summary>
		/// Same as above, but runs inside the given transaction when it is not null.
		/// </summary>
		public static void Update(RecieptTemplates recieptTemplates, DbTransaction transaction) 
		{ 
			recieptTemplates.Update(transaction); 
		} 
		
		/// <summary>
		/// Instead of assigning values, binds each discovered parameter to a column through
		/// SourceColumn. UpdateDataSet then reads the values from the one row that MapTo builds,
		/// using the command as the update command.
		/// </summary>
		public void Update(DbTransaction transaction) 
		{ 
			Database database = DatabaseFactory.CreateDatabase(); 
			string sqlCommand; 
			DbCommand dbCommand; 
			sqlCommand = "[velveria].RecieptTemplates_UPDATE"; 
			dbCommand = database.GetStoredProcCommand(sqlCommand); 
			database.DiscoverParameters(dbCommand); 
			dbCommand.Parameters["@id"].SourceColumn = "ID"; 			dbCommand.Parameters["@name"].SourceColumn = "Name"; 			dbCommand.Parameters["@path"].SourceColumn = "Path"; 			dbCommand.Parameters["@itemizedPath"].SourceColumn = "ItemizedPath"; 			dbCommand.Parameters["@previewPic"].SourceColumn = "PreviewPic"; 			dbCommand.Parameters["@itemizePreviewdPic"].SourceColumn = "ItemizePreviewdPic"; 			dbCommand.Parameters["@contentType"].SourceColumn = "ContentType"; 			dbCommand.Parameters["@itemizedContentType"].SourceColumn = "ItemizedContentType"; 			dbCommand.Parameters["@dimension"].SourceColumn = "Dimension"; 			dbCommand.Parameters["@notes"].SourceColumn = "notes"; 			dbCommand.Parameters["@forFees"].SourceColumn = "ForFees"; 			DataSet ds = new DataSet();  
			MapTo(ds); 
			// AcceptChanges turns the newly added row from Added to Unchanged, and SetModified,
			// which only works on Unchanged rows, then marks it Modified. Otherwise the row would
			// stay Added, and UpdateDataSet would look for the insert command, passed as null
			// here.
			ds.AcceptChanges(); 
			ds.Tables[0].Rows[0].SetModified(); 
			// The insert and delete commands are null, which is fine because the only row is
			// Modified. The transaction overload takes the transaction in place of an
			// UpdateBehavior.
			if (transaction == null) database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard); 
			else database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction); 
		} 
		
		public void Update() 
		{ 
			this.Update(null); 
		} 
		
		/// <summary>
		/// id is the procedure's only value and is assigned by position.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string id, DbTransaction transaction) 
		{ 
			Database database = DatabaseFactory.CreateDatabase(); 
			string sqlCommand; 
			DbCommand dbCommand; 
			sqlCommand = "[velveria].RecieptTemplates_DELETE"; 
			dbCommand = database.GetStoredProcCommand(sqlCommand, new object [] {id}); 
			if (transaction != null) { 
				database.ExecuteNonQuery(dbCommand, transaction); 
			} else { 
				database.ExecuteNonQuery(dbCommand); 
			} 
		} 
		
		[DataObjectMethod(DataObjectMethodType.Delete, true)]
		public static void Delete(string id) 
		{ 
			Delete(id, null); 
		} 
		
		/// <summary>
		/// Deletes by this object's current Id; the other properties are ignored.
		/// </summary>
		public void Delete(DbTransaction transaction) 
		{ 
			Database database = DatabaseFactory.CreateDatabase(); 
			string sqlCommand; 
			DbCommand dbCommand; 
			sqlCommand = "[velveria].RecieptTemplates_DELETE"; 
			dbCommand = database.GetStoredProcCommand(sqlCommand, new object [] {Id}); 
			if (transaction != null) { 
				database.ExecuteNonQuery(dbCommand, transaction); 
			} else { 
				database.ExecuteNonQuery(dbCommand); 
			} 
		} 
		
		public void Delete() 
		{ 
			this.Delete(null); 
		} 
		
		/// <summary>
		/// Passes all eleven criteria to RecieptTemplates_SEARCH by position; how null criteria
		/// filter is up to the procedure.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static RecieptTemplates[] Search(string id, string name, string path, string itemizedPath, byte[] previewPic, byte[] itemizePreviewdPic, string contentType, string itemizedContentType, string dimension, string notes, bool? forFees) 
		{ 
			DataSet ds; 
			Database database = DatabaseFactory.CreateDatabase(); 
			string sqlCommand = "[velveria].RecieptTemplates_SEARCH"; 
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, new object [] {id, name, path, itemizedPath, previewPic, itemizePreviewdPic, contentType, itemizedContentType, dimension, notes, forFees}); 
			ds = database.ExecuteDataSet(dbCommand); 
			// MapFrom(DataSet) looks the table up by TABLE_NAME, so without this rename its lookup
			// would fail.
			ds.Tables[0].TableName = TABLE_NAME; 
			return MapFrom(ds); 
		} 
		
		/// <summary>
		/// Search by example: copies each property of searchObject as a criterion. A null
		/// searchObject throws NullReferenceException.
		/// </summary>
		public static RecieptTemplates[] Search(RecieptTemplates searchObject) 
		{ 
			return Search(searchObject.Id, searchObject.Name, searchObject.Path, searchObject.ItemizedPath, searchObject.PreviewPic, searchObject.ItemizePreviewdPic, searchObject.ContentType, searchObject.ItemizedContentType, searchObject.Dimension, searchObject.Notes, searchObject.ForFees); 
		} 
		
		/// <summary>
		/// Default designer select method; every criterion is null.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static RecieptTemplates[] Search() 
		{ 
			return Search(null, null, null, null, null, null, null, null, null, null, null); 
		} 
		
		/// <summary>
		/// Leaves every field null. Get and MapFrom(DataSet) create instances through it before
		/// filling them.
		/// </summary>
		public RecieptTemplates() 
		{ 
		} 
	} 
} 
