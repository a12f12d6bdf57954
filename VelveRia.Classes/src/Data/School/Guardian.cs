/*
 * Moves one guardian record, keyed by StudentID and SchoolID, between string properties and rows
 * of the "[pupil].[Guardian]" table, and runs the select, insert, update, delete and search stored
 * procedures through Enterprise Library's Database. Reads run the procedure into a DataSet, rename
 * its first table to TABLE_NAME and fill one Guardian per row through MapFrom(DataRow). Insert,
 * delete and the parameter-list Update send values straight as procedure parameters. The instance
 * Update instead builds a one-row DataSet with MapTo, marks the row modified and lets
 * UpdateDataSet bind its columns to the parameters. Each method opens its own Database from
 * DatabaseFactory's default configuration, and an optional DbTransaction lets callers group
 * several calls.
 */
using System;
using System.ComponentModel;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
    /// <summary>
    /// DataObject and the DataObjectMethod attributes below tell data-source designers such as
    /// ObjectDataSource which static or instance method to use for select, insert, update and
    /// delete; the ones marked true are the defaults offered.
    /// </summary>
    [Serializable()]
    [DataObject(true)]
    public class Guardian
    {
        #region Attributes (fields)

        /// <summary>
        /// Every field is a string, and null stands for an absent value: MapTo writes it as DBNull,
        /// and MapFrom reads DBNull back as null.
        /// </summary>
        private string _studentID;
        private string _schoolID;
        private string _title;
        private string _guardName;
        private string _gender;
        private string _maritalStatus;
        private string _countryID;
        private string _guardType;
        private string _occupation;
        private string _workPhone;
        private string _homePhone;
        private string _address;
        private string _email;
        private string _highestEducationID;
        private string _religion;

        #endregion

        #region Properties

        public string StudentID
        {
            get { return _studentID; }
            set { _studentID = value; }
        }

        public string SchoolID
        {
            get { return _schoolID; }
            set { _schoolID = value; }
        }

        public string Title
        {
            get { return _title; }
            set { _title = value; }
        }

        public string GuardName
        {
            get { return _guardName; }
            set { _guardName = value; }
        }

        public string Gender
        {
            get { return _gender; }
            set { _gender = value; }
        }

        public string MaritalStatus
        {
            get { return _maritalStatus; }
            set { _maritalStatus = value; }
        }

        public string CountryID
        {
            get { return _countryID; }
            set { _countryID = value; }
        }

        public string GuardType
        {
            get { return _guardType; }
            set { _guardType = value; }
        }

        public string Occupation
        {
            get { return _occupation; }
            set { _occupation = value; }
        }

        public string WorkPhone
        {
            get { return _workPhone; }
            set { _workPhone = value; }
        }

        public string HomePhone
        {
            get { return _homePhone; }
            set { _homePhone = value; }
        }

        public string Address
        {
            get { return _address; }
            set { _address = value; }
        }

        public string Email
        {
            get { return _email; }
            set { _email = value; }
        }

        public string HighestEducationID
        {
            get { return _highestEducationID; }
            set { _highestEducationID = value; }
        }

        public string Religion
        {
            get { return _religion; }
            set { _religion = value; }
        }

        #endregion

        /// <summary>
        /// Used both as the DataTable name that MapTo creates and as the name Get and Search give
        /// the returned first table, so that MapFrom(DataSet) and UpdateDataSet find the table
        /// under the same name.
        /// </summary>
        private static readonly string TABLE_NAME = "[pupil].[Guardian]";

        /// <summary>
        /// Adds the table and its fifteen string columns, named exactly like the properties, then
        /// appends one row holding the current values. The column names must match the SourceColumn
        /// settings in Update(DbTransaction). It expects a DataSet that does not yet hold these
        /// columns; Update passes a fresh one.
        /// </summary>
        protected void MapTo(DataSet ds)
        {
            // Create an empty row.
            if (ds == null) ds = new DataSet();
            if (ds.Tables["TABLE_NAME"] == null) ds.Tables.Add(TABLE_NAME);

            ds.Tables[TABLE_NAME].Columns.Add("StudentID", typeof(String));
            ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(String));
            ds.Tables[TABLE_NAME].Columns.Add("Title", typeof(String));
            ds.Tables[TABLE_NAME].Columns.Add("GuardName", typeof(String));
            ds.Tables[TABLE_NAME].Columns.Add("Gender", typeof(String));
            ds.Tables[TABLE_NAME].Columns.Add("MaritalStatus", typeof(String));
            ds.Tables[TABLE_NAME].Columns.Add("CountryID", typeof(String));
            ds.Tables[TABLE_NAME].Columns.Add("GuardType", typeof(String));
            ds.Tables[TABLE_NAME].Columns.Add("Occupation", typeof(String));
            ds.Tables[TABLE_NAME].Columns.Add("WorkPhone", typeof(String));
            ds.Tables[TABLE_NAME].Columns.Add("HomePhone", typeof(String));
            ds.Tables[TABLE_NAME].Columns.Add("Address", typeof(String));
            ds.Tables[TABLE_NAME].Columns.Add("Email", typeof(String));
            ds.Tables[TABLE_NAME].Columns.Add("HighestEducationID", typeof(String));
            ds.Tables[TABLE_NAME].Columns.Add("Religion", typeof(String));

            // NewRow only builds a detached row with the table's schema; it becomes part of the
            // table when Rows.Add runs at the end.
            DataRow dr = ds.Tables[TABLE_NAME].NewRow();

            // A null property is stored as DBNull.Value, so the column holds a database null that
            // the update procedure receives as NULL.
            if (StudentID == null) dr["StudentID"] = System.DBNull.Value;
            else dr["StudentID"] = StudentID;
            if (SchoolID == null) dr["SchoolID"] = System.DBNull.Value;
            else dr["SchoolID"] = SchoolID;
            if (Title == null) dr["Title"] = System.DBNull.Value;
            else dr["Title"] = Title;
            if (GuardName == null) dr["GuardName"] = System.DBNull.Value;
            else dr["GuardName"] = GuardName;
            if (Gender == null) dr["Gender"] = System.DBNull.Value;
            else dr["Gender"] = Gender;
            if (MaritalStatus == null) dr["MaritalStatus"] = System.DBNull.Value;
            else dr["MaritalStatus"] = MaritalStatus;
            if (CountryID == null) dr["CountryID"] = System.DBNull.Value;
            else dr["CountryID"] = CountryID;
            if (GuardType == null) dr["GuardType"] = System.DBNull.Value;
            else dr["GuardType"] = GuardType;
            if (Occupation == null) dr["Occupation"] = System.DBNull.Value;
            else dr["Occupation"] = Occupation;
            if (WorkPhone == null) dr["WorkPhone"] = System.DBNull.Value;
            else dr["WorkPhone"] = WorkPhone;
            if (HomePhone == null) dr["HomePhone"] = System.DBNull.Value;
            else dr["HomePhone"] = HomePhone;
            if (Address == null) dr["Address"] = System.DBNull.Value;
            else dr["Address"] = Address;
            if (Email == null) dr["Email"] = System.DBNull.Value;
            else dr["Email"] = Email;
            if (HighestEducationID == null) dr["HighestEducationID"] = System.DBNull.Value;
            else dr["HighestEducationID"] = HighestEducationID;
            if (Religion == null) dr["Religion"] = System.DBNull.Value;
            else dr["Religion"] = Religion;

            // The added row is in state Added; Update(DbTransaction) relies on this and changes
            // the state before calling UpdateDataSet.
            ds.Tables[TABLE_NAME].Rows.Add(dr);
        }

        /// <summary>
        /// Fills this instance from one row, which must have all fifteen columns under these names;
        /// a missing column makes the indexer throw. Convert.ToString turns any non-string column
        /// value into text, so numeric ids from the database still land in the string properties.
        /// </summary>
        protected void MapFrom(DataRow dr)
        {
            #region StudentID
            // DBNull.Value is a single shared instance, so this reference comparison detects a
            // database NULL, which becomes null on the property.
            if (dr["StudentID"] == System.DBNull.Value)
            {
                StudentID = null;
            }
            else
            {
                StudentID = System.Convert.ToString(dr["StudentID"]);
            }
            #endregion
            #region SchoolID
            if (dr["SchoolID"] == System.DBNull.Value)
            {
                SchoolID = null;
            }
            else
            {
                SchoolID = System.Convert.ToString(dr["SchoolID"]);
            }
            #endregion
            #region Title
            if (dr["Title"] == System.DBNull.Value)
            {
                Title = null;
            }
            else
            {
                Title = System.Convert.ToString(dr["Title"]);
            }
            #endregion
            #region GuardName
            if (dr["GuardName"] == System.DBNull.Value)
            {
                GuardName = null;
            }
            else
            {
                GuardName = System.Convert.ToString(dr["GuardName"]);
            }
            #endregion
            #region Gender
            if (dr["Gender"] == System.DBNull.Value)
            {
                Gender = null;
            }
            else
            {
                Gender = System.Convert.ToString(dr["Gender"]);
            }
            #endregion
            #region MaritalStatus
            if (dr["MaritalStatus"] == System.DBNull.Value)
            {
                MaritalStatus = null;
            }
            else
            {
                MaritalStatus = System.Convert.ToString(dr["MaritalStatus"]);
            }
            #endregion
            #region CountryID
            if (dr["CountryID"] == System.DBNull.Value)
            {
                CountryID = null;
            }
            else
            {
                CountryID = System.Convert.ToString(dr["CountryID"]);
            }
            #endregion
            #region GuardType
            if (dr["GuardType"] == System.DBNull.Value)
            {
                GuardType = null;
            }
            else
            {
                GuardType = System.Convert.ToString(dr["GuardType"]);
            }
            #endregion
            #region Occupation
            if (dr["Occupation"] == System.DBNull.Value)
            {
                Occupation = null;
            }
            else
            {
                Occupation = System.Convert.ToString(dr["Occupation"]);
            }
            #endregion
            #region WorkPhone
            if (dr["WorkPhone"] == System.DBNull.Value)
            {
                WorkPhone = null;
            }
            else
            {
                WorkPhone = System.Convert.ToString(dr["WorkPhone"]);
            }
            #endregion
            #region HomePhone
            if (dr["HomePhone"] == System.DBNull.Value)
            {
                HomePhone = null;
            }
            else
            {
                HomePhone = System.Convert.ToString(dr["HomePhone"]);
            }
            #endregion
            #region Address
            if (dr["Address"] == System.DBNull.Value)
            {
                Address = null;
            }
            else
            {
                Address = System.Convert.ToString(dr["Address"]);
            }
            #endregion
            #region Email
            if (dr["Email"] == System.DBNull.Value)
            {
                Email = null;
            }
            else
            {
                Email = System.Convert.ToString(dr["Email"]);
            }
            #endregion
            #region HighestEducationID
            if (dr["HighestEducationID"] == System.DBNull.Value)
            {
                HighestEducationID = null;
            }
            else
            {
                HighestEducationID = System.Convert.ToString(dr["HighestEducationID"]);
            }
            #endregion
            #region Religion
            if (dr["Religion"] == System.DBNull.Value)
            {
                Religion = null;
            }
            else
            {
                Religion = System.Convert.ToString(dr["Religion"]);
            }
            #endregion
        }

        /// <summary>
        /// Returns one new Guardian per row of the TABLE_NAME table, in row order. A null DataSet
        /// throws ApplicationException. Callers must first rename the table to TABLE_NAME, as
        /// Search does.
        /// </summary>
        public static Guardian[] MapFrom(DataSet ds)
        {
            List<Guardian> GuardianBuilder = new List<Guardian>();

            if (ds == null)
                throw new ApplicationException("Cannot map to dataset null.");

            // A table with no rows yields an empty array, so a search with no matches is not
            // treated as an error.
            if (ds.Tables[TABLE_NAME].Rows.Count == 0)
                return GuardianBuilder.ToArray();

            if (ds.Tables[TABLE_NAME] == null)
                throw new ApplicationException("Cannot find table [pupil].[Guardian] in DataSet.");

            if (ds.Tables[TABLE_NAME].Rows.Count < 1)
                throw new ApplicationException("Table [pupil].[Guardian] is empty.");

            // Each row gets its own Guardian, filled through the protected per-row MapFrom,
            // because that method overwrites all fifteen properties.
            foreach (System.Data.DataRow r in ds.Tables[TABLE_NAME].Rows)
            {
                Guardian tGuardian = new Guardian();
                tGuardian.MapFrom(r);
                GuardianBuilder.Add(tGuardian);
            }

            return GuardianBuilder.ToArray();
        }

        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static Guardian Get(string studentID, string schoolID)
        {
            Guardian instance = new Guardian();

            Database db = DatabaseFactory.CreateDatabase();

            string sqlCommand = "[pupil].Guardian_SELECT";

            DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand
                , studentID, schoolID
                );

            DataSet customDataSet = db.ExecuteDataSet(dbCommand);
            // No DataSet, or a first table with no rows, throws ApplicationException naming both
            // ids run together, so callers get an exception instead of an empty Guardian.
            if (customDataSet == null || customDataSet.Tables[0].Rows.Count == 0)
                throw new ApplicationException("Could not get Guardian ID:" + studentID.ToString() + schoolID.ToString() + " from Database.");

            customDataSet.Tables[0].TableName = Guardian.TABLE_NAME;

            // Only the first row is mapped; any further rows the procedure returns are ignored.
            instance.MapFrom(customDataSet.Tables[0].Rows[0]);

            return instance;
        }

        /// <summary>
        /// Sends all fifteen values positionally to Guardian_INSERT, so their order must match the
        /// procedure's parameter order. The scalar result is discarded. With a transaction the
        /// command runs on that transaction's connection; without one, the Database opens and
        /// closes its own connection.
        /// </summary>
        public void Insert(string studentID, string schoolID, string title, string guardName, string gender, string maritalStatus, string countryID, string guardType, string occupation, string workPhone, string homePhone, string address, string email, string highestEducationID, string religion, DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();

            string sqlCommand = "[pupil].Guardian_INSERT";
            DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand
                , studentID, schoolID, title, guardName, gender, maritalStatus, countryID, guardType, occupation, workPhone, homePhone, address, email, highestEducationID, religion
                );

            if (transaction == null)
            {
                db.ExecuteScalar(dbCommand);
            }
            else
            {
                db.ExecuteScalar(dbCommand, transaction);
            }
        }

        /// <summary>
        /// Designer default for insert; passes null so the insert runs outside any transaction.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Insert, true)]
        public void Insert(string studentID, string schoolID, string title, string guardName, string gender, string maritalStatus, string countryID, string guardType, string occupation, string workPhone, string homePhone, string address, string email, string highestEducationID, string religion)
        {
            Insert(studentID, schoolID, title, guardName, gender, maritalStatus, countryID, guardType, occupation, workPhone, homePhone, address, email, highestEducationID, religion, null);
        }

        /// <summary>
        /// Inserts this instance's current property values, in the same order the full overload
        /// sends them to the procedure.
        /// </summary>
        public void Insert(DbTransaction transaction)
        {
            Insert(this.StudentID, this.SchoolID, this.Title, this.GuardName, this.Gender, this.MaritalStatus, this.CountryID, this.GuardType, this.Occupation, this.WorkPhone, this.HomePhone, this.Address, this.Email, this.HighestEducationID, this.Religion, transaction);
        }

        public void Insert()
        {
            Insert(null);
        }

        public static void Update(string studentID, string schoolID, string title, string guardName, string gender, string maritalStatus, string countryID, string guardType, string occupation, string workPhone, string homePhone, string address, string email, string highestEducationID, string religion, DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[pupil].Guardian_UPDATE";
            DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand);
            db.DiscoverParameters(dbCommand);

            dbCommand.Parameters["@studentID"].Value = studentID;
            dbCommand.Parameters["@schoolID"].Value = schoolID;
            // Optional values go through ?? so a null string is sent as DBNull.Value, that is SQL
            // NULL; the two ids above are assigned as they come.
            dbCommand.Parameters["@title"].Value = (object)title ?? DBNull.Value;
            dbCommand.Parameters["@guardName"].Value = (object)guardName ?? DBNull.Value;
            dbCommand.Parameters["@gender"].Value = (object)gender ?? DBNull.Value;
            dbCommand.Parameters["@maritalStatus"].Value = (object)maritalStatus ?? DBNull.Value;
            dbCommand.Parameters["@countryID"].Value = (object)countryID ?? DBNull.Value;
            dbCommand.Parameters["@guardType"].Value = (object)guardType ?? DBNull.Value;
            dbCommand.Parameters["@occupation"].Value = (object)occupation ?? DBNull.Value;
            dbCommand.Parameters["@workPhone"].Value = (object)workPhone ?? DBNull.Value;
            dbCommand.Parameters["@homePhone"].Value = (object)homePhone ?? DBNull.Value;
            dbCommand.Parameters["@address"].Value = (object)address ?? DBNull.Value;
            dbCommand.Parameters["@email"].Value = (object)email ?? DBNull.Value;
            dbCommand.Parameters["@highestEducationID"].Value = (object)highestEducationID ?? DBNull.Value;
            dbCommand.Parameters["@religion"].Value = (object)religion ?? DBNull.Value;
            // Runs on the caller's transaction when one is given, otherwise on a connection of its
            // own.
            if (transaction == null)
            {
                db.ExecuteNonQuery(dbCommand);
            }
            else
            {
                db.ExecuteNonQuery(dbCommand, transaction);
            }
        }

        [DataObjectMethod(DataObjectMethodType.Update, true)]
        public static void Update(string studentID, string schoolID, string title, string guardName, string gender, string maritalStatus, string countryID, string guardType, string occupation, string workPhone, string homePhone, string address, string email, string highestEducationID, string religion)
        {
            Update(studentID, schoolID, title, guardName, gender, maritalStatus, countryID, guardType, occupation, workPhone, homePhone, address, email, highestEducationID, religion, null);
        }

        /// <summary>
        /// Delegates to the instance Update, so this writes through the DataSet and SourceColumn
        /// path, not the parameter-list path above.
        /// </summary>
        public static void Update(Guardian guardian)
        {
            guardian.Update();
        }

        public static void Update(Guardian guardian, DbTransaction transaction)
        {
            guardian.Update(transaction);
        }

        /// <summary>
        /// Writes this instance through UpdateDataSet. Each discovered parameter is bound by
        /// SourceColumn to the same-named column of the row that MapTo builds, and only an update
        /// command is given, with null insert and delete commands. The row therefore has to be in
        /// state Modified.
        /// </summary>
        public void Update(DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[pupil].Guardian_UPDATE";
            DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand);
            db.DiscoverParameters(dbCommand);

            // SourceColumn tells the adapter which column of the row fills each parameter; a name
            // that does not match a column that MapTo creates would leave that parameter unbound.
            dbCommand.Parameters["@studentID"].SourceColumn = "StudentID";
            dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
            dbCommand.Parameters["@title"].SourceColumn = "Title";
            dbCommand.Parameters["@guardName"].SourceColumn = "GuardName";
            dbCommand.Parameters["@gender"].SourceColumn = "Gender";
            dbCommand.Parameters["@maritalStatus"].SourceColumn = "MaritalStatus";
            dbCommand.Parameters["@countryID"].SourceColumn = "CountryID";
            dbCommand.Parameters["@guardType"].SourceColumn = "GuardType";
            dbCommand.Parameters["@occupation"].SourceColumn = "Occupation";
            dbCommand.Parameters["@workPhone"].SourceColumn = "WorkPhone";
            dbCommand.Parameters["@homePhone"].SourceColumn = "HomePhone";
            dbCommand.Parameters["@address"].SourceColumn = "Address";
            dbCommand.Parameters["@email"].SourceColumn = "Email";
            dbCommand.Parameters["@highestEducationID"].SourceColumn = "HighestEducationID";
            dbCommand.Parameters["@religion"].SourceColumn = "Religion";

            // A fresh DataSet, so that Tables[0] below is the one table MapTo creates.
            DataSet customDataSet = new DataSet();

            MapTo(customDataSet);
            // State trace: MapTo leaves the row Added, AcceptChanges makes it Unchanged, and
            // SetModified makes it Modified. UpdateDataSet then runs Guardian_UPDATE once, reading
            // @studentID from StudentID and so on. SetModified throws on an Added row, and a row
            // left Unchanged would send nothing.
            customDataSet.AcceptChanges();
            customDataSet.Tables[0].Rows[0].SetModified();

            if (transaction == null)
            {
                // UpdateBehavior.Standard stops at the first row that fails; with one row this
                // means one attempt.
                db.UpdateDataSet(customDataSet, Guardian.TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
            }
            else
            {
                // The transaction overload runs the adapter's update on the caller's transaction
                // and connection.
                db.UpdateDataSet(customDataSet, Guardian.TABLE_NAME, null, dbCommand, null, transaction);
            }
        }

        public void Update()
        {
            // A typed null local selects Update(DbTransaction); a bare null literal would match
            // both it and the static Update(Guardian) and fail to compile as ambiguous.
            DbTransaction transaction = null;
            Update(transaction);
        }

        [DataObjectMethod(DataObjectMethodType.Delete, false)]
        public static void Delete(string studentID, string schoolID, DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();

            string sqlCommand = "[pupil].Guardian_DELETE";

            DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand
                , studentID, schoolID
                );

            if (transaction != null)
            {
                db.ExecuteNonQuery(dbCommand, transaction);
            }
            else
            {
                db.ExecuteNonQuery(dbCommand);
            }
        }

        [DataObjectMethod(DataObjectMethodType.Delete, true)]
        public static void Delete(string studentID, string schoolID)
        {
            // Designer default for delete; runs outside any transaction.
            Delete(studentID, schoolID, null);
        }

        /// <summary>
        /// Deletes the row whose key is this instance's StudentID and SchoolID; the other
        /// properties are not sent.
        /// </summary>
        public void Delete(DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();

            string sqlCommand = "[pupil].Guardian_DELETE";

            DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand
                , StudentID, SchoolID
                );

            if (transaction != null)
            {
                db.ExecuteNonQuery(dbCommand, transaction);
            }
            else
            {
                db.ExecuteNonQuery(dbCommand);
            }
        }

        public void Delete()
        {
            // Delete has only one single-parameter overload, so a bare null selects
            // Delete(DbTransaction) here without ambiguity.
            Delete(null);
        }

        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static Guardian[] Search(string studentID, string schoolID, string title, string guardName, string gender, string maritalStatus, string countryID, string guardType, string occupation, string workPhone, string homePhone, string address, string email, string highestEducationID, string religion)
        {
            Database db = DatabaseFactory.CreateDatabase();

            string sqlCommand = "[pupil].Guardian_SEARCH";

            DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand
                , studentID, schoolID, title, guardName, gender, maritalStatus, countryID, guardType, occupation, workPhone, homePhone, address, email, highestEducationID, religion
                );

            DataSet customDataSet = db.ExecuteDataSet(dbCommand);

            // A DataSet filled by a data adapter names its first table "Table", so it is renamed
            // here for MapFrom(DataSet), which looks it up by TABLE_NAME.
            customDataSet.Tables[0].TableName = Guardian.TABLE_NAME;

            return MapFrom(customDataSet);
        }

        /// <summary>
        /// Uses the properties of a Guardian as the criteria, in the same order as the full Search.
        /// </summary>
        public static Guardian[] Search(Guardian searchObject)
        {
            return Search(searchObject.StudentID, searchObject.SchoolID, searchObject.Title, searchObject.GuardName, searchObject.Gender, searchObject.MaritalStatus, searchObject.CountryID, searchObject.GuardType, searchObject.Occupation, searchObject.WorkPhone, searchObject.HomePhone, searchObject.Address, searchObject.Email, searchObject.HighestEducationID, searchObject.Religion);
        }

        [DataObjectMethod(DataObjectMethodType.Select, true)]
        public static Guardian[] Search()
        {
            // Designer default select; passes null for every criterion, and what that matches is
            // left to the procedure.
            return Search(null, null, null, null, null, null, null, null, null, null, null, null, null, null, null);
        }
    }
}
