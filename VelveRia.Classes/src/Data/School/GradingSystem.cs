using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using Microsoft.Practices.EnterpriseLibrary.Data;
using System.ComponentModel;

namespace VelveRia.Classes.Data.School
{
    /// <summary>
    /// Represents an object for table [velveria].[GradingSystem]
    /// </summary>
    [Serializable()]
    [DataObject()]
    public class GradingSystem
    {
        #region Instance Fields

        /// <summary>
        /// Each field mirrors one column of [velveria].[GradingSystem]. MarksFrom and MarksTo are
        /// decimal so a band edge can carry fractions, e.g. 49.5.
        /// </summary>
        private string _gradeID;
        private string _schoolID;
        private Nullable<decimal> _marksFrom;
        private Nullable<decimal> _marksTo;
        private string _grade;
        private Nullable<short> _points;
        private string _remark;
        private string _classGroupID;
        #endregion

        #region Public Properties

        /// <summary>
        /// Property for GradeID of the GradingSystem object
        /// </summary>
        public string GradeID
        {
            get { return _gradeID; }
            set
            {
                _gradeID = value;
            }
        }

        /// <summary>
        /// Property for SchoolID of the GradingSystem object
        /// </summary>
        public string SchoolID
        {
            get { return _schoolID; }
            set
            {
                _schoolID = value;
            }
        }

        /// <summary>
        /// Property for MarksFrom of the GradingSystem object
        /// </summary>
        public Nullable<decimal> MarksFrom
        {
            get { return _marksFrom; }
            set
            {
                _marksFrom = value;
            }
        }

        /// <summary>
        /// Property for MarksTo of the GradingSystem object
        /// </summary>
        public Nullable<decimal> MarksTo
        {
            get { return _marksTo; }
            set
            {
                _marksTo = value;
            }
        }

        /// <summary>
        /// Property for Grade of the GradingSystem object
        /// </summary>
        public string Grade
        {
            get { return _grade; }
            set
            {
                _grade = value;
            }
        }

        /// <summary>
        /// Property for Points of the GradingSystem object
        /// </summary>
        public Nullable<short> Points
        {
            get { return _points; }
            set
            {
                _points = value;
            }
        }

        /// <summary>
        /// Property for Remark of the GradingSystem object
        /// </summary>
        public string Remark
        {
            get { return _remark; }
            set
            {
                _remark = value;
            }
        }

        /// <summary>
        /// Property for ClassGroupID of the GradingSystem object
        /// </summary>
        public string ClassGroupID
        {
            get { return _classGroupID; }
            set
            {
                _classGroupID = value;
            }
        }
        #endregion
        
        #region Private Methods
        
        /// <summary>
        /// Maps GradingSystem to a dataset
        /// </summary>
        /// <param name="ds">The dataset to map</param>
        protected void MapTo(DataSet ds)
        {
            // Column names must match TABLE_NAME and the SourceColumn names in
            // Update(DbTransaction), or the parameters cannot pick up values from the row.
            DataRow dr;

            if (ds == null)
                ds = new DataSet();

            if (ds.Tables["TABLE_NAME"] == null)
                ds.Tables.Add(TABLE_NAME);

            // Points is Int16 to match the short property. MarksFrom and MarksTo are Decimal so
            // fractional marks keep their precision.
            ds.Tables[TABLE_NAME].Columns.Add("GradeID", typeof(String));
            ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(String));
            ds.Tables[TABLE_NAME].Columns.Add("MarksFrom", typeof(Decimal));
            ds.Tables[TABLE_NAME].Columns.Add("MarksTo", typeof(Decimal));
            ds.Tables[TABLE_NAME].Columns.Add("Grade", typeof(String));
            ds.Tables[TABLE_NAME].Columns.Add("Points", typeof(Int16));
            ds.Tables[TABLE_NAME].Columns.Add("Remark", typeof(String));
            ds.Tables[TABLE_NAME].Columns.Add("ClassGroupID", typeof(String));
            dr = ds.Tables[TABLE_NAME].NewRow();

            // A null property becomes DBNull.Value so the procedure receives a database NULL for
            // it.
            if (GradeID == null) dr["GradeID"] = DBNull.Value;
            else dr["GradeID"] = GradeID;
            if (SchoolID == null) dr["SchoolID"] = DBNull.Value;
            else dr["SchoolID"] = SchoolID;
            if (MarksFrom == null) dr["MarksFrom"] = DBNull.Value;
            else dr["MarksFrom"] = MarksFrom;
            if (MarksTo == null) dr["MarksTo"] = DBNull.Value;
            else dr["MarksTo"] = MarksTo;
            if (Grade == null) dr["Grade"] = DBNull.Value;
            else dr["Grade"] = Grade;
            if (Points == null) dr["Points"] = DBNull.Value;
            else dr["Points"] = Points;
            if (Remark == null) dr["Remark"] = DBNull.Value;
            else dr["Remark"] = Remark;
            if (ClassGroupID == null) dr["ClassGroupID"] = DBNull.Value;
            else dr["ClassGroupID"] = ClassGroupID;

            // This is the single row that Update(DbTransaction) marks as modified and sends.
            ds.Tables[TABLE_NAME].Rows.Add(dr); 
        }

        /// <summary>
        /// Maps GradingSystem from a DataRow
        /// </summary>
        /// <param name="dr">The DataRow to map</param>
        protected void MapFrom(DataRow dr)
        {
            // DBNull maps back to null. Other values are converted, so a Points value outside the
            // Int16 range (−32768..32767) throws an OverflowException.
            if (dr["GradeID"] == DBNull.Value) GradeID = null;
            else GradeID = Convert.ToString(dr["GradeID"]);
            if (dr["SchoolID"] == DBNull.Value) SchoolID = null;
            else SchoolID = Convert.ToString(dr["SchoolID"]);
            if (dr["MarksFrom"] == DBNull.Value) MarksFrom = null;
            else MarksFrom = Convert.ToDecimal(dr["MarksFrom"]);
            if (dr["MarksTo"] == DBNull.Value) MarksTo = null;
            else MarksTo = Convert.ToDecimal(dr["MarksTo"]);
            if (dr["Grade"] == DBNull.Value) Grade = null;
            else Grade = Convert.ToString(dr["Grade"]);
            if (dr["Points"] == DBNull.Value) Points = null;
            else Points = Convert.ToInt16(dr["Points"]);
            if (dr["Remark"] == DBNull.Value) Remark = null;
            else Remark = Convert.ToString(dr["Remark"]);
            if (dr["ClassGroupID"] == DBNull.Value) ClassGroupID = null;
            else ClassGroupID = Convert.ToString(dr["ClassGroupID"]);
        }

        /// <summary>
        /// Maps GradingSystem from a DataSet
        /// </summary>
        /// <param name="ds">The DataSet to map</param>
        public static GradingSystem[] MapFrom(DataSet ds)
        {
            // Each row of the TABLE_NAME table becomes one GradingSystem, in the order the
            // procedure returned them.
            List<GradingSystem> objectList = new List<GradingSystem>();
            DataRow dr;
            GradingSystem gradingSystem;

            // A null data set is an error, but zero rows gives an empty array, never null.
            if (ds == null)
                throw new ApplicationException("Cannot map to dataset null.");

            if (ds.Tables[TABLE_NAME].Rows.Count == 0)
                return objectList.ToArray(); //return empty list

            if (ds.Tables[TABLE_NAME] == null)
                throw new ApplicationException("Cannot find table [velveria].[GradingSystem] in DataSet.");

            if(!(ds.Tables[TABLE_NAME].Rows.Count >= 1))
                throw new ApplicationException("Table [velveria].[GradingSystem] is empty.");
            
            // Each row gets a new object, so no values carry over from one band to the next.
            foreach (DataRow row in ds.Tables[TABLE_NAME].Rows)
            {
                dr = row;
                gradingSystem = new GradingSystem();
                gradingSystem.MapFrom(dr);
                objectList.Add(gradingSystem);
            }

            return objectList.ToArray(); 
        }

        #endregion

        #region Public Methods

        /// <summary>
        /// Gets an GradingSystem object.
        /// </summary>
        /// <param name="gradeID">gradeID</param>
        /// <param name="schoolID">schoolID</param>
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static GradingSystem Get(string gradeID, string schoolID)
        {
            // The lookup key is gradeID plus schoolID, passed by position in the procedure's
            // parameter order.
            GradingSystem gradingSystem = new GradingSystem();
            Database dB = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].GradingSystem_SELECT";

            // The values are assigned to the discovered procedure parameters in order, so this
            // argument order must follow the procedure's signature.
            DbCommand dbCommand = dB.GetStoredProcCommand(sqlCommand
                , gradeID
                , schoolID
                );

            DataSet ds = dB.ExecuteDataSet(dbCommand);

            // No matching row throws rather than returning an empty object. The key parts are
            // joined with no separator, e.g. "G1" + "S7" gives "ID:G1S7".
            if (ds == null || ds.Tables[0].Rows.Count == 0)
                throw new ApplicationException("Could not get GradingSystem " + 
                    "ID:" + gradeID.ToString()+ schoolID.ToString() + 
                    " from Database.");
            ds.Tables[0].TableName = TABLE_NAME;
            // Only the first returned row is mapped.
            gradingSystem.MapFrom(ds.Tables[0].Rows[0]);

            return gradingSystem;
        }

        /// <summary>
        /// Insert "this" GradingSystem into the database.
        /// </summary>
        /// <param name="gradeID">gradeID</param>
        /// <param name="schoolID">schoolID</param>
        /// <param name="marksFrom">marksFrom</param>
        /// <param name="marksTo">marksTo</param>
        /// <param name="grade">grade</param>
        /// <param name="points">points</param>
        /// <param name="remark">remark</param>
        /// <param name="classGroupID">classGroupID</param>
        /// <param name="transaction">DbTransaction Object</param>
        public void Insert(string gradeID, string schoolID, Nullable<decimal> marksFrom, Nullable<decimal> marksTo, string grade, Nullable<short> points, string remark, string classGroupID, DbTransaction transaction)
        {
            Database dB = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].GradingSystem_INSERT";

                // The order must match the insert procedure's parameters: gradeID, schoolID,
                // marksFrom, marksTo, grade, points, remark, classGroupID.
                DbCommand dbCommand = dB.GetStoredProcCommand(sqlCommand
                    , gradeID
                    , schoolID
                    , marksFrom
                    , marksTo
                    , grade
                    , points
                    , remark
                    , classGroupID
                    );
                // The scalar result is discarded. A supplied transaction is joined but not
                // committed here.
                if (transaction == null) dB.ExecuteScalar(dbCommand);
                else dB.ExecuteScalar(dbCommand, transaction);
        }

        /// <summary>
        /// Insert an GradingSystem into the database.
        /// </summary>
        /// <param name="gradeID">gradeID</param>
        /// <param name="schoolID">schoolID</param>
        /// <param name="marksFrom">marksFrom</param>
        /// <param name="marksTo">marksTo</param>
        /// <param name="grade">grade</param>
        /// <param name="points">points</param>
        /// <param name="remark">remark</param>
        /// <param name="classGroupID">classGroupID</param>
        [DataObjectMethod(DataObjectMethodType.Insert, true)]
        public void Insert(string gradeID, string schoolID, Nullable<decimal> marksFrom, Nullable<decimal> marksTo, string grade, Nullable<short> points, string remark, string classGroupID)
        {
            Insert(gradeID, schoolID, marksFrom, marksTo, grade, points, remark, classGroupID, null);
        }

        /// <summary>
        /// Insert "this" GradingSystem into the database.
        /// </summary>
        /// <param name="transaction">DbTransaction Object</param>
        public void Insert(DbTransaction transaction)
        {
            // This sends this object's current property values, so the key and the band limits
            // must be set first.
            Insert(GradeID, SchoolID, MarksFrom, MarksTo, Grade, Points, Remark, ClassGroupID, transaction);
        }

        /// <summary>
        /// Insert "this" GradingSystem into the database.
        /// </summary>
        public void Insert()
        {
            Insert((DbTransaction)null);
        }
        
        /// <summary>
        /// Update an GradingSystem in the database.
        /// </summary>
        /// <param name="gradeID">gradeID</param>
        /// <param name="schoolID">schoolID</param>
        /// <param name="marksFrom">marksFrom</param>
        /// <param name="marksTo">marksTo</param>
        /// <param name="grade">grade</param>
        /// <param name="points">points</param>
        /// <param name="remark">remark</param>
        /// <param name="classGroupID">classGroupID</param>
        /// <param name="transaction">DbTransaction object</param>
        public static void Update(string gradeID, string schoolID, Nullable<decimal> marksFrom, Nullable<decimal> marksTo, string grade, Nullable<short> points, string remark, string classGroupID, DbTransaction transaction)
        {
            Database dB =DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].GradingSystem_UPDATE";

            // The procedure's parameters are discovered and set by name, so these names must stay
            // in step with the procedure's "@..." parameters.
            DbCommand dbCommand = dB.GetStoredProcCommand(sqlCommand);

            dB.DiscoverParameters(dbCommand);

            dbCommand.Parameters["@gradeID"].Value = (object)gradeID ?? DBNull.Value;
            dbCommand.Parameters["@schoolID"].Value = (object)schoolID ?? DBNull.Value;
            dbCommand.Parameters["@marksFrom"].Value = (object)marksFrom ?? DBNull.Value;
            dbCommand.Parameters["@marksTo"].Value = (object)marksTo ?? DBNull.Value;
            dbCommand.Parameters["@grade"].Value = (object)grade ?? DBNull.Value;
            dbCommand.Parameters["@points"].Value = (object)points ?? DBNull.Value;
            dbCommand.Parameters["@remark"].Value = (object)remark ?? DBNull.Value;
            dbCommand.Parameters["@classGroupID"].Value = (object)classGroupID ?? DBNull.Value;

                // A null transaction runs on its own connection. Otherwise the update joins the
                // caller's transaction.
                if (transaction == null) dB.ExecuteNonQuery(dbCommand);
                else dB.ExecuteNonQuery(dbCommand, transaction);
        }

        /// <summary>
        /// Update an GradingSystem in the database.
        /// </summary>
        /// <param name="gradeID">gradeID</param>
        /// <param name="schoolID">schoolID</param>
        /// <param name="marksFrom">marksFrom</param>
        /// <param name="marksTo">marksTo</param>
        /// <param name="grade">grade</param>
        /// <param name="points">points</param>
        /// <param name="remark">remark</param>
        /// <param name="classGroupID">classGroupID</param>
        [DataObjectMethod(DataObjectMethodType.Update, true)]
        public static void Update(string gradeID, string schoolID, Nullable<decimal> marksFrom, Nullable<decimal> marksTo, string grade, Nullable<short> points, string remark, string classGroupID)
        {
            Update(gradeID, schoolID, marksFrom, marksTo, grade, points, remark, classGroupID, null);
        }
        
        /// <summary>
        /// Updates a GradingSystem object from the database.
        /// </summary>
        /// <param name="gradingSystem">The original GradingSystem object.</param>
        public static void Update(GradingSystem gradingSystem)
        {
            // This calls the instance update, which writes every property of the object, nulls
            // included.
            gradingSystem.Update();
        }

        /// <summary>
        /// Updates a GradingSystem object from the database.
        /// </summary>
        /// <param name="gradingSystem">The original GradingSystem object.</param>
        /// <param name="transaction">DbTransaction object</param>
        public static void Update(GradingSystem gradingSystem, DbTransaction transaction)
        {
            gradingSystem.Update(transaction);
        }

        /// <summary>
        /// Updates "this" GradingSystem in the database.
        /// </summary>
        /// <param name="transaction">DbTransaction object</param>
        public void Update(DbTransaction transaction)
         {
            Database dB =DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].GradingSystem_UPDATE";


            // Parameters take their values from the columns of the mapped row through
            // SourceColumn.
            DbCommand dbCommand = dB.GetStoredProcCommand(sqlCommand);

            dB.DiscoverParameters(dbCommand);

            dbCommand.Parameters["@gradeID"].SourceColumn = "GradeID";
            dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
            dbCommand.Parameters["@marksFrom"].SourceColumn = "MarksFrom";
            dbCommand.Parameters["@marksTo"].SourceColumn = "MarksTo";
            dbCommand.Parameters["@grade"].SourceColumn = "Grade";
            dbCommand.Parameters["@points"].SourceColumn = "Points";
            dbCommand.Parameters["@remark"].SourceColumn = "Remark";
            dbCommand.Parameters["@classGroupID"].SourceColumn = "ClassGroupID";


            // A one-row data set is built so UpdateDataSet can run the update command against it.
            DataSet ds = new DataSet();
            this.MapTo(ds);
            // AcceptChanges first, because SetModified throws on an added row. The modified state
            // makes the adapter run only the update command.
            ds.AcceptChanges();
            ds.Tables[0].Rows[0].SetModified();
            // The insert and delete commands are null. This is fine only because the single row is
            // marked modified.
            if (transaction == null) dB.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
            else dB.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);

        }

        /// <summary>
        /// Updates "this" GradingSystem in the database.
        /// </summary>
        public void Update()
        {
            this.Update((DbTransaction)null);
        }

        /// <summary>
        /// Delete an GradingSystem from the database.
        /// </summary>
        /// <param name="gradeID">gradeID</param>
        /// <param name="schoolID">schoolID</param>
        /// <param name="transaction">DbTransaction object</param>
        [DataObjectMethod(DataObjectMethodType.Delete, false)]
        public static void Delete(string gradeID, string schoolID, DbTransaction transaction)
        {
            Database dB = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].GradingSystem_DELETE";

            // The key is passed by position: gradeID, then schoolID.
            DbCommand dbCommand = dB.GetStoredProcCommand(sqlCommand
                , gradeID
                , schoolID
                );
            if (transaction != null)
            {
                dB.ExecuteNonQuery(dbCommand, transaction);
            }
            else
            {
                dB.ExecuteNonQuery(dbCommand);
            }
        }

        /// <summary>
        /// Delete an GradingSystem from the database.
        /// </summary>
        /// <param name="gradeID">gradeID</param>
        /// <param name="schoolID">schoolID</param>
        [DataObjectMethod(DataObjectMethodType.Delete, true)]
        public static void Delete(string gradeID, string schoolID)
        {
            Delete(gradeID, schoolID, null);
        }

        /// <summary>
        /// Delete "this" GradingSystem from the database.
        /// </summary>
        public void Delete(DbTransaction transaction)
        {
            // Only GradeID and SchoolID select the row to delete. The band values are not sent.
            Database dB = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].GradingSystem_DELETE";

            DbCommand dbCommand = dB.GetStoredProcCommand(sqlCommand 
                , GradeID
                , SchoolID
                );
            if (transaction != null)
            {
                dB.ExecuteNonQuery(dbCommand, transaction);
            }
            else
            {
                dB.ExecuteNonQuery(dbCommand);
            }
        }

        /// <summary>
        /// Delete "this" GradingSystem from the database.
        /// </summary>
        public void Delete()
        {
            this.Delete((DbTransaction)null);
       }
        
        /// <summary>
        /// Search for GradingSystem from the database.
        /// </summary>
        /// <param name="gradeID">gradeID</param>
        /// <param name="schoolID">schoolID</param>
        /// <param name="marksFrom">marksFrom</param>
        /// <param name="marksTo">marksTo</param>
        /// <param name="grade">grade</param>
        /// <param name="points">points</param>
        /// <param name="remark">remark</param>
        /// <param name="classGroupID">classGroupID</param>
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static GradingSystem[] Search(string gradeID, string schoolID, Nullable<decimal> marksFrom, Nullable<decimal> marksTo, string grade, Nullable<short> points, string remark, string classGroupID)
        {
            Database dB = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].GradingSystem_SEARCH";

            // All eight filters are passed by position. What a null filter matches is decided by
            // the search procedure.
            DbCommand dbCommand = dB.GetStoredProcCommand(sqlCommand
            , gradeID
            , schoolID
            , marksFrom
            , marksTo
            , grade
            , points
            , remark
            , classGroupID
            );

            DataSet ds = dB.ExecuteDataSet(dbCommand);
            // The result table is renamed so MapFrom(DataSet) finds it under TABLE_NAME.
            ds.Tables[0].TableName = TABLE_NAME;
            return MapFrom(ds);
        }
        /// <summary>
        /// Search for GradingSystem from the database.
        /// </summary>
        /// <param name="searchObject">The search object.</param>
        public static GradingSystem[] Search(GradingSystem searchObject)
        {
            // Every property of searchObject acts as a filter, including null ones.
            return Search(searchObject.GradeID, searchObject.SchoolID, searchObject.MarksFrom, searchObject.MarksTo, searchObject.Grade, searchObject.Points, searchObject.Remark, searchObject.ClassGroupID);
        }
       /// <summary>
        /// Search for GradingSystem from the database.
       /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, true)]
        public static GradingSystem[] Search()
        {
            // Passes null for every filter. This is the default select method for data-bound
            // controls.
            return Search(null, null, null, null, null, null, null, null);
        }
        #endregion

        /// <summary>
        /// The name of the table
        /// </summary>
        private static readonly string TABLE_NAME = "[velveria].[GradingSystem]";
    }
}
