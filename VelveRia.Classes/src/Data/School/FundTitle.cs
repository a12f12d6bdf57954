/*
 * Maps rows of the FundTitle table, one title per school, to objects and back, and runs its
 * select, insert, update, delete and search stored procedures through Enterprise Library's
 * Database. SchoolID is the only key, so Get, Delete and the key parameter of Update take just
 * that value. Reads rename the procedure's first result table to TABLE_NAME and map each row with
 * MapFrom(DataRow). The instance Update builds a one-row DataSet with MapTo and writes it through
 * a data adapter whose parameters are bound to columns by name.
 */
using System;
using System.Data;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
    /// <summary>
    /// [velveria].FundTitle
    /// </summary>
    [Serializable]
    [System.ComponentModel.DataObject]
    public class FundTitle
    {
        /// <summary>
        /// Table name used inside DataSets; Get and Search rename the result table to it so
        /// MapFrom(DataSet) and UpdateDataSet find it by this name.
        /// </summary>
        private static readonly string TABLE_NAME = "[velveria].[FundTitle]";

        private string _schoolID;/// <summary>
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
        }        private string _title;/// <summary>
        /// 标题
        /// </summary>
        public string Title
        {
            get
            {
                return _title;
            }
            set
            {
                _title = value;
            }
        }

        /// <summary>
        /// 把对象的属性映射到传入的数据集
        /// </summary>
        /// <param name="ds">目标数据集，为null则创建新的数据集</param>
        protected void MapTo(DataSet ds)
        {
            // Builds exactly one row from SchoolID and Title; the column names added below must
            // match the SourceColumn names set in Update(DbTransaction).
            DataRow dr;
            if (ds == null)
                ds = new DataSet();
            if (ds.Tables["TABLE_NAME"] == null)
            {
                ds.Tables.Add(TABLE_NAME);
            }

            // Columns.Add throws for a name that already exists, so the table must not have these
            // columns yet; Update always passes a brand-new DataSet.
            ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("Title", typeof(string));

            dr = ds.Tables[TABLE_NAME].NewRow();
            // Null properties become DBNull so the database receives SQL NULL.
            if(SchoolID == null)
                dr["SchoolID"] = DBNull.Value;
            else
                dr["SchoolID"] = SchoolID;
            if(Title == null)
                dr["Title"] = DBNull.Value;
            else
                dr["Title"] = Title;
            ds.Tables[TABLE_NAME].Rows.Add(dr);
        }

        /// <summary>
        /// 把传入的数据行映射到类属性
        /// </summary>
        /// <param name="dr">数据行</param>
        protected void MapFrom(DataRow dr)
        {
            // SchoolID
            if(dr["SchoolID"] == DBNull.Value)
            {
                // DBNull becomes a null property, the reverse of MapTo's null handling.
                string SchoolIDDefault = null;
                SchoolID = SchoolIDDefault;
            }
            else
                SchoolID = Convert.ToString(dr["SchoolID"]);
            // Title
            if(dr["Title"] == DBNull.Value)
            {
                string TitleDefault = null;
                Title = TitleDefault;
            }
            else
                Title = Convert.ToString(dr["Title"]);
        }

        /// <summary>
        /// 把DataSet映射到对象实例数组
        /// </summary>
        public static FundTitle[] MapFrom(DataSet ds)
        {
            // Returns one new instance per row, in row order.
            System.Collections.Generic.List<FundTitle> ret = new System.Collections.Generic.List<FundTitle>();
            if (ds == null)
                throw (new System.ApplicationException("Cannot map to dataset null."));
            if(ds.Tables[TABLE_NAME].Rows.Count == 0)
                return ret.ToArray();
            if (ds.Tables[TABLE_NAME] == null)
                throw (new System.ApplicationException("Cannot find table [velveria].[FundTitle] in DataSet."));
            if (ds.Tables[TABLE_NAME].Rows.Count < 1)
                throw (new System.ApplicationException("Table [velveria].[FundTitle] is empty."));

            foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
            {
                FundTitle instance = new FundTitle();
                instance.MapFrom(dr);
                ret.Add(instance);
            }
            return ret.ToArray();
        }

        /// <summary>
        /// 获取FundTitle
        /// </summary>
        [System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Select, false)]
        public static FundTitle Get(string SchoolID)
        {
            DataSet ds;
            Database database = DatabaseFactory.CreateDatabase();
            String SPName = "[velveria].FundTitle_SELECT";
            // The single value is matched to the procedure's first parameter by position.
            System.Data.Common.DbCommand dbCommand = database.GetStoredProcCommand(SPName,SchoolID);

            ds = database.ExecuteDataSet(dbCommand);
            // A school without a row raises an ApplicationException rather than returning null.
            if(ds == null || ds.Tables[0].Rows.Count == 0)
                throw (new System.ApplicationException("Could not get FundTitle ID:" + SchoolID.ToString() + " from Database."));

            ds.Tables[0].TableName = TABLE_NAME;
            FundTitle ret = new FundTitle();
            // Only the first row is mapped, so at most one title is returned.
            ret.MapFrom(ds.Tables[0].Rows[0]);
            return ret;
        }
        /// <summary>
        /// 插入FundTitle
        /// </summary>
        public void Insert(string SchoolID, string Title, System.Data.Common.DbTransaction transaction)
        {
            // Uses the arguments, not the instance's properties; the parameterless overloads pass
            // the instance's own values here.
            Database database = DatabaseFactory.CreateDatabase();
            String SPName = "[velveria].FundTitle_INSERT";
            System.Data.Common.DbCommand dbCommand = database.GetStoredProcCommand(SPName, SchoolID, Title);

            // Without a transaction the call runs on its own connection; with one it joins the
            // caller's transaction.
            if (transaction == null)
                database.ExecuteScalar(dbCommand);
            else
                database.ExecuteScalar(dbCommand, transaction);
        }

        /// <summary>
        /// 插入FundTitle
        /// </summary>
        [System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Insert, true)]
        public void Insert(string SchoolID, string Title)
        {
            Insert(SchoolID, Title, null);
        }

        /// <summary>
        /// 插入FundTitle一个事务中
        /// </summary>
        public void Insert(System.Data.Common.DbTransaction transaction)
        {
            Insert(SchoolID, Title, transaction);
        }

        /// <summary>
        /// 插入FundTitle
        /// </summary>
        public void Insert()
        {
            Insert(null);
        }

        /// <summary>
        /// 更新FundTitle
        /// </summary>
        public static void Update(string SchoolID, string Title, System.Data.Common.DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();
            String SPName = "[velveria].FundTitle_UPDATE";

            // Fetches the procedure's parameter list so the values can be set by name.
            System.Data.Common.DbCommand dbCommand = database.GetStoredProcCommand(SPName);
            database.DiscoverParameters(dbCommand);
            dbCommand.Parameters["@schoolID"].Value = SchoolID;
            // A null Title is sent as SQL NULL; SchoolID is assigned as given.
            dbCommand.Parameters["@title"].Value = (object)Title ?? DBNull.Value;

            if (transaction == null)
                database.ExecuteNonQuery(dbCommand);
            else
                database.ExecuteNonQuery(dbCommand, transaction);
        }

        /// <summary>
        /// 更新FundTitle
        /// </summary>
        [System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Update, true)]
        public static void Update(string SchoolID, string Title)
        {
            Update(SchoolID, Title, null);
        }

        /// <summary>
        /// 更新FundTitle
        /// </summary>
        public static void Update(FundTitle fundTitle)
        {
            // Forwards to the instance method, which writes this object's properties through the
            // data adapter.
            fundTitle.Update();
        }

        /// <summary>
        /// 更新FundTitle
        /// </summary>
        public static void Update(FundTitle fundTitle, System.Data.Common.DbTransaction transaction)
        {
            fundTitle.Update(transaction);
        }

        /// <summary>
        /// 更新FundTitle
        /// </summary>
        public void Update(System.Data.Common.DbTransaction transaction)
        {
            DataSet ds;
            Database database = DatabaseFactory.CreateDatabase();
            String SPName = "[velveria].FundTitle_UPDATE";

            // Parameters are bound to DataSet columns instead of being given values; the adapter
            // fills them from the row.
            System.Data.Common.DbCommand dbCommand = database.GetStoredProcCommand(SPName);
            database.DiscoverParameters(dbCommand);
            dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
            dbCommand.Parameters["@title"].SourceColumn = "Title";

            ds = new DataSet();
            // Puts SchoolID and Title into a single row of a new DataSet named by TABLE_NAME.
            MapTo(ds);
            // AcceptChanges then SetModified leaves the row Modified, so the adapter runs the
            // update command; as an Added row it would need an insert command, and none is given.
            ds.AcceptChanges();
            ds.Tables[0].Rows[0].SetModified();
            if (transaction == null)
                database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
            else
                database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
        }

        /// <summary>
        /// 更新FundTitle
        /// </summary>
        public void Update()
        {
            // The cast picks this overload; a bare null would match both this method and the
            // static Update(FundTitle).
            Update((System.Data.Common.DbTransaction)null);
        }
        /// <summary>
        /// 删除FundTitle
        /// </summary>
        [System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Delete, false)]
        public static void Delete(string SchoolID, System.Data.Common.DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();
            String SPName = "[velveria].FundTitle_DELETE";

            // Deletes the title of the given school, whatever instance exists.
            System.Data.Common.DbCommand dbCommand = database.GetStoredProcCommand(SPName, SchoolID);
            if(transaction != null)
            {
                database.ExecuteNonQuery(dbCommand, transaction );
            }else
            {
                database.ExecuteNonQuery(dbCommand);
            }
        }

        /// <summary>
        /// 删除FundTitle
        /// </summary>
        [System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Delete, true)]
        public static void Delete(string SchoolID)
        {
            Delete(SchoolID, (System.Data.Common.DbTransaction)null);
        }

        /// <summary>
        /// 删除FundTitle
        /// </summary>
        public void Delete(System.Data.Common.DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();
            String SPName = "[velveria].FundTitle_DELETE";

            // Uses this instance's SchoolID, which must be set before calling.
            System.Data.Common.DbCommand dbCommand = database.GetStoredProcCommand(SPName, SchoolID);
            if(transaction != null)
            {
                database.ExecuteNonQuery(dbCommand, transaction );
            }else
            {
                database.ExecuteNonQuery(dbCommand);
            }
        }

        /// <summary>
        /// 删除FundTitle
        /// </summary>
        public void Delete()
        {
            // The cast is needed because a bare null would match both this method and the static
            // Delete(string).
            Delete((System.Data.Common.DbTransaction)null);
        }
        /// <summary>
        /// 查找FundTitle
        /// </summary>
        [System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Select, false)]
        public static FundTitle[] Search(string SchoolID, string Title)
        {
            DataSet ds;
            Database database = DatabaseFactory.CreateDatabase();
            String SPName = "[velveria].FundTitle_SEARCH";
            // Both values are passed as criteria by position; how a null criterion filters is
            // decided by the stored procedure.
            System.Data.Common.DbCommand dbCommand = database.GetStoredProcCommand(SPName, SchoolID, Title);

            ds = database.ExecuteDataSet(dbCommand);
            // Renaming the first result table lets MapFrom(DataSet) find it under TABLE_NAME.
            ds.Tables[0].TableName = TABLE_NAME;
            return MapFrom(ds);
        }

        /// <summary>
        /// 查找FundTitle
        /// </summary>
        public static FundTitle[] Search(FundTitle searchObject)
        {
            // Uses the object's properties as criteria without changing the object.
            return Search(searchObject.SchoolID, searchObject.Title);
        }

        /// <summary>
        /// 查找FundTitle
        /// </summary>
        [System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Select, true)]
        public static FundTitle[] Search()
        {
            // Passes null for both criteria, leaving the procedure to decide what an empty search
            // returns.
            return Search(null, null);
        }

    }
}
