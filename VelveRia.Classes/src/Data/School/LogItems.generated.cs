#region using directives

using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Data.Common;
using System.Data.SqlTypes;
using System.Diagnostics;

using Microsoft.Practices.EnterpriseLibrary.Data;


#endregion

namespace VelveRia.Classes.Data.School
{
    /// <summary>
    /// Business Entity for LOGITEMS - Generated from [velveria].[LogItems]
    /// </summary>
    /// <remarks>Do not modify this class as it will be overwritten if the code is regenerated.</remarks>
    [System.SerializableAttribute()]
    [DataObject()]
    public class LogItems
    {
        #region Static Fields
        /// <summary>
        /// Name of the one table this class builds and reads. Get and Search rename their first
        /// result table to it, and UpdateDataSet finds the row by it, so these uses must agree.
        /// </summary>
        private static readonly string TABLE_NAME = "[velveria].[LogItems]";
        #endregion
        #region Private Fields
        private int? _eventId;

        private DateTime? _logDateTime;

        private string _source;

        private string _message;

        private string _form;

        private string _queryString;

        private string _targetSite;

        private string _stackTrace;

        private string _referer;

        #endregion
        #region Constructors
        public LogItems()
        {
        }
        #endregion

        #region Public Properties
        public int? EventId
        {
            get { return _eventId; }
            set { _eventId = value; }
        }

        public DateTime? LogDateTime
        {
            get { return _logDateTime; }
            set { _logDateTime = value; }
        }

        public string Source
        {
            get { return _source; }
            set { _source = value; }
        }

        public string Message
        {
            get { return _message; }
            set { _message = value; }
        }

        public string Form
        {
            get { return _form; }
            set { _form = value; }
        }

        public string QueryString
        {
            get { return _queryString; }
            set { _queryString = value; }
        }

        public string TargetSite
        {
            get { return _targetSite; }
            set { _targetSite = value; }
        }

        public string StackTrace
        {
            get { return _stackTrace; }
            set { _stackTrace = value; }
        }

        public string Referer
        {
            get { return _referer; }
            set { _referer = value; }
        }


        #endregion

        #region Business Methods


        
        /// <summary>
        /// Builds a single row from the current property values for the DataSet-based Update.
        /// Columns are added on every call, so the DataSet must not already hold them, because
        /// adding an existing column name throws DuplicateNameException. A null argument is
        /// replaced by a local DataSet that the caller never receives.
        /// </summary>
        protected void MapTo(DataSet ds)
        {
            if (ds == null)
                ds = new DataSet();

            if (ds.Tables[TABLE_NAME] == null)
                ds.Tables.Add(TABLE_NAME);

            ds.Tables[TABLE_NAME].Columns.Add("EventId", typeof(int));

            ds.Tables[TABLE_NAME].Columns.Add("LogDateTime", typeof(DateTime));

            ds.Tables[TABLE_NAME].Columns.Add("Source", typeof(string));

            ds.Tables[TABLE_NAME].Columns.Add("Message", typeof(string));

            ds.Tables[TABLE_NAME].Columns.Add("Form", typeof(string));

            ds.Tables[TABLE_NAME].Columns.Add("QueryString", typeof(string));

            ds.Tables[TABLE_NAME].Columns.Add("TargetSite", typeof(string));

            ds.Tables[TABLE_NAME].Columns.Add("StackTrace", typeof(string));

            ds.Tables[TABLE_NAME].Columns.Add("Referer", typeof(string));

            DataRow dr = ds.Tables[TABLE_NAME].NewRow();

            // A null property is stored as DBNull, which is how the row and the update adapter
            // represent a database NULL.
            if (EventId == null)
                dr["EventId"] = DBNull.Value;
            else
                dr["EventId"] = EventId;

            if (LogDateTime == null)
                dr["LogDateTime"] = DBNull.Value;
            else
                dr["LogDateTime"] = LogDateTime;

            if (Source == null)
                dr["Source"] = DBNull.Value;
            else
                dr["Source"] = Source;

            if (Message == null)
                dr["Message"] = DBNull.Value;
            else
                dr["Message"] = Message;

            if (Form == null)
                dr["Form"] = DBNull.Value;
            else
                dr["Form"] = Form;

            if (QueryString == null)
                dr["QueryString"] = DBNull.Value;
            else
                dr["QueryString"] = QueryString;

            if (TargetSite == null)
                dr["TargetSite"] = DBNull.Value;
            else
                dr["TargetSite"] = TargetSite;

            if (StackTrace == null)
                dr["StackTrace"] = DBNull.Value;
            else
                dr["StackTrace"] = StackTrace;

            if (Referer == null)
                dr["Referer"] = DBNull.Value;
            else
                dr["Referer"] = Referer;


            // The row is added in the Added state, and Update depends on that when it calls
            // AcceptChanges.
            ds.Tables[TABLE_NAME].Rows.Add(dr);
        }


        /// <summary>
        /// Reverses MapTo: DBNull becomes null, and any other value is converted to the property
        /// type. The row must contain every column read here, or the indexer throws
        /// ArgumentException.
        /// </summary>
        protected void MapFrom(DataRow dr)
        {
            if (dr["EventId"] == DBNull.Value)
                EventId = null;
            else
                EventId = Convert.ToInt32(dr["EventId"]);

            if (dr["LogDateTime"] == DBNull.Value)
                LogDateTime = null;
            else
                LogDateTime = Convert.ToDateTime(dr["LogDateTime"]);

            if (dr["Source"] == DBNull.Value)
                Source = null;
            else
                Source = Convert.ToString(dr["Source"]);

            if (dr["Message"] == DBNull.Value)
                Message = null;
            else
                Message = Convert.ToString(dr["Message"]);

            if (dr["Form"] == DBNull.Value)
                Form = null;
            else
                Form = Convert.ToString(dr["Form"]);

            if (dr["QueryString"] == DBNull.Value)
                QueryString = null;
            else
                QueryString = Convert.ToString(dr["QueryString"]);

            if (dr["TargetSite"] == DBNull.Value)
                TargetSite = null;
            else
                TargetSite = Convert.ToString(dr["TargetSite"]);

            if (dr["StackTrace"] == DBNull.Value)
                StackTrace = null;
            else
                StackTrace = Convert.ToString(dr["StackTrace"]);

            if (dr["Referer"] == DBNull.Value)
                Referer = null;
            else
                Referer = Convert.ToString(dr["Referer"]);


        }

        /// <summary>
        /// Returns a collection of LogItems objects with the data contained in the DataSet.
        /// This DataSet should be the one that is returned from a call to the Search methods.
        /// </summary>
        public static LogItems[] MapFrom(DataSet ds)
        {
            List<LogItems> theCollection = new List<LogItems>();

            if (ds == null)
                throw new ApplicationException("Cannot map to dataset null.");

            // A result with no rows gives an empty array rather than an exception, so a search
            // with no matches returns a zero-length array. The DataSet must already hold a table
            // named TABLE_NAME, which is why Search renames its first result table.
            if (ds.Tables[TABLE_NAME].Rows.Count == 0)
                return theCollection.ToArray();

            if (ds.Tables[TABLE_NAME] == null)
                throw new ApplicationException("Cannot find table [velveria].[LogItems] in DataSet.");

            if (ds.Tables[TABLE_NAME].Rows.Count < 1)
                throw new ApplicationException("Table [velveria].[LogItems] is empty.");

            // One LogItems is created per row, in the order the procedure returned the rows.
            foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
            {
                LogItems logItems = new LogItems();

                logItems.MapFrom(dr);

                theCollection.Add(logItems);
            }

            return theCollection.ToArray();

        }
        #endregion

        #region Data Methods
        /// <summary>
        /// Selects a single record from the table.  Note that this method uses a Stored Procedure called 
        /// LogItems_SELECT.  This may have been customized by your development team.  It is recommended 
        /// that you verify the functionality of the Stored Procedure to ensure that it is compatible with 
        /// this method.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static LogItems Get(int eventId)
        {
            Database database = DatabaseFactory.CreateDatabase();

            string sqlCommand = "[velveria].LogItems_SELECT";
            // Passing values makes Enterprise Library discover the procedure's parameters and
            // assign the values by position, so the argument order must match the procedure's
            // parameter order.
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, eventId);

            DataSet ds = database.ExecuteDataSet(dbCommand);

            // Only the first row is mapped, and any further rows are ignored. When no row comes
            // back, an ApplicationException naming the id is thrown.
            if (ds == null || ds.Tables[0].Rows.Count == 0)
                throw new ApplicationException("Could not get LogItems ID:" + eventId.ToString() + " from Database.");

            ds.Tables[0].TableName = TABLE_NAME;
 
               LogItems logItems = new LogItems();

            logItems.MapFrom(ds.Tables[0].Rows[0]);

            return logItems;

        }







        /// <summary>
        /// Executes the Insert Stored Procedure of the data layer object using the property values of the BLL object.  This method
        /// assumes that a database transaction is not active.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Insert, true)]
        public void Insert(DateTime? logDateTime, string source, string message, string form, string queryString, string targetSite, string stackTrace, string referer)
        {
            // Only EventId is written back to this instance afterwards. The other properties keep
            // their current values, not the arguments.
            Insert(logDateTime, source, message, form, queryString, targetSite, stackTrace, referer, null);
        }

        /// <summary>
        /// Inserts using the current transaction on the passed in DbTransaction
        /// </summary>
        public void Insert(DbTransaction transaction)
        {
            Insert(LogDateTime, Source, Message, Form, QueryString, TargetSite, StackTrace, Referer, transaction);
        }

        /// <summary>
        /// Inserts without using a transaction.
        /// </summary>
        public void Insert()
        {
            // This null binds to Insert(DbTransaction), which inserts the current property values
            // with no transaction.
            Insert(null);
        }

        /// <summary>
        /// Executes the Insert Stored Procedure of the data layer object using the property values of the BLL object.  This method
        /// permits the use of a database transaction.  No commit or rollback is performed.
        /// </summary>
        public void Insert(DateTime? logDateTime, string source, string message, string form, string queryString, string targetSite, string stackTrace, string referer, DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();

            string sqlCommand = "[velveria].LogItems_INSERT";
            // Eight values are passed by position with no EventId, because the key comes back from
            // the procedure.
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, logDateTime, source, message, form, queryString, targetSite, stackTrace, referer);

            // The procedure must return the new key as the first column of the first row.
            // Convert.ToInt32 turns a null result into 0 and throws InvalidCastException on
            // DBNull.
            if (transaction == null)
                EventId = Convert.ToInt32(database.ExecuteScalar(dbCommand));
            else
                EventId = Convert.ToInt32(database.ExecuteScalar(dbCommand, transaction));

        }




        /// <summary>
        /// Updates a record in the table.  Note that this method uses a Stored Procedure called LogItems_UPDATE.  
        /// This may have been customized by your development team.  It is recommended that you verify the functionality 
        /// of the Stored Procedure to ensure that it is compatible with this method.
        /// </summary>
        public static void Update(int? eventId, DateTime? logDateTime, string source, string message, string form, string queryString, string targetSite, string stackTrace, string referer, DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();

            string sqlCommand = "[velveria].LogItems_UPDATE";

            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);

            // The parameters are discovered from the database so they can be set by name below.
            // Each name must match the procedure's, or the indexer throws.
            database.DiscoverParameters(dbCommand);

            dbCommand.Parameters["@eventId"].Value = (object)eventId ?? DBNull.Value;
            dbCommand.Parameters["@logDateTime"].Value = (object)logDateTime ?? DBNull.Value;
            dbCommand.Parameters["@source"].Value = (object)source ?? DBNull.Value;
            dbCommand.Parameters["@message"].Value = (object)message ?? DBNull.Value;
            dbCommand.Parameters["@form"].Value = (object)form ?? DBNull.Value;
            dbCommand.Parameters["@queryString"].Value = (object)queryString ?? DBNull.Value;
            dbCommand.Parameters["@targetSite"].Value = (object)targetSite ?? DBNull.Value;
            dbCommand.Parameters["@stackTrace"].Value = (object)stackTrace ?? DBNull.Value;
            dbCommand.Parameters["@referer"].Value = (object)referer ?? DBNull.Value;


            // With a transaction, the command runs inside it and nothing is committed or rolled
            // back here, so the caller owns both.
            if (transaction == null)
                database.ExecuteNonQuery(dbCommand);
            else
                database.ExecuteNonQuery(dbCommand, transaction);

        }

        /// <summary>
        /// Updates a record in the table using a non-dataset call.  A transaction is not active.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Update, true)]
        public static void Update(int? eventId, DateTime? logDateTime, string source, string message, string form, string queryString, string targetSite, string stackTrace, string referer)
        {
            Update(eventId, logDateTime, source, message, form, queryString, targetSite, stackTrace, referer, null);
        }

        /// <summary>
        /// Updates a record in the table.  A transaction is not active.
        /// </summary>
        public static void Update(LogItems logItems)
        {
            logItems.Update();
        }

        /// <summary>
        /// Updates a record in the table.
        /// </summary>
        public static void Update(LogItems logItems, DbTransaction transaction)
        {
            logItems.Update(transaction);
        }

        /// <summary>
        /// Updates a record in the table.  
        /// </summary>
        public void Update(DbTransaction transaction)
        {

            Database database = DatabaseFactory.CreateDatabase();

            string sqlCommand = "[velveria].LogItems_UPDATE";

            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);

            database.DiscoverParameters(dbCommand);

            // SourceColumn binds each parameter to a column created by MapTo, and the adapter
            // reads the values from the row. These names must match MapTo's column names exactly.
            dbCommand.Parameters["@eventId"].SourceColumn = "EventId";
            dbCommand.Parameters["@logDateTime"].SourceColumn = "LogDateTime";
            dbCommand.Parameters["@source"].SourceColumn = "Source";
            dbCommand.Parameters["@message"].SourceColumn = "Message";
            dbCommand.Parameters["@form"].SourceColumn = "Form";
            dbCommand.Parameters["@queryString"].SourceColumn = "QueryString";
            dbCommand.Parameters["@targetSite"].SourceColumn = "TargetSite";
            dbCommand.Parameters["@stackTrace"].SourceColumn = "StackTrace";
            dbCommand.Parameters["@referer"].SourceColumn = "Referer";

            DataSet ds = new DataSet();
            MapTo(ds);

            // Commit all Changes


            ds.AcceptChanges();
            // SetModified works only on an Unchanged row, so AcceptChanges must first move the
            // Added row from MapTo to Unchanged. The row is then sent through the update command.
            ds.Tables[0].Rows[0].SetModified(); // If this line is omitted no updates will occur.

            // Only an update command is supplied and the insert and delete commands are null, so
            // the row must be Modified at this point.
            if (transaction == null)
                database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
            else
                database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
        }

        /// <summary>
        /// Updates a record in the table.  Transactions are not used.
        /// </summary>
        public void Update()
        {
            // The cast is required, because a bare null would also match the static
            // Update(LogItems) and fail to compile as ambiguous.
            Update((DbTransaction)null);
        }

        /// <summary>
        /// Deletes a record from the table.  Note that this method uses a Stored Procedure called 
        /// LogItems_DELETE.  This may have been customized by your development team.  It is 
        /// recommended that you verify the functionality of the Stored Procedure to ensure
        /// that it is compatible with this method.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Delete, false)]
        public static void Delete(int? eventId, DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();

            string sqlCommand = "[velveria].LogItems_DELETE";

            // eventId is the procedure's only value and is assigned by position.
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, eventId);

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
        /// Deletes a record from the table.  Note that this method uses a Stored Procedure called 
        /// LogItems_DELETE.  This may have been customized by your development team.  It is 
        /// recommended that you verify the functionality of the Stored Procedure to ensure
        /// that it is compatible with this method.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Delete, true)]
        public static void Delete(int? eventId)
        {
            Delete(eventId, null);
        }

        /// <summary>
        /// Deletes a record from the table.
        /// </summary>
        public void Delete(DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();

            string sqlCommand = "[velveria].LogItems_DELETE";

            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, EventId);

            if (transaction != null)
            {
                database.ExecuteNonQuery(dbCommand, transaction);
            }
            else
            {
                database.ExecuteNonQuery(dbCommand);
            }

            // EventId is cleared so this object no longer names a stored row. A second Delete
            // sends a null key.
            EventId = null;

        }

        /// <summary>
        /// Deletes a record from the table.
        /// </summary>
        public void Delete()
        {
            // The cast avoids ambiguity with the static Delete(int?), which also accepts null.
            Delete((DbTransaction)null);
        }

        /// <summary>
        /// Gets a collection of LogItems objects from the data source.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static LogItems[] Search(int? eventId, DateTime? logDateTime, string source, string message, string form, string queryString, string targetSite, string stackTrace, string referer)
        {
            Database database = DatabaseFactory.CreateDatabase();

            string sqlCommand = "[velveria].LogItems_SEARCH";

            // Nine filter values are passed by position in the procedure's parameter order.
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, eventId, logDateTime, source, message, form, queryString, targetSite, stackTrace, referer);

            DataSet ds = database.ExecuteDataSet(dbCommand);

            // The first result set is renamed so MapFrom finds it under TABLE_NAME. The procedure
            // must therefore return at least one result set.
            ds.Tables[0].TableName = TABLE_NAME;

            return MapFrom(ds);
        }

        /// <summary>
        /// Gets a collection of LogItems objects from the data source based on the input search object containing the parameters for the filter.
        /// </summary>
        /// <param name="searchObject">A LogItems object containing the properties to be used as parameters.</param>
        public static LogItems[] Search(LogItems searchObject)
        {
            // searchObject must not be null, and each of its properties is passed as a filter
            // value.
            return Search(searchObject.EventId, searchObject.LogDateTime, searchObject.Source, searchObject.Message, searchObject.Form, searchObject.QueryString, searchObject.TargetSite, searchObject.StackTrace, searchObject.Referer);
        }

        /// <summary>
        /// Gets all LogItems objects from the data source.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, true)]
        public static LogItems[] Search()
        {
            // Passing all nine filters as null is how this class asks for every record.
            return Search(null,null,null,null,null,null,null,null,null);
        }
		
        #endregion

        #region GetStructure
        #endregion



    }// End of Class
} // End Namespace
