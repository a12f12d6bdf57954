/*
 * Maps one exam type record, with an optional percentage and sort index, between a plain object
 * and the ExamTypes stored procedures of the default Enterprise Library database. Get and Search
 * run a procedure, rename the first result table to TABLE_NAME and build objects row by row
 * through MapFrom. Insert, Update and Delete each have a transaction overload, a null-transaction
 * shortcut, and forms that take explicit values or the object's own properties. Only the instance
 * Update builds a one-row DataSet with MapTo and sends it through a data adapter; the other writes
 * call their procedure directly.
 */
using System;
using System.Data;
using System.Collections.Generic;
using System.Data.Common;
using System.ComponentModel;
using Microsoft.Practices.EnterpriseLibrary.Data;
using VelveRia.Classes.Data;

namespace VelveRia.Classes.Data.School
{
    /// <summary>
    /// One row of [velveria].[ExamTypes], identified by exam type ID together with school ID, since
    /// Get and Delete both take the pair. DataObject lets ObjectDataSource list the methods flagged
    /// with DataObjectMethod, and a true flag marks the default method for each operation.
    /// </summary>
    [Serializable ( ) , DataObject]
    public class ExamTypes
    {
        /// <summary>
        /// Key under which the result table is looked up by MapFrom(DataSet), MapTo and
        /// UpdateDataSet, so every rename must use exactly this string.
        /// </summary>
        static readonly string TABLE_NAME = "[velveria].[ExamTypes]" ;

        private string _examTypeID ;
        public string ExamTypeID { get { return _examTypeID ; } set { _examTypeID = value ; } }

        private string _examType ;
        public string ExamType { get { return _examType ; } set { _examType = value ; } }

        private string _schoolID ;
        public string SchoolID { get { return _schoolID ; } set { _schoolID = value ; } }

        /// <summary>
        /// Null when the database column is null; MapTo and both Update paths send DBNull.Value for
        /// it.
        /// </summary>
        private Nullable< decimal> _percentage ;
        public Nullable< decimal> Percentage { get { return _percentage ; } set { _percentage = value ; } }

        private string _scoreTypeID ;
        public string ScoreTypeID { get { return _scoreTypeID ; } set { _scoreTypeID = value ; } }

        private string _classGroupID ;
        public string ClassGroupID { get { return _classGroupID ; } set { _classGroupID = value ; } }

        /// <summary>
        /// Kept in a column spelled sortIndex with a lower-case s; MapTo, MapFrom and the
        /// SourceColumn mapping all use that spelling and must stay in step.
        /// </summary>
        private Nullable< int> _sortIndex ;
        public Nullable< int> SortIndex { get { return _sortIndex ; } set { _sortIndex = value ; } }

        /// <summary>
        /// Builds the seven columns and one row from the current properties, so call it only on a
        /// new DataSet, as Update does; adding the same column names again to an existing table
        /// would throw a DuplicateNameException.
        /// </summary>
        protected void MapTo ( DataSet ds )
        {
            if (ds == null) ds = new DataSet ( ) ;
            if(ds .Tables [ "TABLE_NAME" ] == null) ds .Tables .Add ( TABLE_NAME ) ;

            ds .Tables [ TABLE_NAME ].Columns .Add ( "ExamTypeID" , typeof ( string ) ) ;
            ds .Tables [ TABLE_NAME ].Columns .Add ( "ExamType" , typeof ( string ) ) ;
            ds .Tables [ TABLE_NAME ].Columns .Add ( "SchoolID" , typeof ( string ) ) ;
            // Percentage and sortIndex get decimal and int columns, so the adapter passes numbers,
            // not text, into the update parameters.
            ds .Tables [ TABLE_NAME ].Columns .Add ( "Percentage" , typeof ( decimal ) ) ;
            ds .Tables [ TABLE_NAME ].Columns .Add ( "ScoreTypeID" , typeof ( string ) ) ;
            ds .Tables [ TABLE_NAME ].Columns .Add ( "ClassGroupID" , typeof ( string ) ) ;
            ds .Tables [ TABLE_NAME ].Columns .Add ( "sortIndex" , typeof ( int ) ) ;

            DataRow dr = ds .Tables [ TABLE_NAME ].NewRow ( ) ;
            if(ExamTypeID == null) dr [ "ExamTypeID" ] = DBNull .Value ; else dr [ "ExamTypeID" ] = ExamTypeID ;
            if(ExamType == null) dr [ "ExamType" ] = DBNull .Value ; else dr [ "ExamType" ] = ExamType ;
            if(SchoolID == null) dr [ "SchoolID" ] = DBNull .Value ; else dr [ "SchoolID" ] = SchoolID ;
            // A nullable without a value is stored as DBNull.Value; with a value, the boxed number
            // is stored, so 12.5m lands as the decimal 12.5.
            if(!Percentage .HasValue) dr [ "Percentage" ] = DBNull .Value ; else dr [ "Percentage" ] = Percentage ;
            if(ScoreTypeID == null) dr [ "ScoreTypeID" ] = DBNull .Value ; else dr [ "ScoreTypeID" ] = ScoreTypeID ;
            if(ClassGroupID == null) dr [ "ClassGroupID" ] = DBNull .Value ; else dr [ "ClassGroupID" ] = ClassGroupID ;
            if(!SortIndex .HasValue) dr [ "sortIndex" ] = DBNull .Value ; else dr [ "sortIndex" ] = SortIndex ;
            ds .Tables [ TABLE_NAME ].Rows .Add ( dr ) ;
        }

        protected void MapFrom ( DataRow dr )
        {
            // Reverses MapTo: a DBNull cell yields null, and any other value goes through Convert,
            // so the string columns load as text whatever their database type.
            ExamTypeID = ( string ) ( dr [ "ExamTypeID" ] == DBNull .Value ? ExamTypeID = null : Convert .ToString ( dr [ "ExamTypeID" ] ) ) ;
            ExamType = ( string ) ( dr [ "ExamType" ] == DBNull .Value ? ExamType = null : Convert .ToString ( dr [ "ExamType" ] ) ) ;
            SchoolID = ( string ) ( dr [ "SchoolID" ] == DBNull .Value ? SchoolID = null : Convert .ToString ( dr [ "SchoolID" ] ) ) ;
            // Convert.ToDecimal accepts any convertible value, so an int cell of 40 loads as 40m.
            Percentage = ( decimal? ) ( dr [ "Percentage" ] == DBNull .Value ? Percentage = null : Convert .ToDecimal ( dr [ "Percentage" ] ) ) ;
            ScoreTypeID = ( string ) ( dr [ "ScoreTypeID" ] == DBNull .Value ? ScoreTypeID = null : Convert .ToString ( dr [ "ScoreTypeID" ] ) ) ;
            ClassGroupID = ( string ) ( dr [ "ClassGroupID" ] == DBNull .Value ? ClassGroupID = null : Convert .ToString ( dr [ "ClassGroupID" ] ) ) ;
            // Convert.ToInt32 rounds a fractional value to the nearest integer, with halves going
            // to the even one: 2.5 becomes 2 and 3.5 becomes 4.
            SortIndex = ( int? ) ( dr [ "sortIndex" ] == DBNull .Value ? SortIndex = null : Convert .ToInt32 ( dr [ "sortIndex" ] ) ) ;
        }

        /// <summary>
        /// Turns each row of the table named TABLE_NAME into a new ExamTypes, in row order. An
        /// empty table gives an empty array and a null DataSet throws ApplicationException, so
        /// callers must rename the result table before calling, as Search does.
        /// </summary>
        public static ExamTypes[] MapFrom ( DataSet ds )
        {
            List< ExamTypes> returnValues = new List< ExamTypes> ( ) ;

            if (ds == null) throw new ApplicationException("Cannot map to dataset null.");
            if (ds.Tables[TABLE_NAME].Rows.Count == 0) return returnValues.ToArray();
            if (ds .Tables [ TABLE_NAME ] == null) throw new ApplicationException ( "Cannot find table [velveria].[ExamTypes] in DataSet." ) ;
            if (ds .Tables [ TABLE_NAME ].Rows .Count < 1) throw new ApplicationException ( "Table [velveria].[ExamTypes] is empty." ) ;
            foreach ( DataRow dr in ds .Tables [ TABLE_NAME ].Rows )
            {
                ExamTypes value = new ExamTypes () ;
                value .MapFrom ( dr ) ;
                returnValues .Add ( value ) ;
            }

            return returnValues .ToArray ( ) ;
        }

        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static ExamTypes Get ( string examTypeID, string schoolID )
        {
            DataSet ds = null ;
            // CreateDatabase with no name uses the default database from configuration.
            Database dB = DatabaseFactory .CreateDatabase ( ) ;
            string sqlCommand = "[velveria].ExamTypes_SELECT" ;
            // Values fill the procedure's parameters positionally, so the key pair must follow the
            // procedure's parameter order.
            DbCommand dbCommand = dB .GetStoredProcCommand ( sqlCommand, examTypeID
            ,schoolID
            ) ;
            ds = dB .ExecuteDataSet ( dbCommand ) ;

            // No rows means no record for the pair and is reported as an ApplicationException; if
            // several rows come back, only the first is mapped below.
            if (ds == null || ds.Tables[0].Rows.Count == 0) throw new ApplicationException("Could not get ExamTypes ID:" + examTypeID.ToString() + schoolID.ToString() + " from Database.");
            ds.Tables[0].TableName = TABLE_NAME;
            ExamTypes returnValue = new ExamTypes () ;
            returnValue .MapFrom ( ds .Tables [ 0 ].Rows [ 0 ] ) ;
            return returnValue ;
        }

        /// <summary>
        /// Uses no instance state; the property-based overloads pass the object's own fields. The
        /// seven values fill the procedure's parameters by position, so the argument order must
        /// follow the procedure. A percentage or sortIndex without a value is boxed as a null
        /// reference, and any scalar result is discarded.
        /// </summary>
        public void Insert( string examTypeID, string examType, string schoolID, Nullable< decimal> percentage, string scoreTypeID, string classGroupID, Nullable< int> sortIndex, DbTransaction transaction )
        {
            Database dB = DatabaseFactory .CreateDatabase ( ) ;
            string sqlCommand = "[velveria].ExamTypes_INSERT" ;
            DbCommand dbCommand = dB .GetStoredProcCommand ( sqlCommand
            ,examTypeID
            ,examType
            ,schoolID
            ,percentage
            ,scoreTypeID
            ,classGroupID
            ,sortIndex
            ) ;
            // Without a transaction the command runs on its own; with one, it joins the caller's
            // transaction.
            if(transaction == null ) dB .ExecuteScalar ( dbCommand ) ;
            else dB.ExecuteScalar(dbCommand, transaction);
        }

        [DataObjectMethod(DataObjectMethodType.Insert, true)]
        public void Insert( string examTypeID, string examType, string schoolID, Nullable< decimal> percentage, string scoreTypeID, string classGroupID, Nullable< int> sortIndex )
        {
            Insert(examTypeID, examType, schoolID, percentage, scoreTypeID, classGroupID, sortIndex,null);
        }

        public void Insert ( DbTransaction transaction )
        {
            Insert(ExamTypeID, ExamType, SchoolID, Percentage, ScoreTypeID, ClassGroupID, SortIndex,transaction);
        }

        public void Insert ( )
        {
            Insert ( null ) ;
        }

        /// <summary>
        /// Binds all seven values by parameter name after DiscoverParameters, so the order of the
        /// assignments does not matter, but each name must exist on the procedure.
        /// </summary>
        public static void Update( string examTypeID, string examType, string schoolID, Nullable< decimal> percentage, string scoreTypeID, string classGroupID, Nullable< int> sortIndex, DbTransaction transaction )
        {
            Database dB = DatabaseFactory .CreateDatabase ( ) ;
            String sqlCommand = "[velveria].ExamTypes_UPDATE" ;
            DbCommand dbCommand = dB .GetStoredProcCommand ( sqlCommand ) ;
            dB .DiscoverParameters ( dbCommand ) ;
            dbCommand .Parameters [ "@examTypeID" ].Value = ( object ) examTypeID ?? DBNull .Value ;
            dbCommand .Parameters [ "@examType" ].Value = ( object ) examType ?? DBNull .Value ;
            dbCommand .Parameters [ "@schoolID" ].Value = ( object ) schoolID ?? DBNull .Value ;
            // Boxing a decimal? that has no value gives null, so ?? turns it into DBNull.Value; a
            // value of 25m is boxed and sent as 25.
            dbCommand .Parameters [ "@percentage" ].Value = ( object ) percentage ?? DBNull .Value ;
            dbCommand .Parameters [ "@scoreTypeID" ].Value = ( object ) scoreTypeID ?? DBNull .Value ;
            dbCommand .Parameters [ "@classGroupID" ].Value = ( object ) classGroupID ?? DBNull .Value ;
            dbCommand .Parameters [ "@sortIndex" ].Value = ( object ) sortIndex ?? DBNull .Value ;
            if ( transaction == null )
                dB .ExecuteNonQuery ( dbCommand ) ;
            else
                dB .ExecuteNonQuery ( dbCommand , transaction ) ;
            return ;
        }

        [DataObjectMethod(DataObjectMethodType.Update, true)]
        public static void Update( string examTypeID, string examType, string schoolID, Nullable< decimal> percentage, string scoreTypeID, string classGroupID, Nullable< int> sortIndex )
        {
            ExamTypes.Update(examTypeID, examType, schoolID, percentage, scoreTypeID, classGroupID, sortIndex, null);
        }

        public static void Update ( ExamTypes examTypes )
        {
            examTypes .Update ( ) ;
        }

        public static void Update ( ExamTypes examTypes , DbTransaction transaction )
        {
            examTypes .Update ( transaction ) ;
        }

        /// <summary>
        /// Sends this object's values through a data-adapter update rather than a direct call:
        /// SourceColumn ties each discovered parameter to a column that MapTo creates, so the
        /// adapter reads the parameter values from the row.
        /// </summary>
        public void Update ( DbTransaction transaction )
        {
            DataSet ds = null ;
            Database dB = DatabaseFactory .CreateDatabase ( ) ;
            String sqlCommand = "[velveria].ExamTypes_UPDATE" ;
            DbCommand dbCommand = dB .GetStoredProcCommand ( sqlCommand ) ;
            dB .DiscoverParameters ( dbCommand ) ;
            dbCommand .Parameters [ "@examTypeID" ].SourceColumn = "ExamTypeID" ;
            dbCommand .Parameters [ "@examType" ].SourceColumn = "ExamType" ;
            dbCommand .Parameters [ "@schoolID" ].SourceColumn = "SchoolID" ;
            dbCommand .Parameters [ "@percentage" ].SourceColumn = "Percentage" ;
            dbCommand .Parameters [ "@scoreTypeID" ].SourceColumn = "ScoreTypeID" ;
            dbCommand .Parameters [ "@classGroupID" ].SourceColumn = "ClassGroupID" ;
            // The source column name must be spelled exactly as MapTo spells it, sortIndex, or the
            // adapter cannot find the value for this parameter.
            dbCommand .Parameters [ "@sortIndex" ].SourceColumn = "sortIndex" ;

            ds = new DataSet ( ) ;
            MapTo ( ds ) ;
            // AcceptChanges turns the newly added row into Unchanged, and SetModified then marks
            // it Modified. Left as Added, the row would need the insert command, which is null
            // here, and SetModified only accepts an Unchanged row.
            ds .AcceptChanges ( ) ;
            ds .Tables[0].Rows[0].SetModified();
            // Only an update command is supplied, which matches the single Modified row.
            if ( transaction == null )
                dB .UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
            else
                dB .UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
            return ;
        }

        public void Update ( )
        {
            Update ( ( DbTransaction ) null ) ;
        }

        /// <summary>
        /// Identifies the row by both keys, passed positionally in procedure order.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Delete, false)]
        public static void Delete ( string examTypeID, string schoolID, DbTransaction transaction )
        {
            Database dB = DatabaseFactory .CreateDatabase ( ) ;
            string sqlCommand = "[velveria].ExamTypes_DELETE" ;
            DbCommand dbCommand = dB .GetStoredProcCommand ( sqlCommand, examTypeID
            ,schoolID
            ) ;
            if ( transaction != null )
                dB .ExecuteNonQuery ( dbCommand , transaction ) ;
            else
                dB .ExecuteNonQuery ( dbCommand ) ;
        }

        [DataObjectMethod(DataObjectMethodType.Delete, true)]
        public static void Delete ( string examTypeID, string schoolID  )
        {
            Delete(examTypeID, schoolID, null);
        }

        /// <summary>
        /// Works like the static Delete but takes the keys from ExamTypeID and SchoolID.
        /// </summary>
        public void Delete ( DbTransaction transaction )
        {
            Database dB = DatabaseFactory .CreateDatabase ( ) ;
            string sqlCommand = "[velveria].ExamTypes_DELETE" ;
            DbCommand dbCommand = dB .GetStoredProcCommand ( sqlCommand, ExamTypeID
            , SchoolID
            ) ;
            if ( transaction != null )
                dB .ExecuteNonQuery ( dbCommand , transaction ) ;
            else
                dB .ExecuteNonQuery ( dbCommand ) ;
        }

        public void Delete ( )
        {
            Delete ( null ) ;
        }

        /// <summary>
        /// Each argument goes to ExamTypes_SEARCH as a positional filter; how a null filter,
        /// including a nullable without a value, is treated depends on the procedure.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static ExamTypes[] Search( string examTypeID, string examType, string schoolID, Nullable< decimal> percentage, string scoreTypeID, string classGroupID, Nullable< int> sortIndex )
        {
            DataSet ds = null ;
            Database dB = DatabaseFactory .CreateDatabase ( ) ;
            string sqlCommand = "[velveria].ExamTypes_SEARCH" ;
            DbCommand dbCommand = dB .GetStoredProcCommand ( sqlCommand, examTypeID
            ,examType
            ,schoolID
            ,percentage
            ,scoreTypeID
            ,classGroupID
            ,sortIndex
            ) ;
            ds = dB .ExecuteDataSet ( dbCommand ) ;
            // Renaming the first result table lets MapFrom(DataSet) find it under TABLE_NAME.
            ds .Tables [ 0 ].TableName = TABLE_NAME ;
            return MapFrom ( ds ) ;
        }

        /// <summary>
        /// Search by example: the object's seven properties become the filters, in the order the
        /// procedure expects.
        /// </summary>
        public static ExamTypes[] Search( ExamTypes searchObject )
        {
            return Search(searchObject.ExamTypeID, searchObject.ExamType, searchObject.SchoolID, searchObject.Percentage, searchObject.ScoreTypeID, searchObject.ClassGroupID, searchObject.SortIndex);
        }

        /// <summary>
        /// Default Select method for ObjectDataSource; it passes null for every filter.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, true)]
        public static ExamTypes[] Search()
        {
            return Search(null, null, null, null, null, null, null);
        }
    }

}
