/*
 * Maps one dormitory record between a plain object and the Dormitory stored procedures of the
 * default Enterprise Library database. Get and Search run a procedure, rename the first result
 * table to TABLE_NAME and turn rows into objects through MapFrom. Insert, Update and Delete each
 * have a transaction overload and a null-transaction shortcut, and come in forms that take
 * explicit values or the object's own properties. Only the instance Update builds a one-row
 * DataSet with MapTo and sends it through a data adapter; the other writes call their procedure
 * directly.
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
    /// One row of [velveria].[Dormitory], identified by dorm ID together with school ID, as Get and
    /// Delete take both. The DataObject attributes expose the methods to ObjectDataSource, with
    /// true marking the default method.
    /// </summary>
    [Serializable ( ) , DataObject]
    public class Dormitory
    {
        /// <summary>
        /// Key under which the result table is looked up by MapFrom(DataSet), MapTo and
        /// UpdateDataSet, so every rename must use exactly this string.
        /// </summary>
        static readonly string TABLE_NAME = "[velveria].[Dormitory]" ;

        private string _dormID ;
        public string DormID { get { return _dormID ; } set { _dormID = value ; } }

        private string _schoolID ;
        public string SchoolID { get { return _schoolID ; } set { _schoolID = value ; } }

        /// <summary>
        /// Holds the Dormitory column; the property needs another name because a C# member cannot
        /// share the name of its enclosing class.
        /// </summary>
        private string _dormitory ;
        public string DormitoryProperty { get { return _dormitory ; } set { _dormitory = value ; } }

        private string _houseMaster ;
        public string HouseMaster { get { return _houseMaster ; } set { _houseMaster = value ; } }

        private string _idFormat ;
        public string IDFormat { get { return _idFormat ; } set { _idFormat = value ; } }

        /// <summary>
        /// Builds the five columns and one row from the current properties, so call it only on a
        /// new DataSet, as Update does; adding the same column names again to an existing table
        /// would throw a DuplicateNameException. The column names must match the SourceColumn
        /// values set in Update(DbTransaction).
        /// </summary>
        protected void MapTo ( DataSet ds )
        {
            if (ds == null) ds = new DataSet ( ) ;
            if(ds .Tables [ "TABLE_NAME" ] == null) ds .Tables .Add ( TABLE_NAME ) ;

            ds .Tables [ TABLE_NAME ].Columns .Add ( "DormID" , typeof ( string ) ) ;
            ds .Tables [ TABLE_NAME ].Columns .Add ( "SchoolID" , typeof ( string ) ) ;
            ds .Tables [ TABLE_NAME ].Columns .Add ( "Dormitory" , typeof ( string ) ) ;
            ds .Tables [ TABLE_NAME ].Columns .Add ( "HouseMaster" , typeof ( string ) ) ;
            ds .Tables [ TABLE_NAME ].Columns .Add ( "IDFormat" , typeof ( string ) ) ;

            DataRow dr = ds .Tables [ TABLE_NAME ].NewRow ( ) ;
            // A null property is stored as DBNull.Value so the adapter sends a database null; each
            // column below follows the same pattern.
            if(DormID == null) dr [ "DormID" ] = DBNull .Value ; else dr [ "DormID" ] = DormID ;
            if(SchoolID == null) dr [ "SchoolID" ] = DBNull .Value ; else dr [ "SchoolID" ] = SchoolID ;
            if(DormitoryProperty == null) dr [ "Dormitory" ] = DBNull .Value ; else dr [ "Dormitory" ] = DormitoryProperty ;
            if(HouseMaster == null) dr [ "HouseMaster" ] = DBNull .Value ; else dr [ "HouseMaster" ] = HouseMaster ;
            if(IDFormat == null) dr [ "IDFormat" ] = DBNull .Value ; else dr [ "IDFormat" ] = IDFormat ;
            ds .Tables [ TABLE_NAME ].Rows .Add ( dr ) ;
        }

        protected void MapFrom ( DataRow dr )
        {
            // Reverses MapTo: a DBNull cell yields null, and any other value goes through
            // Convert.ToString, so a non-string column still loads as text.
            DormID = ( string ) ( dr [ "DormID" ] == DBNull .Value ? DormID = null : Convert .ToString ( dr [ "DormID" ] ) ) ;
            SchoolID = ( string ) ( dr [ "SchoolID" ] == DBNull .Value ? SchoolID = null : Convert .ToString ( dr [ "SchoolID" ] ) ) ;
            DormitoryProperty = ( string ) ( dr [ "Dormitory" ] == DBNull .Value ? DormitoryProperty = null : Convert .ToString ( dr [ "Dormitory" ] ) ) ;
            HouseMaster = ( string ) ( dr [ "HouseMaster" ] == DBNull .Value ? HouseMaster = null : Convert .ToString ( dr [ "HouseMaster" ] ) ) ;
            IDFormat = ( string ) ( dr [ "IDFormat" ] == DBNull .Value ? IDFormat = null : Convert .ToString ( dr [ "IDFormat" ] ) ) ;
        }

        /// <summary>
        /// Turns each row of the table named TABLE_NAME into a new Dormitory, in row order. An
        /// empty table gives an empty array and a null DataSet throws ApplicationException, so
        /// callers must rename the result table before calling, as Search does.
        /// </summary>
        public static Dormitory[] MapFrom ( DataSet ds )
        {
            List< Dormitory> returnValues = new List< Dormitory> ( ) ;

            if (ds == null) throw new ApplicationException("Cannot map to dataset null.");
            if (ds.Tables[TABLE_NAME].Rows.Count == 0) return returnValues.ToArray();
            if (ds .Tables [ TABLE_NAME ] == null) throw new ApplicationException ( "Cannot find table [velveria].[Dormitory] in DataSet." ) ;
            if (ds .Tables [ TABLE_NAME ].Rows .Count < 1) throw new ApplicationException ( "Table [velveria].[Dormitory] is empty." ) ;
            foreach ( DataRow dr in ds .Tables [ TABLE_NAME ].Rows )
            {
                Dormitory value = new Dormitory () ;
                value .MapFrom ( dr ) ;
                returnValues .Add ( value ) ;
            }

            return returnValues .ToArray ( ) ;
        }

        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static Dormitory Get ( string dormID, string schoolID )
        {
            DataSet ds = null ;
            // CreateDatabase with no name uses the default database from configuration.
            Database dB = DatabaseFactory .CreateDatabase ( ) ;
            string sqlCommand = "[velveria].Dormitory_SELECT" ;
            // This overload fills the procedure's parameters positionally from the given values,
            // so their order must follow the procedure's parameter order.
            DbCommand dbCommand = dB .GetStoredProcCommand ( sqlCommand, dormID
            , schoolID
            ) ;
            ds = dB .ExecuteDataSet ( dbCommand ) ;
            // No rows means no record for the pair and is reported as an ApplicationException; if
            // several rows come back, only the first is mapped below.
            if (ds == null || ds.Tables[0].Rows.Count == 0) throw new ApplicationException("Could not get Dormitory ID:" + dormID.ToString() + schoolID.ToString() + " from Database.");
            ds.Tables[0].TableName = TABLE_NAME;
            Dormitory returnValue = new Dormitory () ;
            returnValue .MapFrom ( ds .Tables [ 0 ].Rows [ 0 ] ) ;
            return returnValue ;
        }

        /// <summary>
        /// Uses no instance state; the property-based overloads feed the object's own fields into
        /// it, and any scalar result is discarded.
        /// </summary>
        public void Insert( string dormID, string schoolID, string dormitory, string houseMaster, string idFormat, DbTransaction transaction )
        {
            Database dB = DatabaseFactory .CreateDatabase ( ) ;
            string sqlCommand = "[velveria].Dormitory_INSERT" ;
            DbCommand dbCommand = dB .GetStoredProcCommand ( sqlCommand
            , dormID
            , schoolID
            ,dormitory
            ,houseMaster
            , idFormat
            ) ;
            // Without a transaction the command runs on its own; with one, it joins the caller's
            // transaction.
            if(transaction == null ) dB .ExecuteScalar ( dbCommand ) ;
            else dB.ExecuteScalar(dbCommand, transaction);
        }

        [DataObjectMethod(DataObjectMethodType.Insert, true)]
        public void Insert( string dormID, string schoolID, string dormitory, string houseMaster, string idFormat )
        {
            Insert(dormID, schoolID, dormitory, houseMaster, idFormat, null);
        }

        public void Insert ( DbTransaction transaction )
        {
            Insert(DormID, SchoolID, DormitoryProperty, HouseMaster, IDFormat, transaction);
        }

        public void Insert ( )
        {
            Insert ( null ) ;
        }

        /// <summary>
        /// Binds values by parameter name after DiscoverParameters, so the order of the assignments
        /// does not matter, but each name must exist on the procedure.
        /// </summary>
        public static void Update( string dormID, string schoolID, string dormitory, string houseMaster, string idFormat, DbTransaction transaction )
        {
            Database dB = DatabaseFactory .CreateDatabase ( ) ;
            String sqlCommand = "[velveria].Dormitory_UPDATE" ;
            DbCommand dbCommand = dB .GetStoredProcCommand ( sqlCommand ) ;
            dB .DiscoverParameters ( dbCommand ) ;
            dbCommand .Parameters [ "@dormID" ].Value = dormID ;
            dbCommand .Parameters [ "@schoolID" ].Value = schoolID ;
            // The cast to object lets ?? replace a null string with DBNull.Value, which the
            // provider sends as a database null.
            dbCommand .Parameters [ "@dormitory" ].Value = (object)dormitory ?? DBNull.Value ;
            dbCommand .Parameters [ "@houseMaster" ].Value = (object)houseMaster ?? DBNull.Value ;
            dbCommand .Parameters [ "@idFormat" ].Value = (object)idFormat ?? DBNull.Value ;
            if ( transaction == null )
                dB .ExecuteNonQuery ( dbCommand ) ;
            else
                dB .ExecuteNonQuery ( dbCommand , transaction ) ;
            return ;
        }

        [DataObjectMethod(DataObjectMethodType.Update, true)]
        public static void Update( string dormID, string schoolID, string dormitory, string houseMaster, string idFormat )
        {
            Dormitory.Update(dormID, schoolID, dormitory, houseMaster, idFormat, null);
        }

        public static void Update ( Dormitory dormitory )
        {
            dormitory .Update ( ) ;
        }

        public static void Update ( Dormitory dormitory , DbTransaction transaction )
        {
            dormitory .Update ( transaction ) ;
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
            String sqlCommand = "[velveria].Dormitory_UPDATE" ;
            DbCommand dbCommand = dB .GetStoredProcCommand ( sqlCommand ) ;
            dB .DiscoverParameters ( dbCommand ) ;
            dbCommand .Parameters [ "@dormID" ].SourceColumn = "DormID" ;
            dbCommand .Parameters [ "@schoolID" ].SourceColumn = "SchoolID" ;
            dbCommand .Parameters [ "@dormitory" ].SourceColumn = "Dormitory" ;
            dbCommand .Parameters [ "@houseMaster" ].SourceColumn = "HouseMaster" ;
            dbCommand .Parameters [ "@idFormat" ].SourceColumn = "IDFormat" ;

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
        public static void Delete ( string dormID, string schoolID, DbTransaction transaction )
        {
            Database dB = DatabaseFactory .CreateDatabase ( ) ;
            string sqlCommand = "[velveria].Dormitory_DELETE" ;
            DbCommand dbCommand = dB .GetStoredProcCommand ( sqlCommand, dormID
            , schoolID
            ) ;
            if ( transaction != null )
                dB .ExecuteNonQuery ( dbCommand , transaction ) ;
            else
                dB .ExecuteNonQuery ( dbCommand ) ;
        }

        [DataObjectMethod(DataObjectMethodType.Delete, true)]
        public static void Delete ( string dormID, string schoolID  )
        {
            Delete(dormID, schoolID, null);
        }

        /// <summary>
        /// Works like the static Delete but takes the keys from DormID and SchoolID.
        /// </summary>
        public void Delete ( DbTransaction transaction )
        {
            Database dB = DatabaseFactory .CreateDatabase ( ) ;
            string sqlCommand = "[velveria].Dormitory_DELETE" ;
            DbCommand dbCommand = dB .GetStoredProcCommand ( sqlCommand, DormID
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
        /// Each argument goes to Dormitory_SEARCH as a filter; how a null filter is treated depends
        /// on the procedure.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static Dormitory[] Search( string dormID, string schoolID, string dormitory, string houseMaster, string idFormat )
        {
            DataSet ds = null ;
            Database dB = DatabaseFactory .CreateDatabase ( ) ;
            string sqlCommand = "[velveria].Dormitory_SEARCH" ;
            DbCommand dbCommand = dB .GetStoredProcCommand ( sqlCommand, dormID
            , schoolID
            ,dormitory
            ,houseMaster
            , idFormat
            ) ;
            ds = dB .ExecuteDataSet ( dbCommand ) ;
            // Renaming the first result table lets MapFrom(DataSet) find it under TABLE_NAME.
            ds .Tables [ 0 ].TableName = TABLE_NAME ;
            return MapFrom ( ds ) ;
        }

        public static Dormitory[] Search ( Dormitory searchObject )
        {
            // Search by example: the object's five properties become the filters, in the order the
            // procedure expects.
            return Search(searchObject.DormID, searchObject.SchoolID, searchObject.DormitoryProperty, searchObject.HouseMaster, searchObject.IDFormat);
        }

        /// <summary>
        /// Default Select method for ObjectDataSource; it passes null for every filter.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, true)]
        public static Dormitory[] Search()
        {
            return Search(null, null, null, null, null);
        }
    }

}
