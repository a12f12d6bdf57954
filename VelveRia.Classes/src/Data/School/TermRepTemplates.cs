/*
 * Maps one row of the velveria TermRepTemplates table, keyed by a single ID, to an object. The
 * object holds a name, two paths, notes, a content type and a binary preview picture, and it is
 * read and written through the table's _SELECT, _INSERT, _UPDATE, _DELETE and _SEARCH stored
 * procedures. Procedure results come back as a DataSet whose first table is renamed to TABLE_NAME
 * and turned into objects by MapFrom. The instance Update builds a one-row DataSet with MapTo,
 * marks the row modified and lets a data adapter run the update procedure with parameters bound to
 * its columns. Insert, Update and Delete each have an overload taking a DbTransaction, where null
 * means no caller transaction.
 */
using System;
using System.Data;
using System.Data.Common;
using System.Collections.Generic;
using System.ComponentModel;
using System.Web;

using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
    /// <summary>
    /// VelveRia.Classes.Data.School.TermRepTemplates Data Object.
    /// </summary>
    [Serializable()]
    [DataObject()]
    public class TermRepTemplates
    {
        //Table name of TermRepTemplates
        private static readonly string TABLE_NAME = "[velveria].[TermRepTemplates]";

        //System.String id
        private string _id;
        /// <summary>
        /// The only key: Get and both Delete forms pass just this value to their procedures.
        /// </summary>
        public string Id
        {
            get { return _id; }
            set { _id = value; }
        }

        //System.String name
        private string _name;
        public string Name
        {
            get { return _name; }
            set { _name = value; }
        }

        //System.String path
        private string _path;
        public string Path
        {
            get { return _path; }
            set { _path = value; }
        }

        //System.String bulkPath
        private string _bulkPath;
        public string BulkPath
        {
            get { return _bulkPath; }
            set { _bulkPath = value; }
        }

        //System.Byte[] previewPic
        private byte[] _previewPic;
        public byte[] PreviewPic
        {
            get { return _previewPic; }
            set { _previewPic = value; }
        }

        //System.String contentType
        private string _contentType;
        public string ContentType
        {
            get { return _contentType; }
            set { _contentType = value; }
        }

        /// <summary>
        /// Maps to a column spelled notes in lower case, unlike the other columns. MapTo, MapFrom
        /// and the SourceColumn in Update all use that spelling, so all three must change together.
        /// </summary>
        private string _notes;
        public string Notes
        {
            get { return _notes; }
            set { _notes = value; }
        }

        // MapTo()
        // Maps the properties of this object to an external DataSet.
        // Usage: o.MapTo(DataSet ds); where o = instantiated object and ds = instantiated DataSet.
        protected void MapTo(DataSet ds)
        {
            // Produces the single-row table that Update(DbTransaction) passes to the adapter. The
            // column names here are the ones the SourceColumn settings in that method refer to.
            if (ds == null)
                ds = new DataSet();

            if (ds.Tables["TABLE_NAME"] == null)
                ds.Tables.Add(TABLE_NAME);

            // Columns are added unconditionally, so the DataSet must not already hold this table,
            // and calling twice on the same DataSet throws.
            ds.Tables[TABLE_NAME].Columns.Add("ID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("Name", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("Path", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("BulkPath", typeof(string));
            // PreviewPic is typed byte[], so the whole array is one cell value and reaches
            // @previewPic as binary data.
            ds.Tables[TABLE_NAME].Columns.Add("PreviewPic", typeof(byte[]));
            ds.Tables[TABLE_NAME].Columns.Add("ContentType", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("notes", typeof(string));

            DataRow row = ds.Tables[TABLE_NAME].NewRow();

            // Null properties become DBNull, which the adapter sends as SQL NULL; for example, a
            // missing PreviewPic leaves the stored picture NULL.
            if (this.Id == null)
                row["ID"] = DBNull.Value;
            else
                row["ID"] = this.Id;

            if (this.Name == null)
                row["Name"] = DBNull.Value;
            else
                row["Name"] = this.Name;

            if (this.Path == null)
                row["Path"] = DBNull.Value;
            else
                row["Path"] = this.Path;

            if (this.BulkPath == null)
                row["BulkPath"] = DBNull.Value;
            else
                row["BulkPath"] = this.BulkPath;

            if (this.PreviewPic == null)
                row["PreviewPic"] = DBNull.Value;
            else
                row["PreviewPic"] = this.PreviewPic;

            if (this.ContentType == null)
                row["ContentType"] = DBNull.Value;
            else
                row["ContentType"] = this.ContentType;

            if (this.Notes == null)
                row["notes"] = DBNull.Value;
            else
                row["notes"] = this.Notes;

            // The row is added in the Added state; Update changes that to Modified before the
            // adapter sees it.
            ds.Tables[TABLE_NAME].Rows.Add(row);
        }

        // MapFrom()
        // Maps the values in a DataRow to this object.
        // Usage: o.MapFrom(DataRow dr); where o = instantiated object  and dr = instantiated/populated DataRow.
        protected void MapFrom(DataRow dr)
        {
            // DBNull becomes null, and the string columns go through Convert.ToString. A row
            // lacking any of the seven column names makes the indexer throw an ArgumentException.
            this.Id = dr["ID"] == DBNull.Value ? this.Id = null : Convert.ToString(dr["ID"]);
            this.Name = dr["Name"] == DBNull.Value ? this.Name = null : Convert.ToString(dr["Name"]);
            this.Path = dr["Path"] == DBNull.Value ? this.Path = null : Convert.ToString(dr["Path"]);
            this.BulkPath = dr["BulkPath"] == DBNull.Value ? this.BulkPath = null : Convert.ToString(dr["BulkPath"]);
            // The picture is cast to byte[] rather than converted, so the column must hold binary
            // data or the cast throws an InvalidCastException.
            this.PreviewPic = dr["PreviewPic"] == DBNull.Value ? this.PreviewPic = null : (System.Byte[])dr["PreviewPic"];
            this.ContentType = dr["ContentType"] == DBNull.Value ? this.ContentType = null : Convert.ToString(dr["ContentType"]);
            this.Notes = dr["notes"] == DBNull.Value ? this.Notes = null : Convert.ToString(dr["notes"]);
        }

        // MapFrom()
        // Static method: maps every DataRow in the table of a DataSet to a new VelveRia.Classes.Data.School.TermRepTemplates object.
        // Usage: TermRepTemplates[] a = TermRepTemplates.MapFrom(DataSet ds);
        // Returns an empty array if the table has no rows.
        // Throws an exception if the DataSet is null.
        // Throws an exception if the table is not found in the DataSet.
        public static TermRepTemplates[] MapFrom(DataSet ds)
        {
            // Needs the table under TABLE_NAME, which is why callers rename the procedure result
            // before mapping.
            List<TermRepTemplates> list = new List<TermRepTemplates>();

            if (ds == null)
                throw new ApplicationException("Cannot map to dataset null.");

            if (ds.Tables[TABLE_NAME] == null)
                throw new ApplicationException("Cannot find table " + TABLE_NAME + " in DataSet.");

            // Returns a zero-length array for an empty table, never null.
            if (ds.Tables[TABLE_NAME].Rows.Count == 0)
                return list.ToArray();

            // Builds a new object per row, in table order.
            foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
            {
                TermRepTemplates termRepTemplates = new TermRepTemplates();
                termRepTemplates.MapFrom(dr);
                list.Add(termRepTemplates);
            }
            return list.ToArray();
        }

        /// <summary>
        /// Uses only the first row of the first result table. When no row is returned, it throws an
        /// ApplicationException instead of returning null.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static TermRepTemplates Get(System.String id)
        {
            TermRepTemplates termRepTemplates = new TermRepTemplates();

            Database       database  = DatabaseFactory.CreateDatabase();
            string         sqlCommand= "[velveria].TermRepTemplates_SELECT";
            // The single ID is assigned to the procedure's first discovered parameter, because
            // Enterprise Library matches these values by position.
            DbCommand      dbCommand = database.GetStoredProcCommand(sqlCommand, id);
            DataSet        ds        = database.ExecuteDataSet(dbCommand);

            if (ds == null || ds.Tables[0].Rows.Count == 0)
                throw new ApplicationException("Could not get TermRepTemplates ID:" + id.ToString() + " from Database.");

            ds.Tables[0].TableName = TABLE_NAME;
            termRepTemplates.MapFrom(ds.Tables[0].Rows[0]);

            return termRepTemplates;
        }

        /// <summary>
        /// Inserts the argument values, not the object's properties. The seven values must follow
        /// the _INSERT procedure's parameter order, since they are assigned by position, and the
        /// result of ExecuteScalar is discarded.
        /// </summary>
        public void Insert(System.String id, System.String name, System.String path, System.String bulkPath, System.Byte[] previewPic, System.String contentType, System.String notes, DbTransaction transaction)
        {
            Database  database         = DatabaseFactory.CreateDatabase();
            string    sqlCommand       = "[velveria].TermRepTemplates_INSERT";
            DbCommand dbCommand        = database.GetStoredProcCommand(sqlCommand, id, name, path, bulkPath, previewPic, contentType, notes);

            if (transaction == null)
                database.ExecuteScalar(dbCommand);
            else
                database.ExecuteScalar(dbCommand, transaction);
        }

        /// <summary>
        /// Default insert for data-source designers; it runs outside any transaction.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Insert, true)]
        public void Insert(System.String id, System.String name, System.String path, System.String bulkPath, System.Byte[] previewPic, System.String contentType, System.String notes)
        {
            Insert(id, name, path, bulkPath, previewPic, contentType, notes, null);
        }

        /// <summary>
        /// Inserts this object's current property values.
        /// </summary>
        public void Insert(DbTransaction transaction)
        {
            Insert(this.Id, this.Name, this.Path, this.BulkPath, this.PreviewPic, this.ContentType, this.Notes, transaction);
        }

        public void Insert()
        {
            Insert(null);
        }

        /// <summary>
        /// Sets parameters by name after discovery, so each procedure parameter must carry the name
        /// used here or the lookup throws. Every null argument, including the ID and the picture,
        /// is sent as DBNull.
        /// </summary>
        public static void Update(System.String id, System.String name, System.String path, System.String bulkPath, System.Byte[] previewPic, System.String contentType, System.String notes, DbTransaction transaction)
        {
            Database       database  = DatabaseFactory.CreateDatabase();
            string         sqlCommand= "[velveria].TermRepTemplates_UPDATE";
            DbCommand      dbCommand = database.GetStoredProcCommand(sqlCommand);
            database.DiscoverParameters(dbCommand);

            dbCommand.Parameters["@id"            ].Value = (object)id ?? DBNull.Value;
            dbCommand.Parameters["@name"          ].Value = (object)name ?? DBNull.Value;
            dbCommand.Parameters["@path"          ].Value = (object)path ?? DBNull.Value;
            dbCommand.Parameters["@bulkPath"      ].Value = (object)bulkPath ?? DBNull.Value;
            dbCommand.Parameters["@previewPic"    ].Value = (object)previewPic ?? DBNull.Value;
            dbCommand.Parameters["@contentType"   ].Value = (object)contentType ?? DBNull.Value;
            dbCommand.Parameters["@notes"         ].Value = (object)notes ?? DBNull.Value;

            if (transaction == null)
                database.ExecuteNonQuery(dbCommand);
            else
                database.ExecuteNonQuery(dbCommand, transaction);
        }

        /// <summary>
        /// Default update for designers; it runs without a transaction.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Update, true)]
        public static void Update(System.String id, System.String name, System.String path, System.String bulkPath, System.Byte[] previewPic, System.String contentType, System.String notes)
        {
            Update(id, name, path, bulkPath, previewPic, contentType, notes, null);
        }

        /// <summary>
        /// Forwards to the instance Update, so a null argument throws a NullReferenceException.
        /// </summary>
        public static void Update(TermRepTemplates termRepTemplates)
        {
            termRepTemplates.Update();
        }

        public static void Update(TermRepTemplates termRepTemplates, DbTransaction transaction)
        {
            termRepTemplates.Update(transaction);
        }

        /// <summary>
        /// Updates through a data adapter: each parameter reads its value from the MapTo row column
        /// named in its SourceColumn when the adapter processes that row.
        /// </summary>
        public void Update(DbTransaction transaction)
        {
            Database  database      = DatabaseFactory.CreateDatabase();
            string    sqlCommand    = "[velveria].TermRepTemplates_UPDATE";
            DbCommand dbCommand     = database.GetStoredProcCommand(sqlCommand);
            database.DiscoverParameters(dbCommand);

            // Each SourceColumn must equal a column name from MapTo, including the lower-case
            // notes.
            dbCommand.Parameters["@id"            ].SourceColumn = "ID";
            dbCommand.Parameters["@name"          ].SourceColumn = "Name";
            dbCommand.Parameters["@path"          ].SourceColumn = "Path";
            dbCommand.Parameters["@bulkPath"      ].SourceColumn = "BulkPath";
            dbCommand.Parameters["@previewPic"    ].SourceColumn = "PreviewPic";
            dbCommand.Parameters["@contentType"   ].SourceColumn = "ContentType";
            dbCommand.Parameters["@notes"         ].SourceColumn = "notes";

            DataSet ds = new DataSet();
            MapTo(ds);

            // After AcceptChanges the row is Unchanged, and SetModified then makes it Modified.
            // The adapter therefore uses only the update command; the insert and delete commands
            // passed below are null.
            ds.AcceptChanges();
            ds.Tables[0].Rows[0].SetModified();

            if (transaction == null)
                database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
            else
                database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
        }

        /// <summary>
        /// The cast picks the DbTransaction overload, because a bare null would match the static
        /// Update(TermRepTemplates) too and be ambiguous.
        /// </summary>
        public void Update()
        {
            Update((DbTransaction)null);
        }

        /// <summary>
        /// Deletes by ID alone through the _DELETE procedure.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Delete, false)]
        public static void Delete(System.String id, DbTransaction transaction)
        {
            Database database               = DatabaseFactory.CreateDatabase();
            string   sqlCommand             = "[velveria].TermRepTemplates_DELETE";
            DbCommand dbCommand             = database.GetStoredProcCommand(sqlCommand, id);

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
        /// Default delete for data-source designers; it runs without a transaction.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Delete, true)]
        public static void Delete(System.String id)
        {
            Delete(id, null);
        }

        /// <summary>
        /// Deletes the row matching this object's current Id; no other property is used.
        /// </summary>
        public void Delete(DbTransaction transaction)
        {
            Database database            = DatabaseFactory.CreateDatabase();
            string   sqlCommand          = "[velveria].TermRepTemplates_DELETE";
            DbCommand dbCommand          = database.GetStoredProcCommand(sqlCommand, this.Id);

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
        /// The cast is needed because a bare null would also match the static Delete(string).
        /// </summary>
        public void Delete()
        {
            Delete((DbTransaction)null);
        }

        /// <summary>
        /// Passes all seven values, including the picture bytes, by position to _SEARCH, and the
        /// procedure decides how null values filter. The result table is renamed so that MapFrom
        /// can find it.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static TermRepTemplates[] Search(
            System.String id,
            System.String name,
            System.String path,
            System.String bulkPath,
            System.Byte[] previewPic,
            System.String contentType,
            System.String notes)
        {
            Database  database  = DatabaseFactory.CreateDatabase();
            string    sqlCommand= "[velveria].TermRepTemplates_SEARCH";
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, id, name, path, bulkPath, previewPic, contentType, notes);

            DataSet ds = database.ExecuteDataSet(dbCommand);

            ds.Tables[0].TableName = TABLE_NAME;

            return MapFrom(ds);
        }

        /// <summary>
        /// Treats the object as a holder of search values; a null argument throws a
        /// NullReferenceException.
        /// </summary>
        public static TermRepTemplates[] Search(TermRepTemplates searchObject)
        {
            return Search(
                searchObject.Id,
                searchObject.Name,
                searchObject.Path,
                searchObject.BulkPath,
                searchObject.PreviewPic,
                searchObject.ContentType,
                searchObject.Notes);
        }

        /// <summary>
        /// Default select for designers; it passes null for every field.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, true)]
        public static TermRepTemplates[] Search()
        {
            return Search(null, null, null, null, null, null, null);
        }
    }
}
