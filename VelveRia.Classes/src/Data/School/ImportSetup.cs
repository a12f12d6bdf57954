/*
 * Moves import setup rows (a school ID, a table name and a columns string) between objects and
 * ADO.NET data, and runs the select, insert, update, delete and search stored procedures through
 * the default Enterprise Library database. Query results come back as DataSets whose first table
 * is renamed to TABLE_NAME and turned into objects by MapFrom. The instance Update goes the other
 * way: MapTo packs the object into a one-row DataSet, which UpdateDataSet then pushes to the
 * database. Each write has an overload taking a DbTransaction, and passing null runs the command
 * without one.
 */
using System;
using System.Data;
using System.Data.Common;
using System.Collections.Generic;
using Microsoft.Practices.EnterpriseLibrary.Data;
using System.ComponentModel; 

namespace VelveRia.Classes.Data.School
{
	[Serializable]
    [DataObject]
	public class ImportSetup 
	{
        /// <summary>
        /// DataTable name used in both directions; query results are renamed to it so
        /// MapFrom(DataSet) can find them.
        /// </summary>
        private static readonly string TABLE_NAME = "[velveria].[ImportSetup]";

        private string _schoolID = null;
        private string _tableName = null;
        private string _columns = null;

        public string SchoolID {
			get { return _schoolID; }
			set { _schoolID = value; }
		}
		
		public string TableName {
			get { return _tableName; }
			set { _tableName = value; }
		}
		
		public string Columns {
			get { return _columns; }
			set { _columns = value; }
		}

        /// <summary>
        /// Appends a row holding the current property values to the TABLE_NAME table, adding the
        /// table and its three string columns first; null properties become DBNull so they reach
        /// the database as nulls.
        /// </summary>
        protected void MapTo(System.Data.DataSet ds)
        {
            if (ds == null) ds = new System.Data.DataSet();		
			if (ds.Tables[TABLE_NAME] == null) ds.Tables.Add(TABLE_NAME);

			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("TableName", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Columns", typeof(string));
			
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();

			if (SchoolID == null) dr["SchoolID"] = System.DBNull.Value; else dr["SchoolID"] = SchoolID;
			if (TableName == null) dr["TableName"] = System.DBNull.Value; else dr["TableName"] = TableName;
			if (Columns == null) dr["Columns"] = System.DBNull.Value; else dr["Columns"] = Columns;
			ds.Tables[TABLE_NAME].Rows.Add(dr);
        }

        /// <summary>
        /// Copies one row into the properties; DBNull becomes null and any other value goes through
        /// Convert.ToString.
        /// </summary>
        protected void MapFrom(System.Data.DataRow dr)
        {
            SchoolID = (dr["SchoolID"] == System.DBNull.Value ? null : System.Convert.ToString(dr["SchoolID"]));
			TableName = (dr["TableName"] == System.DBNull.Value ? null : System.Convert.ToString(dr["TableName"]));
			Columns = (dr["Columns"] == System.DBNull.Value ? null : System.Convert.ToString(dr["Columns"]));
        }
            	
		/// <summary>
		/// Builds one object per row of the TABLE_NAME table, in row order; a missing DataSet or
		/// table throws, while an empty table gives an empty array.
		/// </summary>
		public static ImportSetup[] MapFrom(DataSet ds) 
        {
			List<ImportSetup> list = new List<ImportSetup>();

            if (ds == null) throw new System.ApplicationException("Cannot map to dataset null.");
            if (ds.Tables[TABLE_NAME] == null) throw new System.ApplicationException("Cannot find table [velveria].[ImportSetup] in DataSet.");
            if (ds.Tables[TABLE_NAME].Rows.Count == 0) return list.ToArray();
            if (ds.Tables[TABLE_NAME].Rows.Count < 1) throw new System.ApplicationException("Table [velveria].[ImportSetup] is empty.");

			foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
				ImportSetup myObject = new ImportSetup();
				myObject.MapFrom(dr);
				list.Add(myObject);
			}
			
			return list.ToArray();
		}
					
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static ImportSetup Get(string schoolID, string tableName) 
        {
            ImportSetup myObject = new ImportSetup();			
			
			// Given parameter values, the stored procedure's parameters are discovered and filled
			// by position, so schoolID and tableName must follow the procedure's parameter order.
			Database db = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].ImportSetup_SELECT";
            DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, schoolID, tableName);

            DataSet ds = db.ExecuteDataSet(dbCommand);
            // An empty result throws instead of returning null; when several rows come back, only
            // the first is used.
            if (ds == null || ds.Tables[0].Rows.Count == 0) throw new System.ApplicationException("Could not get ImportSetup ID:" + schoolID.ToString() + tableName.ToString() + " from Database.");
			
			ds.Tables[0].TableName = TABLE_NAME;
			myObject.MapFrom(ds.Tables[0].Rows[0]);
			return myObject;
		}
							
        /// <summary>
        /// Values are matched to ImportSetup_INSERT's parameters by position; the scalar result is
        /// discarded.
        /// </summary>
        public void Insert(string schoolID, string tableName, string columns, DbTransaction transaction)
        {            
            Database db = DatabaseFactory.CreateDatabase();
                       
            string sqlCommand = "[velveria].ImportSetup_INSERT";
            DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, schoolID, tableName, columns);

			if (transaction == null) 
				db.ExecuteScalar(dbCommand);
			else
				db.ExecuteScalar(dbCommand, transaction);
        }

        [DataObjectMethod(DataObjectMethodType.Insert, true)]
        public void Insert(string schoolID, string tableName, string columns)
		{
			Insert(schoolID,tableName, columns, null);
		}		
		
		public void Insert(DbTransaction transaction)
		{			
			Insert(this.SchoolID,this.TableName, this.Columns, transaction);
		}
		
						
		public void Insert()
		{			
			Insert(null);
		}
		
        /// <summary>
        /// Here parameters are discovered and then set by name; only columns is turned from null
        /// into DBNull, while schoolID and tableName are assigned as given.
        /// </summary>
        public static void Update(string schoolID, string tableName, string columns, DbTransaction transaction)
        {            
            Database db = DatabaseFactory.CreateDatabase();

            string sqlCommand = "[velveria].ImportSetup_UPDATE";
            DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand);
            db.DiscoverParameters(dbCommand);
            
			dbCommand.Parameters["@schoolID"].Value = schoolID;
			dbCommand.Parameters["@tableName"].Value = tableName;
			dbCommand.Parameters["@columns"].Value = (object)columns ?? DBNull.Value;
									
			if (transaction == null)
				db.ExecuteNonQuery(dbCommand);
			else
				db.ExecuteNonQuery(dbCommand, transaction);
        }

        [DataObjectMethod(DataObjectMethodType.Update, true)]
        public static void Update(string schoolID, string tableName, string columns)
		{
			Update(schoolID,tableName, columns, null);
		}

		
		/// <summary>
		/// Goes through the instance Update, so the DataSet path is used rather than setting
		/// parameters directly.
		/// </summary>
		public static void Update(ImportSetup importSetup) 
		{ 			
			importSetup.Update();
		}
		
		public static void Update(ImportSetup importSetup, DbTransaction transaction) 
		{ 			
			importSetup.Update(transaction);
		}
		
		/// <summary>
		/// Runs ImportSetup_UPDATE through a data adapter: each discovered parameter is bound by
		/// SourceColumn to the row built by MapTo, so its value comes from the current properties.
		/// </summary>
		public void Update(DbTransaction transaction)
        {			
			Database db = DatabaseFactory.CreateDatabase();

            string sqlCommand = "[velveria].ImportSetup_UPDATE";
            DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand);
            db.DiscoverParameters(dbCommand);
            
			//make sure the parameters are mapped correctly 
		    dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
		    dbCommand.Parameters["@tableName"].SourceColumn = "TableName";
		    dbCommand.Parameters["@columns"].SourceColumn = "Columns";
			
			//pack into a DataSet
			DataSet ds = new DataSet();
			MapTo(ds);
			
			//mark as changed, so the Update will run..
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();
						
			if (transaction == null)
				db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);			
			else				
				db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
        }		
        
		public void Update()
        {
			Update((DbTransaction)null);		
        }
       		
        /// <summary>
        /// Deletes by school ID and table name, passed to ImportSetup_DELETE by position.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Delete, false)]
        public static void Delete(string schoolID, string tableName, DbTransaction transaction)
        {            
            Database db = DatabaseFactory.CreateDatabase();

            string sqlCommand = "[velveria].ImportSetup_DELETE";
            DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, schoolID, tableName);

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
        public static void Delete(string schoolID, string tableName)
		{
			Delete(schoolID, tableName, null);
		}		
		
		/// <summary>
		/// Deletes the row keyed by this object's SchoolID and TableName; Columns plays no part.
		/// </summary>
		public void Delete(DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();

            string sqlCommand = "[velveria].ImportSetup_DELETE";
            DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, this.SchoolID, this.TableName);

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
		/// Passes all three values by position to ImportSetup_SEARCH and maps every returned row;
		/// no rows gives an empty array.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static ImportSetup[] Search(string schoolID,string tableName,string columns)
		{			
			Database db = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].ImportSetup_SEARCH";
            DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, schoolID,tableName,columns);
			
			DataSet ds = db.ExecuteDataSet(dbCommand);			
			ds.Tables[0].TableName = TABLE_NAME;
						
			return MapFrom(ds);				
		}

		public static ImportSetup[] Search(ImportSetup searchObject) 
		{ 	
			return Search(searchObject.SchoolID,searchObject.TableName,searchObject.Columns); 
		}
		
		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static ImportSetup[] Search() 
		{ 	
			return Search(null,null,null); 
		}		
	}
}
