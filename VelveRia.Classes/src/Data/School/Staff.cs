/*
 * Maps one row of the velveria Staff table to an in-memory object, and moves it to and from the
 * database through the stored procedures Staff_SELECT, Staff_INSERT, Staff_UPDATE, Staff_DELETE
 * and Staff_SEARCH. Each of these runs against the default database that Enterprise Library's
 * DatabaseFactory creates. Reads return a DataSet whose first table is renamed to TABLE_NAME, and
 * MapFrom(DataSet) then turns it into objects by calling MapFrom(DataRow) once per row. Writes
 * come as overload chains: the parameterless and object-based forms fall through to one method
 * that takes every column plus an optional DbTransaction, and a null transaction runs the command
 * on its own. The DataObject attributes expose the methods to data-bound controls, and the true
 * flag marks the default Select, Insert, Update and Delete.
 */
using System;

using System.Data;
using System.Data.SqlClient;
using System.Data.Common;
using System.Collections.Generic;
using System.ComponentModel;

using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School {
	/// <summary>
	/// Object representation of velveria.Staff.
	/// </summary>
	[Serializable]
	[DataObject]
	public class Staff {
		#region Fields

		/// <summary>
		/// TeacherID and SchoolID together identify a row: Get and both Delete forms pass only
		/// these two, and Update sends them as its key parameters.
		/// </summary>
		private string _teacherID;
		private string _schoolID;
		private string _personalID;
		private string _surname;
		private string _firstname;
		private string _otherNames;
		private string _gender;
		private string _status;
		private string _jobTitle;
		private string _residence;
		/// <summary>
		/// Nullable value fields keep a missing database value apart from a default one; MapTo
		/// writes an empty one as DBNull, and MapFrom turns DBNull back into null.
		/// </summary>
		private DateTime? _hireDate;
		private string _religion;
		private string _maritalStatus;
		private string _phone;
		private string _postAddress;
		private string _email;
		private string _healthStatus;
		private string _countryID;
        /// <summary>
        /// Image holds raw bytes that are cast straight from the column with no conversion;
        /// ContentType travels beside it as a separate string column.
        /// </summary>
        private byte[] _image;
        private string _contentType;
        private int? _titleID;
        private string _perviousName;
        private DateTime? _birthDate;
        private string _birthPlace;
        private string _ssnitNo;
        private string _positionID;
        private string _ssnitName;
        private string _regNo;
        private int? _qualificationID;
        private string _emergencyID;
        private bool? _deleted;

		#endregion

		#region Properties

		/// <summary>
		/// TableName. 
		/// </summary>
		private static readonly string TABLE_NAME = "[velveria].[Staff]";

		/// <summary>
		/// Each property is a plain pass-through to its field with no validation, so any value,
		/// including null, reaches the database exactly as set.
		/// </summary>
		public string TeacherID {
			get { return _teacherID; }
			set { _teacherID = value; }
		}
		public string SchoolID {
			get { return _schoolID; }
			set { _schoolID = value; }
		}
		public string PersonalID {
			get { return _personalID; }
			set { _personalID = value; }
		}
		public string Surname {
			get { return _surname; }
			set { _surname = value; }
		}
		public string Firstname {
			get { return _firstname; }
			set { _firstname = value; }
		}
		public string OtherNames {
			get { return _otherNames; }
			set { _otherNames = value; }
		}
		public string Gender {
			get { return _gender; }
			set { _gender = value; }
		}
		public string Status {
			get { return _status; }
			set { _status = value; }
		}
		public string JobTitle {
			get { return _jobTitle; }
			set { _jobTitle = value; }
		}
		public string Residence {
			get { return _residence; }
			set { _residence = value; }
		}
		public DateTime? HireDate {
			get { return _hireDate; }
			set { _hireDate = value; }
		}
		public string Religion {
			get { return _religion; }
			set { _religion = value; }
		}
		public string MaritalStatus {
			get { return _maritalStatus; }
			set { _maritalStatus = value; }
		}
		public string Phone {
			get { return _phone; }
			set { _phone = value; }
		}
		public string PostAddress {
			get { return _postAddress; }
			set { _postAddress = value; }
		}
		public string Email {
			get { return _email; }
			set { _email = value; }
		}
		public string HealthStatus {
			get { return _healthStatus; }
			set { _healthStatus = value; }
		}
		public string CountryID {
			get { return _countryID; }
			set { _countryID = value; }
		}
        public byte[] Image {
            get { return _image; }
            set { _image = value; }
        }
        public string ContentType {
            get { return _contentType; }
            set { _contentType = value; }
        }
        public int? TitleID {
            get { return _titleID; }
            set { _titleID = value; }
        }
        public string PerviousName {
            get { return _perviousName; }
            set { _perviousName = value; }
        }
        public DateTime? BirthDate {
            get { return _birthDate; }
            set { _birthDate = value; }
        }
        public string BirthPlace {
            get { return _birthPlace; }
            set { _birthPlace = value; }
        }
        public string SSNITNo {
            get { return _ssnitNo; }
            set { _ssnitNo = value; }
        }
        public string PositionID {
            get { return _positionID; }
            set { _positionID = value; }
        }
        public string SSNITName {
            get { return _ssnitName; }
            set { _ssnitName = value; }
        }
        public string RegNo {
            get { return _regNo; }
            set { _regNo = value; }
        }
        public int? QualificationID {
            get { return _qualificationID; }
            set { _qualificationID = value; }
        }
        public string EmergencyID {
            get { return _emergencyID; }
            set { _emergencyID = value; }
        }
        public bool? Deleted {
            get { return _deleted; }
            set { _deleted = value; }
        }


		#endregion
		#region Serialization Methods

		/// <summary>
		/// Maps properties of the instance to a passed-in dataset.
		/// </summary>
		/// <param name="ds">The data set.</param>
		protected void MapTo(DataSet ds) {
			// Setup the data set.
			if(ds == null)
				ds = new DataSet();

			if(ds.Tables["TABLE_NAME"] == null) 
				ds.Tables.Add(TABLE_NAME);

			// These column names match the SourceColumn values in Update(DbTransaction), which is
			// how each parameter finds its value. A DataColumn cannot hold Nullable<T>, so
			// nullable properties get their underlying type here, and a missing value is stored as
			// DBNull.
			ds.Tables[TABLE_NAME].Columns.Add("TeacherID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("PersonalID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Surname", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Firstname", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("OtherNames", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Gender", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Status", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("JobTitle", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Residence", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("HireDate", typeof(DateTime));
			ds.Tables[TABLE_NAME].Columns.Add("Religion", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("MaritalStatus", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Phone", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("PostAddress", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Email", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("HealthStatus", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("CountryID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Image", typeof(byte[]));
			ds.Tables[TABLE_NAME].Columns.Add("ContentType", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("TitleID", typeof(int));
			ds.Tables[TABLE_NAME].Columns.Add("PerviousName", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("BirthDate", typeof(DateTime));
			ds.Tables[TABLE_NAME].Columns.Add("BirthPlace", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("SSNITNo", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("PositionID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("SSNITName", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("RegNo", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("QualificationID", typeof(int));
			ds.Tables[TABLE_NAME].Columns.Add("EmergencyID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Deleted", typeof(bool));
			// Map the properties.
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
			// Every property goes through the same test: a null reference, or a nullable with no
			// value, becomes DBNull, and anything else is stored as it is.
			if (TeacherID == null) dr["TeacherID"] = DBNull.Value; else dr["TeacherID"] = TeacherID;
			if (SchoolID == null) dr["SchoolID"] = DBNull.Value; else dr["SchoolID"] = SchoolID;
			if (PersonalID == null) dr["PersonalID"] = DBNull.Value; else dr["PersonalID"] = PersonalID;
			if (Surname == null) dr["Surname"] = DBNull.Value; else dr["Surname"] = Surname;
			if (Firstname == null) dr["Firstname"] = DBNull.Value; else dr["Firstname"] = Firstname;
			if (OtherNames == null) dr["OtherNames"] = DBNull.Value; else dr["OtherNames"] = OtherNames;
			if (Gender == null) dr["Gender"] = DBNull.Value; else dr["Gender"] = Gender;
			if (Status == null) dr["Status"] = DBNull.Value; else dr["Status"] = Status;
			if (JobTitle == null) dr["JobTitle"] = DBNull.Value; else dr["JobTitle"] = JobTitle;
			if (Residence == null) dr["Residence"] = DBNull.Value; else dr["Residence"] = Residence;
			// A HireDate that holds a date is boxed to its DateTime, which fits the DateTime
			// column; an empty HireDate leaves the cell as DBNull.
			if (!HireDate.HasValue) dr["HireDate"] = DBNull.Value; else dr["HireDate"] = HireDate;
			if (this.Religion == null) dr["Religion"] = DBNull.Value; else dr["Religion"] = this.Religion;
			if (MaritalStatus == null) dr["MaritalStatus"] = DBNull.Value; else dr["MaritalStatus"] = MaritalStatus;
			if (Phone == null) dr["Phone"] = DBNull.Value; else dr["Phone"] = Phone;
			if (PostAddress == null) dr["PostAddress"] = DBNull.Value; else dr["PostAddress"] = PostAddress;
			if (Email == null) dr["Email"] = DBNull.Value; else dr["Email"] = Email;
			if (HealthStatus == null) dr["HealthStatus"] = DBNull.Value; else dr["HealthStatus"] = HealthStatus;
			if (CountryID == null) dr["CountryID"] = DBNull.Value; else dr["CountryID"] = CountryID;
			if (Image == null) dr["Image"] = DBNull.Value; else dr["Image"] = Image;
			if (ContentType == null) dr["ContentType"] = DBNull.Value; else dr["ContentType"] = ContentType;
			if (!TitleID.HasValue) dr["TitleID"] = DBNull.Value; else dr["TitleID"] = TitleID;
			if (PerviousName == null) dr["PerviousName"] = DBNull.Value; else dr["PerviousName"] = PerviousName;
			if (!BirthDate.HasValue) dr["BirthDate"] = DBNull.Value; else dr["BirthDate"] = BirthDate;
			if (BirthPlace == null) dr["BirthPlace"] = DBNull.Value; else dr["BirthPlace"] = BirthPlace;
			if (SSNITNo == null) dr["SSNITNo"] = DBNull.Value; else dr["SSNITNo"] = SSNITNo;
			if (PositionID == null) dr["PositionID"] = DBNull.Value; else dr["PositionID"] = PositionID;
			if (SSNITName == null) dr["SSNITName"] = DBNull.Value; else dr["SSNITName"] = SSNITName;
			if (RegNo == null) dr["RegNo"] = DBNull.Value; else dr["RegNo"] = RegNo;
			if (!QualificationID.HasValue) dr["QualificationID"] = DBNull.Value; else dr["QualificationID"] = QualificationID;
			if (EmergencyID == null) dr["EmergencyID"] = DBNull.Value; else dr["EmergencyID"] = EmergencyID;
			if (!Deleted.HasValue) dr["Deleted"] = DBNull.Value; else dr["Deleted"] = Deleted;
			// The new row is left in the Added state, and Update(DbTransaction) relies on it being
			// the only row, at index 0.
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}


		/// <summary>
		/// Maps properties of this instance from a passed-in DataRow.
		/// </summary>
		/// <param name="dr">The DataRow.</param>
		protected void MapFrom(DataRow dr) {
			// Each column is read by name, so the row must contain all 31 columns, or the DataRow
			// indexer throws. DBNull becomes null, and other values go through Convert, so a
			// number stored in a string column arrives as its text.
			TeacherID = (dr["TeacherID"] == DBNull.Value)? null : Convert.ToString(dr["TeacherID"]);
			SchoolID = (dr["SchoolID"] == DBNull.Value)? null : Convert.ToString(dr["SchoolID"]);
			PersonalID = (dr["PersonalID"] == DBNull.Value)? null : Convert.ToString(dr["PersonalID"]);
			Surname = (dr["Surname"] == DBNull.Value)? null : Convert.ToString(dr["Surname"]);
			Firstname = (dr["Firstname"] == DBNull.Value)? null : Convert.ToString(dr["Firstname"]);
			OtherNames = (dr["OtherNames"] == DBNull.Value)? null : Convert.ToString(dr["OtherNames"]);
			Gender = (dr["Gender"] == DBNull.Value)? null : Convert.ToString(dr["Gender"]);
			Status = (dr["Status"] == DBNull.Value)? null : Convert.ToString(dr["Status"]);
			JobTitle = (dr["JobTitle"] == DBNull.Value)? null : Convert.ToString(dr["JobTitle"]);
			Residence = (dr["Residence"] == DBNull.Value)? null : Convert.ToString(dr["Residence"]);
			// The explicit new DateTime?(...) gives both branches of the conditional the same
			// type; a stored DateTime comes back unchanged through Convert.ToDateTime.
			HireDate = (dr["HireDate"] == DBNull.Value)? null : new DateTime?(Convert.ToDateTime(dr["HireDate"]));
			this.Religion = (dr["Religion"] == DBNull.Value)? null : Convert.ToString(dr["Religion"]);
			MaritalStatus = (dr["MaritalStatus"] == DBNull.Value)? null : Convert.ToString(dr["MaritalStatus"]);
			Phone = (dr["Phone"] == DBNull.Value)? null : Convert.ToString(dr["Phone"]);
			PostAddress = (dr["PostAddress"] == DBNull.Value)? null : Convert.ToString(dr["PostAddress"]);
			Email = (dr["Email"] == DBNull.Value)? null : Convert.ToString(dr["Email"]);
			HealthStatus = (dr["HealthStatus"] == DBNull.Value)? null : Convert.ToString(dr["HealthStatus"]);
			CountryID = (dr["CountryID"] == DBNull.Value)? null : Convert.ToString(dr["CountryID"]);
			// Image is cast rather than converted, so the column must hold a byte[]; any other
			// type throws InvalidCastException.
			Image = (dr["Image"] == DBNull.Value)? null : (byte[])dr["Image"];
			ContentType = (dr["ContentType"] == DBNull.Value)? null : Convert.ToString(dr["ContentType"]);
			TitleID = (dr["TitleID"] == DBNull.Value)? null : new int?(Convert.ToInt32(dr["TitleID"]));
			PerviousName = (dr["PerviousName"] == DBNull.Value)? null : Convert.ToString(dr["PerviousName"]);
			BirthDate = (dr["BirthDate"] == DBNull.Value)? null : new DateTime?(Convert.ToDateTime(dr["BirthDate"]));
			BirthPlace = (dr["BirthPlace"] == DBNull.Value)? null : Convert.ToString(dr["BirthPlace"]);
			SSNITNo = (dr["SSNITNo"] == DBNull.Value)? null : Convert.ToString(dr["SSNITNo"]);
			PositionID = (dr["PositionID"] == DBNull.Value)? null : Convert.ToString(dr["PositionID"]);
			SSNITName = (dr["SSNITName"] == DBNull.Value)? null : Convert.ToString(dr["SSNITName"]);
			RegNo = (dr["RegNo"] == DBNull.Value)? null : Convert.ToString(dr["RegNo"]);
			QualificationID = (dr["QualificationID"] == DBNull.Value)? null : new int?(Convert.ToInt32(dr["QualificationID"]));
			EmergencyID = (dr["EmergencyID"] == DBNull.Value)? null : Convert.ToString(dr["EmergencyID"]);
			// Convert.ToBoolean accepts a bool, and it also accepts a number: for example, 1
			// becomes true and 0 becomes false.
			Deleted = (dr["Deleted"] == DBNull.Value)? null : new bool?(Convert.ToBoolean(dr["Deleted"]));
		}


		/// <summary>
		/// Maps a passed-in DataSet into an array of instances.
		/// </summary>
		/// <param name="ds">The data set.</param>
		/// <returns>Instances of this class.</returns>
		public static Staff[] MapFrom(DataSet ds) {
			// Rows are collected in a list and returned as an array, so a result with no rows
			// yields an empty array rather than null.
			List<Staff> al = new List<Staff>();

			// A null DataSet raises ApplicationException. Otherwise the table is looked up by the
			// name in TABLE_NAME, so callers must rename their result table first, as Get and
			// Search do.
			if(ds == null)
				throw new ApplicationException("Cannot map to dataset null.");
			else
				if(ds.Tables[TABLE_NAME].Rows.Count == 0)
					return al.ToArray();
				else
					if(ds.Tables[TABLE_NAME] == null)
						throw new ApplicationException(String.Format("Cannot find table {0} in DataSet.", TABLE_NAME));
					else	
						if(ds.Tables[TABLE_NAME].Rows.Count < 1)
							throw new ApplicationException(String.Format("Table {0} is empty.", TABLE_NAME));
			// Map the properties.
			foreach(DataRow dr in ds.Tables[TABLE_NAME].Rows) {
				// Each row gets a fresh Staff filled in by the protected row mapper, so the array
				// keeps the row order of the result table.
				Staff temp = new Staff();
				temp.MapFrom(dr);
				al.Add(temp);
			}
			return al.ToArray();
		}


		#endregion
		#region Data Functionality

		/// <summary>
		/// Gets an instance of this class.
		/// </summary>
		/// <returns>An instance of this class.</returns>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static Staff Get(string teacherID, string schoolID) {
            // CreateDatabase with no name uses the default database named in configuration.
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].Staff_SELECT";

            // The values after the procedure name are bound by position to the procedure's
            // discovered parameters, so teacherID must come before schoolID to match the parameter
            // order of Staff_SELECT.
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand,teacherID, schoolID);

            DataSet ds = database.ExecuteDataSet(dbCommand);

			Staff temp = new Staff();
			// An empty result is treated as an error here, not returned as null. The message joins
			// the two IDs with no separator, so teacher T01 at school S02 is reported as T01S02.
			if(ds == null || ds.Tables[0].Rows.Count == 0)
				throw new ApplicationException("Could not get Staff ID:" + teacherID.ToString()+schoolID.ToString()+ " from Database.");

			// The first table is renamed to match the other readers, and only its first row is
			// mapped; any further rows are ignored.
			ds.Tables[0].TableName = TABLE_NAME;
			temp.MapFrom(ds.Tables[0].Rows[0]);
			return temp;
		}

		/// <summary>
		/// Inserts a instance of this class.
		/// </summary>
		public void Insert(string teacherID, string schoolID, string personalID, string surname, 
            string firstname, string otherNames, string gender, string status, string jobTitle, string residence, 
            DateTime? hireDate, string religion, string maritalStatus, string phone, string postAddress, string email, 
            string healthStatus, string countryID, byte[] image, string contentType, int? titleID, string perviousName, 
            DateTime? birthDate, string birthPlace, string ssnitNo, string positionID, string ssnitName, string regNo, 
            int? qualificationID, string emergencyID, bool? deleted, DbTransaction transaction) {

            Database database = DatabaseFactory.CreateDatabase();

            string sqlCommand = "[velveria].Staff_INSERT";
            // All 31 values are bound by position, so this argument order must stay identical to
            // the parameter order of Staff_INSERT; adding or reordering a column means changing
            // both together.
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, teacherID, schoolID, personalID, 
                surname, firstname, otherNames, gender, status, jobTitle, residence, hireDate, religion, 
                maritalStatus, phone, postAddress, email, healthStatus, countryID, image, contentType, 
                titleID, perviousName, birthDate, birthPlace, ssnitNo, positionID, ssnitName, regNo, 
                qualificationID, emergencyID, deleted);

            // The result of ExecuteScalar is discarded. With a transaction, the command joins the
            // caller's transaction; without one, it runs on its own.
            if(transaction == null) 
                database.ExecuteScalar(dbCommand);
            else 
                database.ExecuteScalar(dbCommand, transaction);
		}


		/// <summary>
		/// Inserts a instance of this class.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string teacherID, string schoolID, string personalID, string surname, string firstname, string otherNames, string gender, string status, string jobTitle, string residence, DateTime? hireDate, string religion, string maritalStatus, string phone, string postAddress, string email, string healthStatus, string countryID, byte[] image, string contentType, int? titleID, string perviousName, DateTime? birthDate, string birthPlace, string ssnitNo, string positionID, string ssnitName, string regNo, int? qualificationID, string emergencyID, bool? deleted) {
            // Passing null for the transaction makes the insert run outside any transaction.
            Insert(teacherID,schoolID,personalID,surname,firstname,otherNames,gender,status,jobTitle,residence,hireDate,religion,maritalStatus,phone,postAddress,email,healthStatus,countryID,image,contentType,titleID,perviousName,birthDate,birthPlace,ssnitNo,positionID,ssnitName,regNo,qualificationID,emergencyID,deleted,null);
		}

		/// <summary>
		/// Inserts an instance of this class.
		/// </summary>
		public void Insert(DbTransaction transaction) {
			// Copies every property, in the same positional order, into the full-argument Insert,
			// so the object's current state is written as a new row.
			Insert(TeacherID, SchoolID, PersonalID, Surname, Firstname, OtherNames, Gender, Status, JobTitle, Residence, HireDate, this.Religion, MaritalStatus, Phone, PostAddress, Email, HealthStatus, CountryID, Image, ContentType, TitleID, PerviousName, BirthDate, BirthPlace, SSNITNo, PositionID, SSNITName, RegNo, QualificationID, EmergencyID, Deleted,transaction);
		}


		/// <summary>
		/// Inserts an instance of this class.
		/// </summary>
		public void Insert() {
			// Writes this object as a new row outside any transaction.
			Insert((DbTransaction)null);
		}


		/// <summary>Updates a instance of this class.</summary>
		public static void Update(string teacherID, string schoolID, string personalID, string surname, 
            string firstname, string otherNames, string gender, string status, string jobTitle, string residence, 
            DateTime? hireDate, string religion, string maritalStatus, string phone, string postAddress, 
            string email, string healthStatus, string countryID, byte[] image, string contentType, 
            int? titleID, string perviousName, DateTime? birthDate, string birthPlace, string ssnitNo, 
            string positionID, string ssnitName, string regNo, int? qualificationID, string emergencyID, 
            bool? deleted, DbTransaction transaction)
        {

            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].Staff_UPDATE";
            // Unlike Insert, this path discovers the procedure's parameters and then sets them by
            // name. Order does not matter here, but each name must exist on Staff_UPDATE.
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
            database.DiscoverParameters(dbCommand);

			// The two key values are assigned as given, while every parameter after them maps null
			// to DBNull.
			dbCommand.Parameters["@teacherID"].Value = teacherID;
			dbCommand.Parameters["@schoolID"].Value = schoolID;
			// The ?? operator replaces a null with DBNull, so the procedure receives SQL NULL for
			// that column.
			dbCommand.Parameters["@personalID"].Value = (object)personalID ?? DBNull.Value;
			dbCommand.Parameters["@surname"].Value = (object)surname ?? DBNull.Value;
			dbCommand.Parameters["@firstname"].Value = (object)firstname ?? DBNull.Value;
			dbCommand.Parameters["@otherNames"].Value = (object)otherNames ?? DBNull.Value;
			dbCommand.Parameters["@gender"].Value = (object)gender ?? DBNull.Value;
			dbCommand.Parameters["@status"].Value = (object)status ?? DBNull.Value;
			dbCommand.Parameters["@jobTitle"].Value = (object)jobTitle ?? DBNull.Value;
			dbCommand.Parameters["@residence"].Value = (object)residence ?? DBNull.Value;
			dbCommand.Parameters["@hireDate"].Value = (object)hireDate ?? DBNull.Value;
			dbCommand.Parameters["@religion"].Value = (object)religion ?? DBNull.Value;
			dbCommand.Parameters["@maritalStatus"].Value = (object)maritalStatus ?? DBNull.Value;
			dbCommand.Parameters["@phone"].Value = (object)phone ?? DBNull.Value;
			dbCommand.Parameters["@postAddress"].Value = (object)postAddress ?? DBNull.Value;
			dbCommand.Parameters["@email"].Value = (object)email ?? DBNull.Value;
			dbCommand.Parameters["@healthStatus"].Value = (object)healthStatus ?? DBNull.Value;
			dbCommand.Parameters["@countryID"].Value = (object)countryID ?? DBNull.Value;
			dbCommand.Parameters["@image"].Value = (object)image ?? DBNull.Value;
			dbCommand.Parameters["@contentType"].Value = (object)contentType ?? DBNull.Value;
			// The cast to object matters for nullable types too: an empty int? boxes to null and
			// becomes DBNull, while a titleID of 5 is sent as the int 5.
			dbCommand.Parameters["@titleID"].Value = (object)titleID ?? DBNull.Value;
			dbCommand.Parameters["@perviousName"].Value = (object)perviousName ?? DBNull.Value;
			dbCommand.Parameters["@birthDate"].Value = (object)birthDate ?? DBNull.Value;
			dbCommand.Parameters["@birthPlace"].Value = (object)birthPlace ?? DBNull.Value;
			dbCommand.Parameters["@ssnitNo"].Value = (object)ssnitNo ?? DBNull.Value;
			dbCommand.Parameters["@positionID"].Value = (object)positionID ?? DBNull.Value;
			dbCommand.Parameters["@ssnitName"].Value = (object)ssnitName ?? DBNull.Value;
			dbCommand.Parameters["@regNo"].Value = (object)regNo ?? DBNull.Value;
			dbCommand.Parameters["@qualificationID"].Value = (object)qualificationID ?? DBNull.Value;
			dbCommand.Parameters["@emergencyID"].Value = (object)emergencyID ?? DBNull.Value;
			dbCommand.Parameters["@deleted"].Value = (object)deleted ?? DBNull.Value;
            
            
            // The affected-row count returned by ExecuteNonQuery is not examined.
            if(transaction == null)
		        database.ExecuteNonQuery(dbCommand);
            else
                database.ExecuteNonQuery(dbCommand, transaction);

		}		


		/// <summary>Updates a instance of this class.</summary>
		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string teacherID, string schoolID, string personalID, string surname, string firstname, string otherNames, string gender, string status, string jobTitle, string residence, DateTime? hireDate, string religion, string maritalStatus, string phone, string postAddress, string email, string healthStatus, string countryID, byte[] image, string contentType, int? titleID, string perviousName, DateTime? birthDate, string birthPlace, string ssnitNo, string positionID, string ssnitName, string regNo, int? qualificationID, string emergencyID, bool? deleted) {
			// Forwards with a null transaction, so the update runs on its own.
			Update(teacherID,schoolID,personalID,surname,firstname,otherNames,gender,status,jobTitle,residence,hireDate,religion,maritalStatus,phone,postAddress,email,healthStatus,countryID,image,contentType,titleID,perviousName,birthDate,birthPlace,ssnitNo,positionID,ssnitName,regNo,qualificationID,emergencyID,deleted,null);
		}


		/// <summary>Updates a instance of this class.</summary>
		public static void Update(Staff staff) {
			// Delegates to the instance Update, which writes the object through the DataSet and
			// SourceColumn path rather than by setting parameters explicitly; staff must not be
			// null.
			staff.Update();
		}

		/// <summary>Updates a instance of this class.</summary>
		public static void Update(Staff staff, DbTransaction transaction) {
			// Same as Update(Staff), but the write joins the given transaction when it is not
			// null.
			staff.Update(transaction);
		}

		/// <summary>Updates a instance of this class.</summary>
		public void Update(DbTransaction transaction) {

            DataSet    ds = null;

            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].Staff_UPDATE";
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
            // Parameters are discovered first, so that each one can be tied by name to a DataSet
            // column below.
            database.DiscoverParameters(dbCommand);

			// SourceColumn tells the data adapter which column of the row supplies each
			// parameter's value; these names must match the columns that MapTo creates.
			dbCommand.Parameters["@teacherID"].SourceColumn = "TeacherID";
			dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
			dbCommand.Parameters["@personalID"].SourceColumn = "PersonalID";
			dbCommand.Parameters["@surname"].SourceColumn = "Surname";
			dbCommand.Parameters["@firstname"].SourceColumn = "Firstname";
			dbCommand.Parameters["@otherNames"].SourceColumn = "OtherNames";
			dbCommand.Parameters["@gender"].SourceColumn = "Gender";
			dbCommand.Parameters["@status"].SourceColumn = "Status";
			dbCommand.Parameters["@jobTitle"].SourceColumn = "JobTitle";
			dbCommand.Parameters["@residence"].SourceColumn = "Residence";
			dbCommand.Parameters["@hireDate"].SourceColumn = "HireDate";
			dbCommand.Parameters["@religion"].SourceColumn = "Religion";
			dbCommand.Parameters["@maritalStatus"].SourceColumn = "MaritalStatus";
			dbCommand.Parameters["@phone"].SourceColumn = "Phone";
			dbCommand.Parameters["@postAddress"].SourceColumn = "PostAddress";
			dbCommand.Parameters["@email"].SourceColumn = "Email";
			dbCommand.Parameters["@healthStatus"].SourceColumn = "HealthStatus";
			dbCommand.Parameters["@countryID"].SourceColumn = "CountryID";
			dbCommand.Parameters["@image"].SourceColumn = "Image";
			dbCommand.Parameters["@contentType"].SourceColumn = "ContentType";
			dbCommand.Parameters["@titleID"].SourceColumn = "TitleID";
			dbCommand.Parameters["@perviousName"].SourceColumn = "PerviousName";
			dbCommand.Parameters["@birthDate"].SourceColumn = "BirthDate";
			dbCommand.Parameters["@birthPlace"].SourceColumn = "BirthPlace";
			dbCommand.Parameters["@ssnitNo"].SourceColumn = "SSNITNo";
			dbCommand.Parameters["@positionID"].SourceColumn = "PositionID";
			dbCommand.Parameters["@ssnitName"].SourceColumn = "SSNITName";
			dbCommand.Parameters["@regNo"].SourceColumn = "RegNo";
			dbCommand.Parameters["@qualificationID"].SourceColumn = "QualificationID";
			dbCommand.Parameters["@emergencyID"].SourceColumn = "EmergencyID";
			dbCommand.Parameters["@deleted"].SourceColumn = "Deleted";
            
            // A fresh DataSet is built on each call, so the Staff table that MapTo adds is its
            // only table and sits at index 0.
            ds = new DataSet();
            MapTo(ds);
            // AcceptChanges moves the new row from Added to Unchanged. SetModified requires an
            // Unchanged row, so without this step the next line would throw.
            ds.AcceptChanges();
            // Marking the row Modified makes the adapter send it through the update command; an
            // Unchanged row would be skipped, and an Added row would be routed to the insert
            // command, which is null.
            ds.Tables[0].Rows[0].SetModified();
            
            // Only the update command is supplied, and the insert and delete commands are null.
            // UpdateBehavior.Standard applies to the path without a transaction, while the other
            // overload uses the caller's transaction.
            if(transaction == null)
        	    database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
            else
                database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
			
		}		

		/// <summary>Updates a instance of this class.</summary>
		public void Update() {
			// The cast selects this instance overload; a bare null would be ambiguous with the
			// static Update(Staff).
			this.Update((DbTransaction)null);
		}


		/// <summary>
		/// Deletes an instance of this class using the arguments provided.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string teacherID, string schoolID, DbTransaction transaction) {
            Database database = DatabaseFactory.CreateDatabase();

            string sqlCommand = "[velveria].Staff_DELETE";
            // Only the two key values are sent, by position, in the order that Staff_DELETE
            // declares them.
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, teacherID, schoolID);

			// With a transaction, the delete joins it and so takes effect only if the caller
			// commits; otherwise it runs on its own.
			if(transaction != null) {
				database.ExecuteNonQuery(dbCommand, transaction);
            }
			else {
				database.ExecuteNonQuery(dbCommand);
			}
		}


		/// <summary>
		/// Deletes an instance of this class using the arguments provided.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Delete, true)]
		public static void Delete(string teacherID, string schoolID) {
			// Deletes outside any transaction.
			Delete(teacherID, schoolID, null);
	    }


		/// <summary>
		/// Deletes an instance of this class using the arguments provided.
		/// </summary>
		public void Delete(DbTransaction transaction) {
            Database database = DatabaseFactory.CreateDatabase();

            string sqlCommand = "[velveria].Staff_DELETE";
            // Uses this object's current TeacherID and SchoolID, so both must be set; no other
            // property is sent to the procedure.
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, TeacherID,SchoolID);

			if(transaction != null) {
				database.ExecuteNonQuery(dbCommand, transaction);
            }
			else {
				database.ExecuteNonQuery(dbCommand);
			}
		}


		/// <summary>
		/// Deletes an instance of this class using the arguments provided.
		/// </summary>
		public void Delete() {
			// Deletes this object's row outside any transaction.
			this.Delete((DbTransaction)null);
    	}


		/// <summary>
		/// Searches an instance of this class using the arguments provided.
		/// </summary>
		/// <returns>An array of instances of this class.</returns>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
        public static Staff[] Search(string teacherID, string schoolID, string personalID, string surname, 
            string firstname, string otherNames, string gender, string status, string jobTitle, string residence, 
            DateTime? hireDate, string religion, string maritalStatus, string phone, string postAddress, string email, 
            string healthStatus, string countryID, byte[] image, string contentType, int? titleID, string perviousName, 
            DateTime? birthDate, string birthPlace, string ssnitNo, string positionID, string ssnitName, string regNo, 
            int? qualificationID, string emergencyID, bool? deleted) {

            DataSet    ds = null;

            Database database = DatabaseFactory.CreateDatabase();

            string sqlCommand = "[velveria].Staff_SEARCH";
            // All 31 criteria are passed by position, in the same order as Insert and including
            // the Image bytes; how null criteria are treated is decided inside Staff_SEARCH.
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, teacherID, schoolID, personalID, 
                surname, firstname, otherNames, gender, status, jobTitle, residence, hireDate, religion, 
                maritalStatus, phone, postAddress, email, healthStatus, countryID, image, contentType, 
                titleID, perviousName, birthDate, birthPlace, ssnitNo, positionID, ssnitName, regNo, 
                qualificationID, emergencyID, deleted);

            ds = database.ExecuteDataSet(dbCommand);

			// The result table must be renamed to TABLE_NAME, because MapFrom(DataSet) looks the
			// table up by that name.
			ds.Tables[0].TableName = TABLE_NAME;

			// A search with no matching rows comes back as an empty array.
			return MapFrom(ds);
		}

		/// <summary>
		/// Searches an instance of this class using the searchObject provided.
		/// </summary>
		/// <returns>An array of instances of this class.</returns>
		public static Staff[] Search(Staff searchObject) {
			// Each property of searchObject becomes one criterion, so unset properties are passed
			// as null; searchObject itself must not be null.
			return Search(searchObject.TeacherID, searchObject.SchoolID, searchObject.PersonalID, 
                searchObject.Surname, searchObject.Firstname, searchObject.OtherNames, 
                searchObject.Gender, searchObject.Status, searchObject.JobTitle, searchObject.Residence, 
                searchObject.HireDate, searchObject.Religion, searchObject.MaritalStatus, 
                searchObject.Phone, searchObject.PostAddress, searchObject.Email, 
                searchObject.HealthStatus, searchObject.CountryID, searchObject.Image, 
                searchObject.ContentType, searchObject.TitleID, searchObject.PerviousName, 
                searchObject.BirthDate, searchObject.BirthPlace, searchObject.SSNITNo, 
                searchObject.PositionID, searchObject.SSNITName, searchObject.RegNo, 
                searchObject.QualificationID, searchObject.EmergencyID, searchObject.Deleted);
		}

		/// <summary>
		/// Searches all instances of this class.
		/// </summary>
		/// <returns>An array of instances of this class.</returns>
		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static Staff[] Search() {
			// Passes null for all 31 criteria; this overload is the default Select for data-bound
			// controls.
			return Search(null, null, null, null, null, null, null, null, null, null, null, null, null, null, 
                null, null, null, null, null, null, null, null, null, null, null, null, null, null, null, 
                null, null);
		}
		#endregion
	}
}
