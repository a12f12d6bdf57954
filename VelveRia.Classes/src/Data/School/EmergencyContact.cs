/*
 * Maps one emergency contact record, keyed by a student ID and school ID pair, between object
 * properties, ADO.NET DataRows and stored procedures in the velveria schema, which run through the
 * Enterprise Library DatabaseFactory. Get and Search run a select or search procedure, rename the
 * first result table to TABLE_NAME and build instances through MapFrom. Writes come as
 * parameter-list overloads and instance overloads. The instance Update builds a one-row DataSet
 * with MapTo and pushes it through UpdateDataSet, with parameters bound by SourceColumn. Every
 * write overload takes an optional DbTransaction, and passing null runs the command outside any
 * transaction.
 */
#region Using Directives

using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Data.Common;

using Microsoft.Practices.EnterpriseLibrary.Data;

#endregion

namespace VelveRia.Classes.Data.School
{
	[Serializable()]
	[DataObject()]
	public class EmergencyContact
	{
		#region Private Fields
		
		/// <summary>
		/// Get and Search rename the procedure's first result table to this name so that
		/// MapFrom(DataSet) and UpdateDataSet find the rows under it.
		/// </summary>
		private static readonly string TABLE_NAME = "[velveria].[EmergencyContact]";
		
		/// <summary>
		/// Each field holds one column value as a string, and null stands for database NULL in both
		/// mapping directions.
		/// </summary>
		private string _studentID;
		private string _schoolID;
		private string _title;
		private string _contactName;
		private string _phone;
		private string _email;
		private string _countryID;
		private string _notes;
		
		#endregion

		#region Public Properties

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
		public string ContactName
		{
			get { return _contactName; }
			set { _contactName = value; }
		}
		public string Phone
		{
			get { return _phone; }
			set { _phone = value; }
		}
		public string Email
		{
			get { return _email; }
			set { _email = value; }
		}
		public string CountryID
		{
			get { return _countryID; }
			set { _countryID = value; }
		}
		public string Notes
		{
			get { return _notes; }
			set { _notes = value; }
		}
		#endregion

		#region Private Methods

		/// <summary>
		/// Adds the eight string columns to the TABLE_NAME table of ds and appends one row with
		/// this instance's values, writing DBNull.Value for each null property. The columns are
		/// added on every call, so ds must not already contain them or DataColumnCollection.Add
		/// throws a DuplicateNameException.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			if (ds == null)
			ds = new DataSet();

            if (ds.Tables["TABLE_NAME"] == null)
                ds.Tables.Add(TABLE_NAME);
            ds.Tables[TABLE_NAME].Columns.Add("StudentID", typeof(String));
            ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(String));
            ds.Tables[TABLE_NAME].Columns.Add("Title", typeof(String));
            ds.Tables[TABLE_NAME].Columns.Add("ContactName", typeof(String));
            ds.Tables[TABLE_NAME].Columns.Add("Phone", typeof(String));
            ds.Tables[TABLE_NAME].Columns.Add("Email", typeof(String));
            ds.Tables[TABLE_NAME].Columns.Add("CountryID", typeof(String));
            ds.Tables[TABLE_NAME].Columns.Add("Notes", typeof(String));
			// The row takes its schema from the table, so it can only be created after the columns
			// above are added.
			DataRow dr;
			dr = ds.Tables[TABLE_NAME].NewRow();
			
			if (StudentID == null)
				dr["StudentID"] = DBNull.Value;
			else
				dr["StudentID"] = StudentID;
			
			if (SchoolID == null)
				dr["SchoolID"] = DBNull.Value;
			else
				dr["SchoolID"] = SchoolID;
			
			if (Title == null)
				dr["Title"] = DBNull.Value;
			else
				dr["Title"] =Title;
			
			if (ContactName == null)
				dr["ContactName"] = DBNull.Value;
			else
				dr["ContactName"] = ContactName;
			
			if (Phone == null)
				dr["Phone"] = DBNull.Value;
			else
				dr["Phone"] = Phone;
			
			if (Email == null)
				dr["Email"] = DBNull.Value;
			else
				dr["Email"] = Email;
			
			if (CountryID == null)
				dr["CountryID"] = DBNull.Value;
			else
				dr["CountryID"] = CountryID;
			
			if (Notes == null)
				dr["Notes"] = DBNull.Value;
			else
				dr["Notes"] = Notes;
			
			// Adding the row leaves it in the Added state, and Update(DbTransaction) relies on
			// that before changing the state.
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}

		/// <summary>
		/// Copies the eight named columns of dr into the properties, turning DBNull into null and
		/// any other value into a string through Convert.ToString. The row must contain all eight
		/// columns, or the DataRow indexer throws an ArgumentException.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
			StudentID = dr["StudentID"] == DBNull.Value ? null : Convert.ToString(dr["StudentID"]);
			
			SchoolID = dr["SchoolID"] == DBNull.Value ? null : Convert.ToString(dr["SchoolID"]);
			
			Title = dr["Title"] == DBNull.Value ? null : Convert.ToString(dr["Title"]);
			
			ContactName = dr["ContactName"] == DBNull.Value ? null : Convert.ToString(dr["ContactName"]);
			
			Phone = dr["Phone"] == DBNull.Value ? null : Convert.ToString(dr["Phone"]);
			
			Email = dr["Email"] == DBNull.Value ? null : Convert.ToString(dr["Email"]);
			
			CountryID = dr["CountryID"] == DBNull.Value ? null : Convert.ToString(dr["CountryID"]);
			
			Notes = dr["Notes"] == DBNull.Value ? null : Convert.ToString(dr["Notes"]);
		}
		
		/// <summary>
		/// Builds one EmergencyContact per row of the TABLE_NAME table, in row order. A null
		/// DataSet throws ApplicationException, and a table with no rows returns an empty array
		/// instead of throwing.
		/// </summary>
		public static EmergencyContact[] MapFrom(DataSet ds)
		{
			List<EmergencyContact> alist = new List<EmergencyContact>();
			
			if (ds == null)
				throw new ApplicationException("Cannot map to dataset null.");
			
			if (ds.Tables[TABLE_NAME].Rows.Count == 0)
				return alist.ToArray(); // empty array
			
			if (ds.Tables[TABLE_NAME] == null)
				throw new ApplicationException("Cannot find table [velveria].[EmergencyContact] in DataSet.");
			if (ds.Tables[TABLE_NAME].Rows.Count < 1)
				throw new ApplicationException("Table [velveria].[EmergencyContact] is empty.");
			
			EmergencyContact entity;
			foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
				entity = new EmergencyContact();
				entity.MapFrom(dr);
				alist.Add(entity);
			}
			return alist.ToArray();
		}
		#endregion
		
		#region Methods

		/// <summary>
		/// Runs the select procedure with the two keys and maps only the first row of the first
		/// result table. When there are no rows it throws ApplicationException, and its message
		/// joins both IDs with no separator: "S1" and "SC2" give "S1SC2".
		/// </summary>
		[DataObjectMethodAttribute(DataObjectMethodType.Select, false)]
		public static EmergencyContact Get(string studentID, string schoolID) {
			
			DataSet ds;
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].EmergencyContact_SELECT";
			// Passing values to GetStoredProcCommand assigns them to the discovered procedure
			// parameters by position, so the argument order must match the procedure's parameter
			// order.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, studentID, schoolID);
			ds = database.ExecuteDataSet(dbCommand);
			if (ds == null || ds.Tables[0].Rows.Count == 0)
				throw new ApplicationException("Could not get EmergencyContact ID:" + studentID.ToString() + schoolID.ToString() + " from Database.");
			
			ds.Tables[0].TableName = TABLE_NAME;
			EmergencyContact entity = new EmergencyContact();
			entity.MapFrom(ds.Tables[0].Rows[0]);
			
			return entity;
		}
		
		/// <summary>
		/// Uses only the arguments, not this instance's properties. ExecuteScalar's result is
		/// discarded.
		/// </summary>
		public void Insert(string studentID, string schoolID, string title, string contactName, string phone, string email, string countryID, string notes, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].EmergencyContact_INSERT";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, studentID, schoolID, title, contactName, phone, email, countryID, notes);
			if (transaction == null)
				database.ExecuteScalar(dbCommand);
			else
				database.ExecuteScalar(dbCommand, transaction);
		}
		
		[DataObjectMethodAttribute(DataObjectMethodType.Insert, true)]
		public void Insert(string studentID, string schoolID, string title, string contactName, string phone, string email, string countryID, string notes)
		{
			Insert(studentID, schoolID, title, contactName, phone, email, countryID, notes, null);
		}
		
		/// <summary>
		/// Inserts this instance's current property values through the argument-based overload.
		/// </summary>
		public void Insert(DbTransaction transaction)
		{
			Insert(StudentID, SchoolID, Title, ContactName, Phone, Email, CountryID, Notes, transaction);
		}
		
		public void Insert()
		{
			Insert(null);
		}
		
		/// <summary>
		/// Discovers the procedure's parameters and sets them by name, so unlike the positional
		/// calls, order does not matter here. The six non-key values turn null into DBNull.Value,
		/// while studentID and schoolID are assigned as given.
		/// </summary>
		public static void Update(string studentID, string schoolID, string title, string contactName, string phone, string email, string countryID, string notes, DbTransaction transaction) {
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].EmergencyContact_UPDATE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
			database.DiscoverParameters(dbCommand);
			dbCommand.Parameters["@studentID"].Value = studentID;
			dbCommand.Parameters["@schoolID"].Value = schoolID;
			dbCommand.Parameters["@title"].Value = (object)title ?? DBNull.Value;
			dbCommand.Parameters["@contactName"].Value = (object)contactName ?? DBNull.Value;
			dbCommand.Parameters["@phone"].Value = (object)phone ?? DBNull.Value;
			dbCommand.Parameters["@email"].Value = (object)email ?? DBNull.Value;
			dbCommand.Parameters["@countryID"].Value = (object)countryID ?? DBNull.Value;
			dbCommand.Parameters["@notes"].Value = (object)notes ?? DBNull.Value;
			if (transaction == null)
				database.ExecuteNonQuery(dbCommand);
			else
				database.ExecuteNonQuery(dbCommand, transaction);
		}

		[DataObjectMethodAttribute(DataObjectMethodType.Update, true)]
		public static void Update(string studentID, string schoolID, string title, string contactName, string phone, string email, string countryID, string notes)
		{
			Update(studentID, schoolID, title, contactName, phone, email, countryID, notes, null);
		}

		/// <summary>
		/// Both static wrappers call the instance Update, so a null emergencyContact throws
		/// NullReferenceException.
		/// </summary>
		public static void Update(EmergencyContact emergencyContact) {
			emergencyContact.Update();
		}
		
		public static void Update(EmergencyContact emergencyContact, DbTransaction transaction) {
			emergencyContact.Update(transaction);
		}
		/// <summary>
		/// Binds each parameter to a DataSet column through SourceColumn, so UpdateDataSet fills
		/// the parameter values from the single row that MapTo builds.
		/// </summary>
		public void Update(DbTransaction transaction)
		{
			DataSet ds;
			
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].EmergencyContact_UPDATE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
			database.DiscoverParameters(dbCommand);
			dbCommand.Parameters["@studentID"].SourceColumn = "StudentID";
			dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
			dbCommand.Parameters["@title"].SourceColumn = "Title";
			dbCommand.Parameters["@contactName"].SourceColumn = "ContactName";
			dbCommand.Parameters["@phone"].SourceColumn = "Phone";
			dbCommand.Parameters["@email"].SourceColumn = "Email";
			dbCommand.Parameters["@countryID"].SourceColumn = "CountryID";
			dbCommand.Parameters["@notes"].SourceColumn = "Notes";
			ds = new DataSet();
			MapTo(ds);
			// AcceptChanges moves the new row from Added to Unchanged, and SetModified then marks
			// it Modified. This makes the adapter send the row to the update command; left as
			// Added, it would go to the insert command, which is null here.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();
			// Without a transaction UpdateBehavior.Standard is used; otherwise the overload that
			// takes the transaction is called.
			if (transaction == null)
				database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
			else
				database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
		}
		
		public void Update()
		{
			Update((DbTransaction)null);
		}		
		/// <summary>
		/// Deletes by the key pair, passed positionally in the procedure's parameter order.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string studentID, string schoolID, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].EmergencyContact_DELETE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, studentID, schoolID);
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
		public static void Delete(string studentID, string schoolID)
		{
			Delete(studentID, schoolID, null);
		}
		
		/// <summary>
		/// Same as the static Delete, but it takes the keys from this instance's StudentID and
		/// SchoolID.
		/// </summary>
		public void Delete(DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].EmergencyContact_DELETE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, StudentID, SchoolID);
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
		/// Passes all eight values positionally, and the procedure decides how null criteria are
		/// matched. Every returned row is mapped through MapFrom(DataSet).
		/// </summary>
		[DataObjectMethodAttribute(DataObjectMethodType.Select, false)]
		public static EmergencyContact[] Search(string studentID, string schoolID, string title, string contactName, string phone, string email, string countryID, string notes)
		{
			DataSet ds;

			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].EmergencyContact_SEARCH";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, studentID, schoolID, title, contactName, phone, email, countryID, notes);
			ds = database.ExecuteDataSet(dbCommand);
			
			ds.Tables[0].TableName = TABLE_NAME;
			return MapFrom(ds);
		}
	
		public static EmergencyContact[] Search(EmergencyContact searchObject)
		{
			return Search(searchObject.StudentID, searchObject.SchoolID, searchObject.Title, searchObject.ContactName, searchObject.Phone, searchObject.Email, searchObject.CountryID, searchObject.Notes);
		}
		
		/// <summary>
		/// Passes null for every criterion.
		/// </summary>
		[DataObjectMethodAttribute(DataObjectMethodType.Select, true)]
		public static EmergencyContact[] Search()
		{
			return Search(null, null, null, null, null, null, null, null);
		}
		
		#endregion

	}
}
