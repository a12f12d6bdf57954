/*
 * Maps rows of a score-type table between stored procedures and plain objects keyed by a
 * score-type ID together with a school ID. Get and Search run a stored procedure, rename the first
 * result table to TABLE_NAME and turn each row into an instance through the row-level MapFrom.
 * Inserts and deletes pass values straight to their procedures, while the instance Update builds a
 * one-row DataSet with MapTo and pushes it through a data adapter update. Every write can join a
 * caller-supplied DbTransaction or, when that argument is null, runs on its own. Null properties
 * travel to the database as DBNull and come back as null.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Web;
using System.ComponentModel;
using System.Data.Common;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
    /// <summary>
    /// The DataObject attribute, together with the DataObjectMethod attributes below, lets
    /// design-time data-source controls list these methods; a true flag marks the default method
    /// for that kind of operation.
    /// </summary>
    [Serializable()]
    [DataObject()]
    public class ScoreTypes
    {
        /// <summary>
        /// Name given to the in-memory DataTable, not a query target: Get and Search rename their
        /// result table to it, MapFrom(DataSet) reads it, and the instance Update passes it to
        /// UpdateDataSet, so all of these must agree on this one string.
        /// </summary>
        private static readonly string TABLE_NAME = "[velveria].[ScoreTypes]";
        #region Member Variables
        // Primary Keys
        private string _scoreTypeID;
        private string _schoolID;

        // Other Member Variables
        private string _scoreType;
        /// <summary>
        /// Nullable so that a missing database value can round-trip as null instead of being turned
        /// into zero.
        /// </summary>
        private decimal? _percentage;
        private string _classGroupID;
        private int? _sortIndex;

        #endregion

        #region Public Properties

        public string ScoreTypeID
        {
            get { return _scoreTypeID; }
            set
            {
                _scoreTypeID = value;
            }
        }

        public string SchoolID
        {
            get { return _schoolID; }
            set
            {
                _schoolID = value;
            }
        }

        public string ScoreType
        {
            get { return _scoreType; }
            set
            {
                _scoreType = value;
            }
        }

        public decimal? Percentage
        {
            get { return _percentage; }
            set
            {
                _percentage = value;
            }
        }

        public string ClassGroupID
        {
            get { return _classGroupID; }
            set
            {
                _classGroupID = value;
            }
        }

        public int? SortIndex
        {
            get { return _sortIndex; }
            set
            {
                _sortIndex = value;
            }
        }


        #endregion
	
        #region Map To

        /// <summary>
        /// Adds the six columns and then one row built from the current properties, turning each
        /// null reference or empty nullable into DBNull so the DataRow accepts it. The column
        /// names, including the lower-case percentage and sortIndex, must match the SourceColumn
        /// strings set in Update(DbTransaction) or the adapter will not find the values.
        /// </summary>
        protected void MapTo(DataSet ds)
        {
            if (ds == null)
                ds = new DataSet();

            if (ds.Tables["TABLE_NAME"] == null)	
                ds.Tables.Add(TABLE_NAME);

            ds.Tables[TABLE_NAME].Columns.Add("ScoreTypeID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("ScoreType", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("percentage", typeof(decimal));
            ds.Tables[TABLE_NAME].Columns.Add("ClassGroupID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("sortIndex", typeof(int));

            DataRow dr = ds.Tables[TABLE_NAME].NewRow();
            if (ScoreTypeID == null)
                dr["ScoreTypeID"] = DBNull.Value;
            else
                dr["ScoreTypeID"] = ScoreTypeID;
            if (SchoolID == null)
                dr["SchoolID"] = DBNull.Value;
            else
                dr["SchoolID"] = SchoolID;
            if (ScoreType == null)
                dr["ScoreType"] = DBNull.Value;
            else
                dr["ScoreType"] = ScoreType;
            if (! Percentage.HasValue)
                dr["percentage"] = DBNull.Value;
            else
                dr["percentage"] = Percentage;
            if (ClassGroupID == null)
                dr["ClassGroupID"] = DBNull.Value;
            else
                dr["ClassGroupID"] = ClassGroupID;
            if (! SortIndex.HasValue)
                dr["sortIndex"] = DBNull.Value;
            else
                dr["sortIndex"] = SortIndex;
            ds.Tables[TABLE_NAME].Rows.Add(dr);
        }
	
        #endregion
	
        #region Map From

        /// <summary>
        /// Copies one row into this instance; each column that holds DBNull becomes null, anything
        /// else is converted with Convert, for example a stored 25.5 becomes Percentage 25.5m and
        /// an integer 3 becomes SortIndex 3.
        /// </summary>
        protected void MapFrom(DataRow dr)
        {
            if (dr["ScoreTypeID"] == System.DBNull.Value)
                ScoreTypeID = null;
            else
                ScoreTypeID = Convert.ToString(dr["ScoreTypeID"]);
            if (dr["SchoolID"] == System.DBNull.Value)
                SchoolID = null;
            else
                SchoolID = Convert.ToString(dr["SchoolID"]);
            if (dr["ScoreType"] == System.DBNull.Value)
                ScoreType = null;
            else
                ScoreType = Convert.ToString(dr["ScoreType"]);
            if (dr["percentage"] == System.DBNull.Value)
                Percentage = null;
            else
                Percentage = Convert.ToDecimal(dr["percentage"]);
            if (dr["ClassGroupID"] == System.DBNull.Value)
                ClassGroupID = null;
            else
                ClassGroupID = Convert.ToString(dr["ClassGroupID"]);
            if (dr["sortIndex"] == System.DBNull.Value)
                SortIndex = null;
            else
                SortIndex = Convert.ToInt32(dr["sortIndex"]);
        }

        /// <summary>
        /// Builds one instance per row of the table named TABLE_NAME, so callers must rename their
        /// result table first, as Get and Search do. A table with no rows yields an empty array
        /// rather than null.
        /// </summary>
        public static ScoreTypes[] MapFrom(DataSet ds)
        {
            List<ScoreTypes> alScoreTypess = new List<ScoreTypes>();

            if (ds == null)
                throw new ApplicationException("Cannot map to dataset null.");

            if (ds.Tables[TABLE_NAME].Rows.Count == 0)
                return alScoreTypess.ToArray();

            if (ds.Tables[TABLE_NAME] == null)
                throw new ApplicationException("Cannot find table " + TABLE_NAME + " in DataSet.");
		
            if (ds.Tables[TABLE_NAME].Rows.Count < 1)
                throw new ApplicationException("Table " + TABLE_NAME + " is empty.");
	
            foreach(DataRow dr in ds.Tables[TABLE_NAME].Rows)
            {
                ScoreTypes instance = new ScoreTypes();
                instance.MapFrom(dr);
                alScoreTypess.Add(instance);
            }
            return alScoreTypess.ToArray();
        }
	
        #endregion

        #region Select
	
        /// <summary>
        /// Fetches a single record by its two key values and fills a new instance from the first
        /// row of the first result table; an empty result raises ApplicationException instead of
        /// returning null.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static ScoreTypes Get(string scoreTypeID, string schoolID)
        {
            ScoreTypes instance = new ScoreTypes();

            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].ScoreTypes_SELECT";
	
            // Enterprise Library discovers the procedure's parameters and assigns these values by
            // position, so their order must follow the procedure's parameter list.
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand
                , scoreTypeID
                , schoolID
                );
	
            DataSet ds = database.ExecuteDataSet(dbCommand);
            if ((ds == null) || (ds.Tables[0].Rows.Count == 0))
                throw new ApplicationException("Could not get ScoreTypes ID:" + scoreTypeID.ToString() + schoolID.ToString() + " from Database.");
	
            ds.Tables[0].TableName = TABLE_NAME;
            instance.MapFrom(ds.Tables[0].Rows[0]);
            return instance;
        }
	
        #endregion
	
        #region Insert
	    
        /// <summary>
        /// The positional values must be in the same order as the insert procedure's parameters.
        /// ExecuteScalar is used, but its return value is discarded, so the caller gets no
        /// generated value back.
        /// </summary>
        public void Insert(string scoreTypeID,string schoolID,string scoreType,decimal? percentage,string classGroupID,int? sortIndex,DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].ScoreTypes_INSERT";
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, scoreTypeID, schoolID, scoreType, percentage, classGroupID, sortIndex);
            if (transaction == null)
                database.ExecuteScalar(dbCommand);
            else
                database.ExecuteScalar(dbCommand, transaction);
        }

        [DataObjectMethod(DataObjectMethodType.Insert, true)]
        public void Insert(string scoreTypeID,string schoolID,string scoreType,decimal? percentage,string classGroupID,int? sortIndex)
        {
            Insert(scoreTypeID, schoolID, scoreType, percentage, classGroupID, sortIndex, null);
        }

	    /// <summary>
	    /// Inserts the values currently held in the properties, joining the given transaction.
	    /// </summary>
	    public void Insert(DbTransaction transaction)
	    {
		    Insert(ScoreTypeID, SchoolID, ScoreType, Percentage, ClassGroupID, SortIndex, transaction);
	    }

	    public void Insert()
	    {
		    Insert(ScoreTypeID, SchoolID, ScoreType, Percentage, ClassGroupID, SortIndex, null);
	    }
	
        #endregion
	
        #region Update
	
        /// <summary>
        /// Unlike the positional calls elsewhere, this overload first asks the server for the
        /// procedure's parameter list with DiscoverParameters, so each value can be set by name
        /// below.
        /// </summary>
        public static void Update(string scoreTypeID, string schoolID, string scoreType, decimal? percentage, string classGroupID,int? sortIndex, DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].ScoreTypes_UPDATE";
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
            
            database.DiscoverParameters(dbCommand);
	

            // Casting to object boxes an empty nullable as null, so the coalesce sends DBNull; for
            // example percentage null becomes DBNull, while 40m is sent as 40.
            dbCommand.Parameters["@scoreTypeID"].Value = (object)scoreTypeID ?? DBNull.Value;
            dbCommand.Parameters["@schoolID"].Value = (object)schoolID ?? DBNull.Value;
            dbCommand.Parameters["@scoreType"].Value = (object)scoreType ?? DBNull.Value;
            dbCommand.Parameters["@percentage"].Value = (object)percentage ?? DBNull.Value;
            dbCommand.Parameters["@classGroupID"].Value = (object)classGroupID ?? DBNull.Value;
            dbCommand.Parameters["@sortIndex"].Value = (object)sortIndex ?? DBNull.Value;

            if (transaction == null)
                database.ExecuteNonQuery(dbCommand);
            else
                database.ExecuteNonQuery(dbCommand, transaction);
        }
	
        [DataObjectMethod(DataObjectMethodType.Update, true)]
        public static void Update(string scoreTypeID,string schoolID,string scoreType,decimal? percentage,string classGroupID,int? sortIndex)
        {
            Update(scoreTypeID, schoolID, scoreType, percentage, classGroupID, sortIndex, null);
        }	
		
        /// <summary>
        /// Delegates to the instance Update, which writes through the DataSet path rather than
        /// through the parameter-setting overload above.
        /// </summary>
        public static void Update(ScoreTypes scoreTypes)
        {
            scoreTypes.Update();
        }
	
        public static void Update(ScoreTypes scoreTypes, DbTransaction transaction)
        {
            scoreTypes.Update(transaction);
        }
	
        /// <summary>
        /// Pushes this instance through a data adapter: each discovered parameter is tied to a
        /// DataSet column by SourceColumn, and the adapter copies the row's values into them when
        /// it runs the update command.
        /// </summary>
        public void Update(DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].ScoreTypes_UPDATE";
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
            
            database.DiscoverParameters(dbCommand);
	

            dbCommand.Parameters["@scoreTypeID"].SourceColumn = "ScoreTypeID";
            dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
            dbCommand.Parameters["@scoreType"].SourceColumn = "ScoreType";
            dbCommand.Parameters["@percentage"].SourceColumn = "percentage";
            dbCommand.Parameters["@classGroupID"].SourceColumn = "ClassGroupID";
            dbCommand.Parameters["@sortIndex"].SourceColumn = "sortIndex";

            DataSet ds = new DataSet();
            // MapTo leaves the new row in the Added state; AcceptChanges makes it Unchanged, which
            // SetModified requires (it throws for an Added row), and the Modified state is what
            // makes the adapter run the update command and not an insert.
            MapTo(ds);
            ds.AcceptChanges();
            ds.Tables[0].Rows[0].SetModified();
	
            // Insert and delete commands are passed as null because the only row is Modified; with
            // a transaction the transactional overload is used in place of
            // UpdateBehavior.Standard.
            if (transaction == null)
                database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
            else
                database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
        }
	
        public void Update()
        {
            Update((DbTransaction)null);
        }
	
        #endregion
	
        #region Delete
	    
        /// <summary>
        /// Removes the record matching both key values; the values are bound by position, so they
        /// must follow the delete procedure's parameter order.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Delete, false)]
        public static void Delete(string scoreTypeID,string schoolID, DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].ScoreTypes_DELETE";
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, scoreTypeID, schoolID);
            if (transaction != null)
            {
                database.ExecuteNonQuery(dbCommand, transaction);
            }
            else
            {
                database.ExecuteNonQuery(dbCommand);
            }
        }

        [DataObjectMethod(DataObjectMethodType.Delete, true)]
        public static void Delete(string scoreTypeID,string schoolID)
        {
            Delete(scoreTypeID, schoolID, null);
        }

        /// <summary>
        /// Same delete as the static overload, but the key comes from this instance's ScoreTypeID
        /// and SchoolID properties.
        /// </summary>
        public void Delete(DbTransaction transaction)
	    {
		    Database database = DatabaseFactory.CreateDatabase();
		    string sqlCommand = "[velveria].ScoreTypes_DELETE";
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, ScoreTypeID, SchoolID);
            if (transaction != null)
            {
                database.ExecuteNonQuery(dbCommand, transaction);
            }
            else
            {
                database.ExecuteNonQuery(dbCommand);
            }
	    }
	
        public void Delete()
        {
            Delete((DbTransaction)null);
        }
	
        #endregion
	
        #region Search
	
        /// <summary>
        /// Sends every criterion to the search procedure by position, with null arguments passed
        /// along as given; how the procedure treats those nulls is decided in the database. The
        /// first result table is renamed so MapFrom(DataSet) can find it.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static ScoreTypes[] Search(string scoreTypeID,string schoolID,string scoreType,decimal? percentage,string classGroupID,int? sortIndex)
        {
            
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].ScoreTypes_SEARCH";
	
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand
                , scoreTypeID
                , schoolID
                , scoreType
                , percentage
                , classGroupID
                , sortIndex
                );
	
            DataSet ds = database.ExecuteDataSet(dbCommand);
            ds.Tables[0].TableName = TABLE_NAME;
            return MapFrom(ds);
        }
        
        /// <summary>
        /// Uses a partly filled instance as the criteria, reading all six of its properties.
        /// </summary>
        public static ScoreTypes[] Search(ScoreTypes searchObject)
        {
            return Search(searchObject.ScoreTypeID, searchObject.SchoolID, searchObject.ScoreType, searchObject.Percentage, searchObject.ClassGroupID, searchObject.SortIndex);
        }
	
        /// <summary>
        /// Default select method for data-source controls; it passes null for every criterion.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, true)]
        public static ScoreTypes[] Search()
        {
            return Search(null, null, null, null, null, null);
        }
	
        #endregion	
    }
}
