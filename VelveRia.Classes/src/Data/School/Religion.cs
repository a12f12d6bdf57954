/*
 * Maps rows of a religion lookup table to objects and back, and runs get, search, insert, update
 * and delete through stored procedures using the Enterprise Library Data block. Reads run
 * ExecuteDataSet, rename the first result table to the table-name constant, and map each row
 * through the row-level MapFrom, which turns DBNull into null. Writes mostly pass values to a
 * stored procedure, while the instance Update builds a one-row DataSet with MapTo and sends it
 * through UpdateDataSet. Every operation creates its own Database from the default configuration,
 * and a non-null DbTransaction routes the command onto that transaction. Instance Insert sets Id
 * from the returned scalar, and instance Delete clears it.
 */
using System;
using System.Data;
using System.Data.Common;
using System.ComponentModel;
using System.Collections.Generic;
using Microsoft.Practices.EnterpriseLibrary.Data;


namespace VelveRia.Classes.Data.School
{
    /// <summary>
    /// DataObject, together with the DataObjectMethod attributes below, lets design-time data
    /// source tools such as ObjectDataSource list this class and pick the methods flagged true as
    /// the defaults for each operation.
    /// </summary>
    [Serializable]
    [DataObject]
    public class Religion
    {
        /// <summary>
        /// The DataSet table name that MapTo writes to and that reads assign to the first result
        /// table, so that MapFrom(DataSet) and UpdateDataSet can find the rows by it.
        /// </summary>
        private static readonly string TABLE_NAME = "[velveria].[Religion]";

        
        /// <summary>
        /// Null until Insert sets it from the database, and reset to null by the instance Delete.
        /// </summary>
        private int? _id;
        public int? Id
        {
            get { return _id; }
            set { _id = value; }
        }

        /// <summary>
        /// Backs ReligionProperty, because a C# member cannot share the name of its enclosing class
        /// Religion.
        /// </summary>
        private string _religion;
        public string ReligionProperty
        {
            get { return _religion; }
            set { _religion = value; }
        }

        private int? _sortOrder;
        public int? SortOrder
        {
            get { return _sortOrder; }
            set { _sortOrder = value; }
        }

        /// <summary>
        /// The column names ID, Religion and sortOrder must match the SourceColumn values set in
        /// Update(DbTransaction). Replacing a null ds only changes the local variable, so a caller
        /// must pass a DataSet to receive the row.
        /// </summary>
        protected void MapTo(DataSet ds)
        {
            if (ds == null) ds = new DataSet();
            if (ds.Tables[TABLE_NAME]==null) ds.Tables.Add(TABLE_NAME);
            ds.Tables[TABLE_NAME].Columns.Add("ID", typeof(int));
            ds.Tables[TABLE_NAME].Columns.Add("Religion", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("sortOrder", typeof(int));
            DataRow dr = ds.Tables[TABLE_NAME].NewRow();
            if (Id==null) dr["ID"] = DBNull.Value;else dr["ID"]=Id;
            if (ReligionProperty==null) dr["Religion"] = DBNull.Value;else dr["Religion"]=ReligionProperty;
            if (SortOrder==null) dr["sortOrder"] = DBNull.Value;else dr["sortOrder"]=SortOrder;
            ds.Tables[TABLE_NAME].Rows.Add(dr);
        }

        /// <summary>
        /// Convert.ToInt32 accepts any numeric type the provider returns, so a long or short column
        /// still maps to int? here.
        /// </summary>
        protected void MapFrom(DataRow dr)
        {
                        if (dr["ID"] == DBNull.Value) Id = null; else Id = Convert.ToInt32(dr["ID"]);
            if (dr["Religion"] == DBNull.Value) ReligionProperty = null; else ReligionProperty = Convert.ToString(dr["Religion"]);
            if (dr["sortOrder"] == DBNull.Value) SortOrder = null; else SortOrder = Convert.ToInt32(dr["sortOrder"]);
        }

        /// <summary>
        /// Returns an empty array when the table has no rows; otherwise it returns one Religion per
        /// row, in row order. A null ds throws ApplicationException.
        /// </summary>
        public static Religion[] MapFrom(DataSet ds)
        {
            List<Religion> res=new List<Religion>();
            if (ds == null) throw new ApplicationException("Cannot map to dataset null.");
            if (ds.Tables[TABLE_NAME].Rows.Count==0) return res.ToArray();
            if (ds.Tables[TABLE_NAME] == null) throw new ApplicationException("Cannot find table [velveria].[Religion] in DataSet.");
            if(ds.Tables[TABLE_NAME].Rows.Count<1) throw new ApplicationException("Table [velveria].[Religion] is empty.");
            foreach (DataRow row in ds.Tables[TABLE_NAME].Rows)
            {
                Religion dataObject = new Religion();
                dataObject.MapFrom(row);
                res.Add(dataObject);
            }
            return res.ToArray();
        }

        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static Religion Get(int id)
        {
                        Religion dataObject = new Religion();
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].Religion_SELECT";
            // When values are passed to GetStoredProcCommand, the procedure's parameters are
            // discovered and the values are assigned in order, so id fills the first parameter.
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand,id);
            DataSet ds = database.ExecuteDataSet(dbCommand);
            // A missing row throws; when several rows come back, only the first one is mapped.
            if (ds==null || ds.Tables[0].Rows.Count == 0) throw new ApplicationException("Could not get Religion ID:" + id.ToString() + " from Database.");
            ds.Tables[0].TableName = TABLE_NAME;
            dataObject.MapFrom(ds.Tables[0].Rows[0]);
            return dataObject;
        }

        /// <summary>
        /// The values are positional, so religion and sortOrder must follow the procedure's
        /// parameter order. Only Id changes on this object. ExecuteScalar gives null for an empty
        /// result, and Convert.ToInt32(null) yields 0, while a DBNull result throws
        /// InvalidCastException.
        /// </summary>
        public void Insert(string religion, int? sortOrder, DbTransaction transaction)
        {
            
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].Religion_INSERT";
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, religion, sortOrder);

            if (transaction == null)
                Id = Convert.ToInt32(database.ExecuteScalar(dbCommand));
            else
                Id = Convert.ToInt32(database.ExecuteScalar(dbCommand,transaction));
        }
		         
        [DataObjectMethod(DataObjectMethodType.Insert, true)]
        public void Insert(string religion, int? sortOrder)
        {
            Insert(religion, sortOrder, null);
        }
         
        /// <summary>
        /// Inserts the values currently held in ReligionProperty and SortOrder.
        /// </summary>
        public void Insert(DbTransaction transaction)
        {
            Insert(
                ReligionProperty, 
                SortOrder, 
                transaction);
        }
         
        public void Insert()
        {
            Insert(null);
        }

        public static void Update(int? id, string religion, int? sortOrder, DbTransaction transaction)
        {
            
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].Religion_UPDATE";
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
            database.DiscoverParameters(dbCommand);
            dbCommand.Parameters["@id"].Value = id;
            dbCommand.Parameters["@religion"].Value = (object)religion ?? DBNull.Value;
            dbCommand.Parameters["@sortOrder"].Value = (object)sortOrder ?? DBNull.Value;
            if (transaction == null)
                database.ExecuteNonQuery(dbCommand);
            else
                database.ExecuteNonQuery(dbCommand, transaction);
        }

        [DataObjectMethod(DataObjectMethodType.Update, true)]
        public static void Update(int? id, string religion, int? sortOrder)
        {
            Update(id, religion, sortOrder, null);
        }

        public static void Update(Religion religion)
        {
            religion.Update();
        }

        public static void Update(Religion religion, DbTransaction transaction)
        {
            religion.Update(transaction);
        }

		/// <summary>
		/// AcceptChanges turns the new row from Added to Unchanged, and SetModified works only on
		/// an Unchanged row. Together they make the adapter send the row through the update
		/// command. Left as Added, the row would be sent to the insert command, which is null here.
		/// </summary>
		public void Update(DbTransaction transaction)
        {
            
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].Religion_UPDATE";
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
            database.DiscoverParameters(dbCommand);
			// SourceColumn tells the adapter which DataSet column fills each parameter.
			dbCommand.Parameters["@id"].SourceColumn = "ID";
            dbCommand.Parameters["@religion"].SourceColumn = "Religion";
            dbCommand.Parameters["@sortOrder"].SourceColumn = "sortOrder";

            DataSet ds = new DataSet();
            MapTo(ds);
            ds.AcceptChanges();
            ds.Tables[0].Rows[0].SetModified();
            if (transaction == null)
                database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
            else
                database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
        }
         
        public void Update()
        {
            Update((DbTransaction)null);
        }

        /// <summary>
        /// Passes id positionally to the delete procedure.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Delete, false)]
        public static void Delete(int? id, DbTransaction transaction)
        {
       		Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].Religion_DELETE";
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand,id);
            if (transaction!=null)
            {
               database.ExecuteNonQuery(dbCommand, transaction);
            }
            else
            {
                database.ExecuteNonQuery(dbCommand);
            }
        }
         
        [DataObjectMethod(DataObjectMethodType.Delete, true)]
        public static void Delete(int? id)
        {
            Delete(id, null);
        }

        /// <summary>
        /// Deletes by the current Id.
        /// </summary>
        public void Delete(DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].Religion_DELETE";
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand , Id);
            if (transaction != null)
            {
                database.ExecuteNonQuery(dbCommand, transaction);
            }
            else
            {
                database.ExecuteNonQuery(dbCommand);
            }
            // Reached only if the command did not throw, so a failed delete leaves Id set.
            Id = null;
        }
        
		public void Delete()
        {
            Delete((DbTransaction)null);
        }

        /// <summary>
        /// The procedure decides how null arguments act as filters. The first table is renamed so
        /// that MapFrom(DataSet) can find it by TABLE_NAME.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static Religion[] Search(int? id, string religion, int? sortOrder)
        {
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].Religion_SEARCH";
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, id, religion, sortOrder);
            DataSet ds = database.ExecuteDataSet(dbCommand);
            ds.Tables[0].TableName = TABLE_NAME;
            return MapFrom(ds);
        }

        /// <summary>
        /// searchObject must not be null. Its three properties become the search arguments.
        /// </summary>
        public static Religion[] Search(Religion searchObject)
        {
            return Search(searchObject.Id, searchObject.ReligionProperty, searchObject.SortOrder);
        }

        /// <summary>
        /// The default select for data source tools. It passes null for every argument.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, true)]
        public static Religion[] Search()
        {
            return Search(null, null, null);
        }
   }
}
