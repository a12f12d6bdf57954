/*
 * Wraps one row of the velveria StudentExtExamsDetails table, identified by an exam ID together
 * with a student external-exam ID, and moves it to and from the database through the stored
 * procedures named after the table with _SELECT, _INSERT, _UPDATE, _DELETE and _SEARCH suffixes.
 * Reads run a procedure into a DataSet, rename its first result table to TABLE_NAME and copy rows
 * into new objects through MapFrom. The instance Update goes the other way: MapTo builds a one-row
 * DataSet from the properties, and a data adapter pushes that row through the update procedure.
 * Insert, Update and Delete each have an overload taking a DbTransaction, where null means the
 * command runs outside any caller transaction. The DataObject attributes let designer data sources
 * such as ObjectDataSource find the default select, insert, update and delete methods.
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
    /// VelveRia.Classes.Data.School.StudentExtExamsDetails Data Object.
    /// </summary>
    [Serializable()]
    [DataObject()]
    public class StudentExtExamsDetails
    {
        //Table name of StudentExtExamsDetails
        private static readonly string TABLE_NAME = "[velveria].[StudentExtExamsDetails]";

        //System.String examID
        private string _examID;
        /// <summary>
        /// ExamID and StdExtExamID together act as the key: Get and both Delete forms pass only
        /// these two values to their procedures.
        /// </summary>
        public string ExamID
        {
            get { return _examID; }
            set { _examID = value; }
        }

        //System.String stdExtExamID
        private string _stdExtExamID;
        public string StdExtExamID
        {
            get { return _stdExtExamID; }
            set { _stdExtExamID = value; }
        }

        //System.String subjectID
        private string _subjectID;
        public string SubjectID
        {
            get { return _subjectID; }
            set { _subjectID = value; }
        }

        //System.String grade
        private string _grade;
        public string Grade
        {
            get { return _grade; }
            set { _grade = value; }
        }

        //System.String remark
        private string _remark;
        public string Remark
        {
            get { return _remark; }
            set { _remark = value; }
        }

        // MapTo()
        // Maps the properties of this object to an external DataSet.
        // Usage: o.MapTo(DataSet ds); where o = instantiated object and ds = instantiated DataSet.
        protected void MapTo(DataSet ds)
        {
            // Builds the single-row table that Update(DbTransaction) hands to the data adapter.
            // Each column name added here is what a SourceColumn in that method refers to, so the
            // names must stay in step.
            if (ds == null)
                ds = new DataSet();

            if (ds.Tables["TABLE_NAME"] == null)
                ds.Tables.Add(TABLE_NAME);

            // The columns are added without checking whether they already exist. The method
            // therefore expects a DataSet that has no table of this name yet, and a second call on
            // the same DataSet throws instead of adding another row.
            ds.Tables[TABLE_NAME].Columns.Add("ExamID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("StdExtExamID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("SubjectID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("Grade", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("Remark", typeof(string));

            DataRow row = ds.Tables[TABLE_NAME].NewRow();

            // Null properties are stored as DBNull, so the adapter sends SQL NULL for them. For
            // example, a Grade of null reaches @grade as NULL.
            if (this.ExamID == null)
                row["ExamID"] = DBNull.Value;
            else
                row["ExamID"] = this.ExamID;

            if (this.StdExtExamID == null)
                row["StdExtExamID"] = DBNull.Value;
            else
                row["StdExtExamID"] = this.StdExtExamID;

            if (this.SubjectID == null)
                row["SubjectID"] = DBNull.Value;
            else
                row["SubjectID"] = this.SubjectID;

            if (this.Grade == null)
                row["Grade"] = DBNull.Value;
            else
                row["Grade"] = this.Grade;

            if (this.Remark == null)
                row["Remark"] = DBNull.Value;
            else
                row["Remark"] = this.Remark;

            // The row joins the table only after every field is set, and it enters in the Added
            // state; Update later changes that state to Modified.
            ds.Tables[TABLE_NAME].Rows.Add(row);
        }

        // MapFrom()
        // Maps the values in a DataRow to this object.
        // Usage: o.MapFrom(DataRow dr); where o = instantiated object  and dr = instantiated/populated DataRow.
        protected void MapFrom(DataRow dr)
        {
            // Each column that holds DBNull becomes null, and any other value goes through
            // Convert.ToString, so a non-string column is kept as its text form. The row must
            // carry all five column names, or the DataRow indexer throws an ArgumentException.
            this.ExamID = dr["ExamID"] == DBNull.Value ? this.ExamID = null : Convert.ToString(dr["ExamID"]);
            this.StdExtExamID = dr["StdExtExamID"] == DBNull.Value ? this.StdExtExamID = null : Convert.ToString(dr["StdExtExamID"]);
            this.SubjectID = dr["SubjectID"] == DBNull.Value ? this.SubjectID = null : Convert.ToString(dr["SubjectID"]);
            this.Grade = dr["Grade"] == DBNull.Value ? this.Grade = null : Convert.ToString(dr["Grade"]);
            this.Remark = dr["Remark"] == DBNull.Value ? this.Remark = null : Convert.ToString(dr["Remark"]);
        }

        // MapFrom()
        // Static method: maps every DataRow in the table of a DataSet to a new VelveRia.Classes.Data.School.StudentExtExamsDetails object.
        // Usage: StudentExtExamsDetails[] a = StudentExtExamsDetails.MapFrom(DataSet ds);
        // Returns an empty array if the table has no rows.
        // Throws an exception if the DataSet is null.
        // Throws an exception if the table is not found in the DataSet.
        public static StudentExtExamsDetails[] MapFrom(DataSet ds)
        {
            // Looks the table up by TABLE_NAME, which is why Get and Search rename the procedure's
            // first result table before mapping.
            List<StudentExtExamsDetails> list = new List<StudentExtExamsDetails>();

            if (ds == null)
                throw new ApplicationException("Cannot map to dataset null.");

            if (ds.Tables[TABLE_NAME] == null)
                throw new ApplicationException("Cannot find table " + TABLE_NAME + " in DataSet.");

            // A table with no rows gives a zero-length array, never null.
            if (ds.Tables[TABLE_NAME].Rows.Count == 0)
                return list.ToArray();

            // Every row gets a fresh object, so the returned items share no state, and the array
            // keeps the table's row order.
            foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
            {
                StudentExtExamsDetails studentExtExamsDetails = new StudentExtExamsDetails();
                studentExtExamsDetails.MapFrom(dr);
                list.Add(studentExtExamsDetails);
            }
            return list.ToArray();
        }

        /// <summary>
        /// Returns only the first row of the first result table, and any further rows are ignored.
        /// When no row comes back, it raises an ApplicationException instead of returning null.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static StudentExtExamsDetails Get(System.String examID, System.String stdExtExamID)
        {
            StudentExtExamsDetails studentExtExamsDetails = new StudentExtExamsDetails();

            Database       database  = DatabaseFactory.CreateDatabase();
            string         sqlCommand= "[velveria].StudentExtExamsDetails_SELECT";
            // Enterprise Library discovers the procedure's parameters and assigns these values by
            // position. The argument order must therefore follow the procedure's parameter list,
            // not the parameter names.
            DbCommand      dbCommand = database.GetStoredProcCommand(sqlCommand, examID, stdExtExamID);
            DataSet        ds        = database.ExecuteDataSet(dbCommand);

            if (ds == null || ds.Tables[0].Rows.Count == 0)
                throw new ApplicationException("Could not get StudentExtExamsDetails ID:" + examID.ToString() + stdExtExamID.ToString() + " from Database.");

            ds.Tables[0].TableName = TABLE_NAME;
            studentExtExamsDetails.MapFrom(ds.Tables[0].Rows[0]);

            return studentExtExamsDetails;
        }

        /// <summary>
        /// An instance method that inserts the values given as arguments and ignores the object's
        /// own properties. The five values are matched to the _INSERT procedure's parameters by
        /// position, and the value ExecuteScalar returns is not kept.
        /// </summary>
        public void Insert(System.String examID, System.String stdExtExamID, System.String subjectID, System.String grade, System.String remark, DbTransaction transaction)
        {
            Database  database         = DatabaseFactory.CreateDatabase();
            string    sqlCommand       = "[velveria].StudentExtExamsDetails_INSERT";
            DbCommand dbCommand        = database.GetStoredProcCommand(sqlCommand, examID, stdExtExamID, subjectID, grade, remark);

            if (transaction == null)
                database.ExecuteScalar(dbCommand);
            else
                database.ExecuteScalar(dbCommand, transaction);
        }

        /// <summary>
        /// Marked as the default insert for data-source designers; it runs outside any transaction.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Insert, true)]
        public void Insert(System.String examID, System.String stdExtExamID, System.String subjectID, System.String grade, System.String remark)
        {
            Insert(examID, stdExtExamID, subjectID, grade, remark, null);
        }

        /// <summary>
        /// Inserts this object's current property values, in the same order the procedure expects.
        /// </summary>
        public void Insert(DbTransaction transaction)
        {
            Insert(this.ExamID, this.StdExtExamID, this.SubjectID, this.Grade, this.Remark, transaction);
        }

        public void Insert()
        {
            Insert(null);
        }

        public static void Update(System.String examID, System.String stdExtExamID, System.String subjectID, System.String grade, System.String remark, DbTransaction transaction)
        {
            Database       database  = DatabaseFactory.CreateDatabase();
            string         sqlCommand= "[velveria].StudentExtExamsDetails_UPDATE";
            DbCommand      dbCommand = database.GetStoredProcCommand(sqlCommand);
            database.DiscoverParameters(dbCommand);

            dbCommand.Parameters["@examID"].Value = examID;
            dbCommand.Parameters["@stdExtExamID"].Value = stdExtExamID;
            dbCommand.Parameters["@subjectID"].Value = (object)subjectID ?? DBNull.Value;
            dbCommand.Parameters["@grade"].Value = (object)grade ?? DBNull.Value;
            dbCommand.Parameters["@remark"].Value = (object)remark ?? DBNull.Value;

            if (transaction == null)
                database.ExecuteNonQuery(dbCommand);
            else
                database.ExecuteNonQuery(dbCommand, transaction);
        }

        /// <summary>
        /// Default update for data-source designers; it runs without a transaction.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Update, true)]
        public static void Update(System.String examID, System.String stdExtExamID, System.String subjectID, System.String grade, System.String remark)
        {
            Update(examID, stdExtExamID, subjectID, grade, remark, null);
        }

        /// <summary>
        /// Forwards to the instance Update, so a null argument throws a NullReferenceException.
        /// </summary>
        public static void Update(StudentExtExamsDetails studentExtExamsDetails)
        {
            studentExtExamsDetails.Update();
        }

        public static void Update(StudentExtExamsDetails studentExtExamsDetails, DbTransaction transaction)
        {
            studentExtExamsDetails.Update(transaction);
        }

        /// <summary>
        /// Sends this object through the _UPDATE procedure by way of a data adapter rather than
        /// setting parameter values directly. Each parameter is bound through SourceColumn to a
        /// column of the row that MapTo builds, and the adapter reads the values from that row when
        /// it processes it.
        /// </summary>
        public void Update(DbTransaction transaction)
        {
            Database  database      = DatabaseFactory.CreateDatabase();
            string    sqlCommand    = "[velveria].StudentExtExamsDetails_UPDATE";
            DbCommand dbCommand     = database.GetStoredProcCommand(sqlCommand);
            database.DiscoverParameters(dbCommand);

            // These SourceColumn names must match the column names in MapTo exactly, because the
            // adapter looks each value up by that name.
            dbCommand.Parameters["@examID"].SourceColumn = "ExamID";
            dbCommand.Parameters["@stdExtExamID"].SourceColumn = "StdExtExamID";
            dbCommand.Parameters["@subjectID"].SourceColumn = "SubjectID";
            dbCommand.Parameters["@grade"].SourceColumn = "Grade";
            dbCommand.Parameters["@remark"].SourceColumn = "Remark";

            DataSet ds = new DataSet();
            MapTo(ds);

            // AcceptChanges turns the Added row into Unchanged, and SetModified then marks it
            // Modified. As a result, the adapter runs only the update command for this row. Left
            // as Added, the row would need the insert command, which is passed as null below.
            ds.AcceptChanges();
            ds.Tables[0].Rows[0].SetModified();

            // The insert and delete commands are null because the only row is in the Modified
            // state. With a transaction, the second overload enlists the update in it.
            if (transaction == null)
                database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
            else
                database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
        }

        /// <summary>
        /// The cast selects the DbTransaction overload. A bare null would be ambiguous with the
        /// static Update(StudentExtExamsDetails).
        /// </summary>
        public void Update()
        {
            Update((DbTransaction)null);
        }

        /// <summary>
        /// Deletes by the two key values only, passing them by position to the _DELETE procedure.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Delete, false)]
        public static void Delete(System.String examID, System.String stdExtExamID, DbTransaction transaction)
        {
            Database database               = DatabaseFactory.CreateDatabase();
            string   sqlCommand             = "[velveria].StudentExtExamsDetails_DELETE";
            DbCommand dbCommand             = database.GetStoredProcCommand(sqlCommand, examID, stdExtExamID);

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
        public static void Delete(System.String examID, System.String stdExtExamID)
        {
            Delete(examID, stdExtExamID, null);
        }

        /// <summary>
        /// Uses this object's current key properties; the other properties play no part.
        /// </summary>
        public void Delete(DbTransaction transaction)
        {
            Database database            = DatabaseFactory.CreateDatabase();
            string   sqlCommand          = "[velveria].StudentExtExamsDetails_DELETE";
            DbCommand dbCommand          = database.GetStoredProcCommand(sqlCommand, this.ExamID, this.StdExtExamID);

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
            Delete(null);
        }

        /// <summary>
        /// Passes all five values by position to _SEARCH, and the procedure decides how null or
        /// partial values filter the rows. The first result table is renamed so that MapFrom can
        /// find it.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static StudentExtExamsDetails[] Search(
            System.String examID,
            System.String stdExtExamID,
            System.String subjectID,
            System.String grade,
            System.String remark)
        {
            Database  database  = DatabaseFactory.CreateDatabase();
            string    sqlCommand= "[velveria].StudentExtExamsDetails_SEARCH";
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, examID, stdExtExamID, subjectID, grade, remark);

            DataSet ds = database.ExecuteDataSet(dbCommand);

            ds.Tables[0].TableName = TABLE_NAME;

            return MapFrom(ds);
        }

        /// <summary>
        /// Uses the object only as a holder for the search values, so a null argument throws a
        /// NullReferenceException.
        /// </summary>
        public static StudentExtExamsDetails[] Search(StudentExtExamsDetails searchObject)
        {
            return Search(
                searchObject.ExamID,
                searchObject.StdExtExamID,
                searchObject.SubjectID,
                searchObject.Grade,
                searchObject.Remark);
        }

        /// <summary>
        /// Default select for designers; it passes null for every field.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, true)]
        public static StudentExtExamsDetails[] Search()
        {
            return Search(null, null, null, null, null);
        }
    }
}
