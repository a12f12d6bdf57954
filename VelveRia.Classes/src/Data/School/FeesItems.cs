/*
 * Maps rows of the FeesItems table to objects and back, and runs the table's select, insert,
 * update, delete and search stored procedures through Enterprise Library's Database. Reads go from
 * a stored procedure into a DataSet, whose first table is renamed to TABLE_NAME, and then through
 * MapFrom(DataRow) into one instance per row. The instance Update builds a one-row DataSet with
 * MapTo and sends it through a data adapter, binding the procedure's parameters to columns by
 * name. Other writes pass values straight to the procedure. A record is addressed by the pair
 * FeesItemID and SchoolID.
 */
using System;
using System.Data;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
    /// <summary>
    /// [velveria].FeesItems
    /// </summary>
    [Serializable]
    [System.ComponentModel.DataObject]
    public class FeesItems
    {
        /// <summary>
        /// Table name used inside DataSets; Get and Search rename the result table to it so
        /// MapFrom(DataSet) and UpdateDataSet can find the table by this name.
        /// </summary>
        private static readonly string TABLE_NAME = "[velveria].[FeesItems]";

        private string _feesItemID;/// <summary>
        /// 费用项目标识
        /// </summary>
        public string FeesItemID
        {
            get
            {
                return _feesItemID;
            }
            set
            {
                _feesItemID = value;
            }
        }        private string _schoolID;/// <summary>
        /// 学校唯一标识
        /// </summary>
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
        }        private string _itemName;/// <summary>
        /// 项目名称
        /// </summary>
        public string ItemName
        {
            get
            {
                return _itemName;
            }
            set
            {
                _itemName = value;
            }
        }        private string _descr;/// <summary>
        /// 描述信息
        /// </summary>
        public string Descr
        {
            get
            {
                return _descr;
            }
            set
            {
                _descr = value;
            }
        }        private string _priority;/// <summary>
        /// 优先级,越小越优先,0永远优先
        /// </summary>
        public string Priority
        {
            get
            {
                return _priority;
            }
            set
            {
                _priority = value;
            }
        }

        /// <summary>
        /// 把对象的属性映射到传入的数据集
        /// </summary>
        /// <param name="ds">目标数据集，为null则创建新的数据集</param>
        protected void MapTo(DataSet ds)
        {
            // Builds exactly one row from the current property values; the column names added
            // below must equal the SourceColumn names set in Update(DbTransaction).
            DataRow dr;
            if (ds == null)
                ds = new DataSet();
            if (ds.Tables["TABLE_NAME"] == null)
            {
                ds.Tables.Add(TABLE_NAME);
            }

            // Columns.Add throws if a column of the same name already exists, so this expects a
            // table without these columns; Update always passes a brand-new DataSet.
            ds.Tables[TABLE_NAME].Columns.Add("FeesItemID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("ItemName", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("Descr", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("Priority", typeof(string));

            dr = ds.Tables[TABLE_NAME].NewRow();
            // A null property is stored as DBNull so the value reaches the database as SQL NULL,
            // not as an empty string.
            if(FeesItemID == null)
                dr["FeesItemID"] = DBNull.Value;
            else
                dr["FeesItemID"] = FeesItemID;
            if(SchoolID == null)
                dr["SchoolID"] = DBNull.Value;
            else
                dr["SchoolID"] = SchoolID;
            if(ItemName == null)
                dr["ItemName"] = DBNull.Value;
            else
                dr["ItemName"] = ItemName;
            if(Descr == null)
                dr["Descr"] = DBNull.Value;
            else
                dr["Descr"] = Descr;
            if(Priority == null)
                dr["Priority"] = DBNull.Value;
            else
                dr["Priority"] = Priority;
            ds.Tables[TABLE_NAME].Rows.Add(dr);
        }

        /// <summary>
        /// 把传入的数据行映射到类属性
        /// </summary>
        /// <param name="dr">数据行</param>
        protected void MapFrom(DataRow dr)
        {
            // FeesItemID
            if(dr["FeesItemID"] == DBNull.Value)
            {
                // A DBNull column comes back as a null property, undoing the null-to-DBNull step
                // in MapTo.
                string FeesItemIDDefault = null;
                FeesItemID = FeesItemIDDefault;
            }
            else
                FeesItemID = Convert.ToString(dr["FeesItemID"]);
            // SchoolID
            if(dr["SchoolID"] == DBNull.Value)
            {
                string SchoolIDDefault = null;
                SchoolID = SchoolIDDefault;
            }
            else
                SchoolID = Convert.ToString(dr["SchoolID"]);
            // ItemName
            if(dr["ItemName"] == DBNull.Value)
            {
                string ItemNameDefault = null;
                ItemName = ItemNameDefault;
            }
            else
                ItemName = Convert.ToString(dr["ItemName"]);
            // Descr
            if(dr["Descr"] == DBNull.Value)
            {
                string DescrDefault = null;
                Descr = DescrDefault;
            }
            else
                Descr = Convert.ToString(dr["Descr"]);
            // Priority
            if(dr["Priority"] == DBNull.Value)
            {
                string PriorityDefault = null;
                Priority = PriorityDefault;
            }
            else
                Priority = Convert.ToString(dr["Priority"]);
        }

        /// <summary>
        /// 把DataSet映射到对象实例数组
        /// </summary>
        public static FeesItems[] MapFrom(DataSet ds)
        {
            // Builds one new instance per row, in the table's row order, and returns them as an
            // array.
            System.Collections.Generic.List<FeesItems> ret = new System.Collections.Generic.List<FeesItems>();
            if (ds == null)
                throw (new System.ApplicationException("Cannot map to dataset null."));
            if(ds.Tables[TABLE_NAME].Rows.Count == 0)
                return ret.ToArray();
            if (ds.Tables[TABLE_NAME] == null)
                throw (new System.ApplicationException("Cannot find table [velveria].[FeesItems] in DataSet."));
            if (ds.Tables[TABLE_NAME].Rows.Count < 1)
                throw (new System.ApplicationException("Table [velveria].[FeesItems] is empty."));

            foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
            {
                // Each row gets a fresh object, so no values carry over from one row to the next.
                FeesItems instance = new FeesItems();
                instance.MapFrom(dr);
                ret.Add(instance);
            }
            return ret.ToArray();
        }

        /// <summary>
        /// 获取FeesItems
        /// </summary>
        [System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Select, false)]
        public static FeesItems Get(string FeesItemID,string SchoolID)
        {
            DataSet ds;
            // Creates the default database from the application's Enterprise Library
            // configuration; each method here makes its own.
            Database database = DatabaseFactory.CreateDatabase();
            String SPName = "[velveria].FeesItems_SELECT";
            // The values are matched to the procedure's parameters by position, so their order
            // must follow the procedure's parameter list.
            System.Data.Common.DbCommand dbCommand = database.GetStoredProcCommand(SPName,FeesItemID,SchoolID);

            ds = database.ExecuteDataSet(dbCommand);
            // No matching row raises an ApplicationException rather than returning null, so
            // callers who expect a missing key must catch it.
            if(ds == null || ds.Tables[0].Rows.Count == 0)
                throw (new System.ApplicationException("Could not get FeesItems ID:" + FeesItemID.ToString()+SchoolID.ToString() + " from Database."));

            ds.Tables[0].TableName = TABLE_NAME;
            FeesItems ret = new FeesItems();
            // Only the first row is mapped; any further rows from the procedure are ignored.
            ret.MapFrom(ds.Tables[0].Rows[0]);
            return ret;
        }
        /// <summary>
        /// 插入FeesItems
        /// </summary>
        public void Insert(string FeesItemID, string SchoolID, string ItemName, string Descr, string Priority, System.Data.Common.DbTransaction transaction)
        {
            // Uses the arguments, not this instance's properties, so it can insert any values; the
            // parameterless overloads pass the instance's own properties here.
            Database database = DatabaseFactory.CreateDatabase();
            String SPName = "[velveria].FeesItems_INSERT";
            System.Data.Common.DbCommand dbCommand = database.GetStoredProcCommand(SPName, FeesItemID, SchoolID, ItemName, Descr, Priority);

            // With no transaction the call runs on its own connection; with one it joins the
            // caller's transaction, which the caller must commit or roll back.
            if (transaction == null)
                database.ExecuteScalar(dbCommand);
            else
                database.ExecuteScalar(dbCommand, transaction);
        }

        /// <summary>
        /// 插入FeesItems
        /// </summary>
        [System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Insert, true)]
        public void Insert(string FeesItemID, string SchoolID, string ItemName, string Descr, string Priority)
        {
            // Runs outside any transaction.
            Insert(FeesItemID, SchoolID, ItemName, Descr, Priority, null);
        }

        /// <summary>
        /// 插入FeesItems一个事务中
        /// </summary>
        public void Insert(System.Data.Common.DbTransaction transaction)
        {
            // Inserts this instance's current property values inside the given transaction.
            Insert(FeesItemID, SchoolID, ItemName, Descr, Priority, transaction);
        }

        /// <summary>
        /// 插入FeesItems
        /// </summary>
        public void Insert()
        {
            Insert(null);
        }

        /// <summary>
        /// 更新FeesItems
        /// </summary>
        public static void Update(string FeesItemID, string SchoolID, string ItemName, string Descr, string Priority, System.Data.Common.DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();
            String SPName = "[velveria].FeesItems_UPDATE";

            // Asks the database for the procedure's parameter list, so the parameters can be set
            // by name and in any order.
            System.Data.Common.DbCommand dbCommand = database.GetStoredProcCommand(SPName);
            database.DiscoverParameters(dbCommand);
            dbCommand.Parameters["@feesItemID"].Value = FeesItemID;
            dbCommand.Parameters["@schoolID"].Value = SchoolID;
            // Optional fields turn null into DBNull so the procedure receives SQL NULL; the two
            // key values are assigned as given.
            dbCommand.Parameters["@itemName"].Value = (object)ItemName ?? DBNull.Value;
            dbCommand.Parameters["@descr"].Value = (object)Descr ?? DBNull.Value;
            dbCommand.Parameters["@priority"].Value = (object)Priority ?? DBNull.Value;

            if (transaction == null)
                database.ExecuteNonQuery(dbCommand);
            else
                database.ExecuteNonQuery(dbCommand, transaction);
        }

        /// <summary>
        /// 更新FeesItems
        /// </summary>
        [System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Update, true)]
        public static void Update(string FeesItemID, string SchoolID, string ItemName, string Descr, string Priority)
        {
            Update(FeesItemID, SchoolID, ItemName, Descr, Priority, null);
        }

        /// <summary>
        /// 更新FeesItems
        /// </summary>
        public static void Update(FeesItems feesItems)
        {
            // Forwards to the instance method, which writes the object's properties through the
            // data adapter.
            feesItems.Update();
        }

        /// <summary>
        /// 更新FeesItems
        /// </summary>
        public static void Update(FeesItems feesItems, System.Data.Common.DbTransaction transaction)
        {
            feesItems.Update(transaction);
        }

        /// <summary>
        /// 更新FeesItems
        /// </summary>
        public void Update(System.Data.Common.DbTransaction transaction)
        {
            DataSet ds;
            Database database = DatabaseFactory.CreateDatabase();
            String SPName = "[velveria].FeesItems_UPDATE";

            // Unlike the static Update, values are not set here; each parameter is bound to a
            // DataSet column and filled from the row when the adapter runs.
            System.Data.Common.DbCommand dbCommand = database.GetStoredProcCommand(SPName);
            database.DiscoverParameters(dbCommand);
            dbCommand.Parameters["@feesItemID"].SourceColumn = "FeesItemID";
            dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
            dbCommand.Parameters["@itemName"].SourceColumn = "ItemName";
            dbCommand.Parameters["@descr"].SourceColumn = "Descr";
            dbCommand.Parameters["@priority"].SourceColumn = "Priority";

            ds = new DataSet();
            // Puts the current properties into a single row of a new DataSet named by TABLE_NAME.
            MapTo(ds);
            // AcceptChanges makes the new row Unchanged and SetModified then marks it Modified, so
            // the adapter runs the update command for it; left as Added, the row would need an
            // insert command, and none is passed.
            ds.AcceptChanges();
            ds.Tables[0].Rows[0].SetModified();
            if (transaction == null)
                database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
            else
                database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
        }

        /// <summary>
        /// 更新FeesItems
        /// </summary>
        public void Update()
        {
            // The cast picks this overload; a bare null would match both this method and the
            // static Update(FeesItems).
            Update((System.Data.Common.DbTransaction)null);
        }
        /// <summary>
        /// 删除FeesItems
        /// </summary>
        [System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Delete, false)]
        public static void Delete(string FeesItemID,string SchoolID, System.Data.Common.DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();
            String SPName = "[velveria].FeesItems_DELETE";

            // Deletes the row named by the given key values, by position, regardless of any
            // instance.
            System.Data.Common.DbCommand dbCommand = database.GetStoredProcCommand(SPName, FeesItemID, SchoolID);
            if(transaction != null)
            {
                database.ExecuteNonQuery(dbCommand, transaction );
            }else
            {
                database.ExecuteNonQuery(dbCommand);
            }
        }

        /// <summary>
        /// 删除FeesItems
        /// </summary>
        [System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Delete, true)]
        public static void Delete(string FeesItemID,string SchoolID)
        {
            Delete(FeesItemID,SchoolID, (System.Data.Common.DbTransaction)null);
        }

        /// <summary>
        /// 删除FeesItems
        /// </summary>
        public void Delete(System.Data.Common.DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();
            String SPName = "[velveria].FeesItems_DELETE";

            // Uses this instance's key properties, so they must be set, for example by Get or
            // Search, before calling.
            System.Data.Common.DbCommand dbCommand = database.GetStoredProcCommand(SPName, FeesItemID, SchoolID);
            if(transaction != null)
            {
                database.ExecuteNonQuery(dbCommand, transaction );
            }else
            {
                database.ExecuteNonQuery(dbCommand);
            }
        }

        /// <summary>
        /// 删除FeesItems
        /// </summary>
        public void Delete()
        {
            // Runs the delete outside any transaction.
            Delete((System.Data.Common.DbTransaction)null);
        }
        /// <summary>
        /// 查找FeesItems
        /// </summary>
        [System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Select, false)]
        public static FeesItems[] Search(string FeesItemID, string SchoolID, string ItemName, string Descr, string Priority)
        {
            DataSet ds;
            Database database = DatabaseFactory.CreateDatabase();
            String SPName = "[velveria].FeesItems_SEARCH";
            // Every property is passed as a criterion by position; how a null criterion filters is
            // decided by the stored procedure.
            System.Data.Common.DbCommand dbCommand = database.GetStoredProcCommand(SPName, FeesItemID, SchoolID, ItemName, Descr, Priority);

            ds = database.ExecuteDataSet(dbCommand);
            // Renaming the first result table lets MapFrom(DataSet) find it under TABLE_NAME.
            ds.Tables[0].TableName = TABLE_NAME;
            return MapFrom(ds);
        }

        /// <summary>
        /// 查找FeesItems
        /// </summary>
        public static FeesItems[] Search(FeesItems searchObject)
        {
            // Uses the object's properties as search criteria; the object itself is not changed.
            return Search(searchObject.FeesItemID, searchObject.SchoolID, searchObject.ItemName, searchObject.Descr, searchObject.Priority);
        }

        /// <summary>
        /// 查找FeesItems
        /// </summary>
        [System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Select, true)]
        public static FeesItems[] Search()
        {
            // Passes null for every criterion, leaving the procedure to decide what an empty
            // search returns.
            return Search(null, null, null, null, null);
        }

    }
}
