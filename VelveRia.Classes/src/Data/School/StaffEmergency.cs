using System;
using System.Data;
using System.Data.Common;
using Microsoft.Practices.EnterpriseLibrary.Data;
using System.ComponentModel;

namespace VelveRia.Classes.Data.School
{
	/// <summary>
	/// C# class for database table [velveria.StaffEmergency].
	/// </summary>
	[Serializable]
	[DataObject]
	public class StaffEmergency
	{
		#region Private Member Variables
		/// <summary>
		/// One instance holds one row of the table, keyed by StaffID and SchoolID together. Every
		/// column is held as a string, Title included, so values cross between the object and the
		/// DataRow without conversion.
		/// </summary>
		private string _staffID;
		private string _schoolID;
		private string _title;
		private string _contactName;
		private string _phone;
		private string _email;
		private string _countryID;
		private string _notes;
		#endregion
		#region Public Properties

		/// <summary>
		/// C# property for database table column StaffID [StaffID].
		/// </summary>
		public string StaffID {
			get { return _staffID; }
			set { _staffID = value; }
		}

		/// <summary>
		/// C# property for database table column SchoolID [SchoolID].
		/// </summary>
		public string SchoolID {
			get { return _schoolID; }
			set { _schoolID = value; }
		}

		/// <summary>
		/// C# property for database table column Title [Title].
		/// </summary>
		public string Title {
			get { return _title; }
			set { _title = value; }
		}

		/// <summary>
		/// C# property for database table column ContactName [ContactName].
		/// </summary>
		public string ContactName {
			get { return _contactName; }
			set { _contactName = value; }
		}

		/// <summary>
		/// C# property for database table column Phone [Phone].
		/// </summary>
		public string Phone {
			get { return _phone; }
			set { _phone = value; }
		}

		/// <summary>
		/// C# property for database table column Email [Email].
		/// </summary>
		public string Email {
			get { return _email; }
			set { _email = value; }
		}

		/// <summary>
		/// C# property for database table column CountryID [CountryID].
		/// </summary>
		public string CountryID {
			get { return _countryID; }
			set { _countryID = value; }
		}

		/// <summary>
		/// C# property for database table column Notes [Notes].
		/// </summary>
		public string Notes {
			get { return _notes; }
			set { _notes = value; }
		}
		#endregion

		#region Protected Methods

		/// <summary>
		/// A helper method to map an instance of this
		/// class to a DataSet.
		/// </summary>
		///
		/// <param name="ds">A reference to the DataSet instance.</param>
		protected void MapTo(DataSet ds)
		{
			// Builds a one-row table in the given DataSet for Update(DbTransaction) to send.
			// Columns are added on every call, and a DataTable refuses a second column with the
			// same name, so each call needs a DataSet that does not yet hold these columns. The
			// column names must stay equal to the SourceColumn values set in Update.
			if (ds == null)
				ds = new DataSet();

			if (ds.Tables["TABLE_NAME"] == null)
				ds.Tables.Add(TABLE_NAME);

			ds.Tables[TABLE_NAME].Columns.Add("StaffID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Title", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("ContactName", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Phone", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Email", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("CountryID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Notes", typeof(string));

			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
			// A null property is written as DBNull.Value, so the parameter that reads this column
			// reaches the procedure as a database null.
			if (StaffID == null) dr["StaffID"] = DBNull.Value; else dr["StaffID"] = StaffID;
			if (SchoolID == null) dr["SchoolID"] = DBNull.Value; else dr["SchoolID"] = SchoolID;
			if (Title == null) dr["Title"] = DBNull.Value; else dr["Title"] = Title;
			if (ContactName == null) dr["ContactName"] = DBNull.Value; else dr["ContactName"] = ContactName;
			if (Phone == null) dr["Phone"] = DBNull.Value; else dr["Phone"] = Phone;
			if (Email == null) dr["Email"] = DBNull.Value; else dr["Email"] = Email;
			if (CountryID == null) dr["CountryID"] = DBNull.Value; else dr["CountryID"] = CountryID;
			if (Notes == null) dr["Notes"] = DBNull.Value; else dr["Notes"] = Notes;
			// The row enters the table in the Added state; Update changes that state before the
			// row is sent.
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}

		/// <summary>
		/// A helper method to map a row of an
		/// ADO.NET DataSet to a member of this class.
		/// </summary>
		///
		/// <param name="dr">A reference to the DataRow instance.</param>
		protected void MapFrom(DataRow dr)
		{
			// This is the inverse of MapTo. DBNull becomes null, and any other value is turned
			// into text with Convert.ToString, so a numeric Title of 3 comes back as "3". Each
			// column name must exist in the row, or the indexer throws.
			StaffID = (dr["StaffID"] == DBNull.Value) ? StaffID = null : StaffID = System.Convert.ToString(dr["StaffID"]);
			SchoolID = (dr["SchoolID"] == DBNull.Value) ? SchoolID = null : SchoolID = System.Convert.ToString(dr["SchoolID"]);
			Title = (dr["Title"] == DBNull.Value) ? Title = null : Title = System.Convert.ToString(dr["Title"]);
			ContactName = (dr["ContactName"] == DBNull.Value) ? ContactName = null : ContactName = System.Convert.ToString(dr["ContactName"]);
			Phone = (dr["Phone"] == DBNull.Value) ? Phone = null : Phone = System.Convert.ToString(dr["Phone"]);
			Email = (dr["Email"] == DBNull.Value) ? Email = null : Email = System.Convert.ToString(dr["Email"]);
			CountryID = (dr["CountryID"] == DBNull.Value) ? CountryID = null : CountryID = System.Convert.ToString(dr["CountryID"]);
			Notes = (dr["Notes"] == DBNull.Value) ? Notes = null : Notes = System.Convert.ToString(dr["Notes"]);
		}

		/// <summary>
		/// A helper method to map a DataSet to
		/// an array of this class.
		/// </summary>
		///
		/// <param name="ds">A reference to the DataSet instance.</param>
		/// <returns>An array of this class.</returns>
		public static StaffEmergency[] MapFrom(DataSet ds)
		{
			// Turns each row of the table named TABLE_NAME into one instance, in row order.
			// Callers rename the first result table to TABLE_NAME before calling, because a filled
			// DataSet names it "Table". A result with no rows gives an empty array, not null.
			System.Collections.Generic.List<StaffEmergency> list = new System.Collections.Generic.List<StaffEmergency>();

			if (ds == null) throw new System.ApplicationException("Cannot map to dataset null.");
			// Must return empty array if no results found.
			if (ds.Tables[TABLE_NAME].Rows.Count == 0) return list.ToArray();
			// Check for required table.
			if (ds.Tables[TABLE_NAME] == null)
				throw new System.ApplicationException("Cannot find table " + "[velveria].[StaffEmergency]" + " in DataSet.");
			if (ds.Tables[TABLE_NAME].Rows.Count < 1)
				throw new System.ApplicationException("Table " + "[velveria].[StaffEmergency]" + " is empty.");

			foreach (System.Data.DataRow row in ds.Tables[TABLE_NAME].Rows)
			{
				// A new instance is created per row, so the returned objects share no state.
				StaffEmergency m = new StaffEmergency();
				m.MapFrom(row);
				list.Add(m);
			}
			return list.ToArray();
		}
		#endregion

		#region Public Methods

		/// <summary>
		/// A static method to retrieve an instance of the
		/// <see cref="StaffEmergency"/> class that is mapped
		/// to the database table.
		/// </summary>
		///
		/// <param name="staffID">
		/// This is a reference to the instance's member variable _staffID.
		/// It is mapped to the database table column [StaffID],
		/// of type [varchar].
		/// </param>
		/// <param name="schoolID">
		/// This is a reference to the instance's member variable _schoolID.
		/// It is mapped to the database table column [SchoolID],
		/// of type [varchar].
		/// </param>
		/// <returns>An instance of a <see cref="StaffEmergency"/> object that is mapped
		/// to a database table.</returns>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static StaffEmergency Get(string staffID, string schoolID) {
			// Reads one row by the two key values. When no row comes back, this throws
			// ApplicationException rather than returning null. When several rows come back, only
			// the first is used.
			StaffEmergency rtnValue = new StaffEmergency();

			Database db = DatabaseFactory.CreateDatabase();

			string sqlCommand = "[velveria].StaffEmergency_SELECT";

			// The library discovers the procedure's parameters and assigns these values by
			// position. Their number and order must match the procedure's parameter list, and a
			// count mismatch throws.
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand,staffID, schoolID);

			DataSet ds = db.ExecuteDataSet(dbCommand)
;
			// The message joins both keys with no separator, so staff "S1" at school "10" appears
			// as "ID:S110".
			if (ds == null || ds.Tables[0].Rows.Count == 0)
				throw new System.ApplicationException("Could not get " + "StaffEmergency" + " ID:" + staffID.ToString() + schoolID.ToString() + " from Database.");
			// Update the table name for the mapping.
			ds.Tables[0].TableName = TABLE_NAME;
			rtnValue.MapFrom(ds.Tables[0].Rows[0]);

			return rtnValue;
		}

		/// <summary>
		/// A method to insert an instance of this class into
		/// the database as an INSERT.
		/// </summary>
		/// <param name="staffID">
		/// This a reference to the instance's member variable _staffID.
		/// It is mapped to the database table column [StaffID],
		/// of type [varchar].
		/// </param>
		/// <param name="schoolID">
		/// This a reference to the instance's member variable _schoolID.
		/// It is mapped to the database table column [SchoolID],
		/// of type [varchar].
		/// </param>
		/// <param name="title">
		/// This a reference to the instance's member variable _title.
		/// It is mapped to the database table column [Title],
		/// of type [tinyint].
		/// </param>
		/// <param name="contactName">
		/// This a reference to the instance's member variable _contactName.
		/// It is mapped to the database table column [ContactName],
		/// of type [nvarchar].
		/// </param>
		/// <param name="phone">
		/// This a reference to the instance's member variable _phone.
		/// It is mapped to the database table column [Phone],
		/// of type [varchar].
		/// </param>
		/// <param name="email">
		/// This a reference to the instance's member variable _email.
		/// It is mapped to the database table column [Email],
		/// of type [varchar].
		/// </param>
		/// <param name="countryID">
		/// This a reference to the instance's member variable _countryID.
		/// It is mapped to the database table column [CountryID],
		/// of type [varchar].
		/// </param>
		/// <param name="notes">
		/// This a reference to the instance's member variable _notes.
		/// It is mapped to the database table column [Notes],
		/// of type [nvarchar].
		/// </param>
		/// <param name="transaction">The transaction the instance should use
		/// in the database engine, if any.</param>
		public void Insert(string staffID, string schoolID, string title, string contactName, string phone, string email, string countryID, string notes, DbTransaction transaction) {

			// Sends the given values, not this instance's properties, which are left as they are.
			// Whatever ExecuteScalar returns is discarded. With a transaction, the command runs on
			// that transaction's connection; without one, the library opens and closes its own.
			Database db = DatabaseFactory.CreateDatabase();

			string sqlCommand = "[velveria].StaffEmergency_INSERT";

			// The arguments are positional, so their order here must follow the parameter order of
			// StaffEmergency_INSERT.
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand,staffID, schoolID, title, contactName, phone, email, countryID, notes);
			if (transaction == null)
				db.ExecuteScalar(dbCommand);
			else
				db.ExecuteScalar(dbCommand, transaction);
		}

		/// <summary>
		/// A method to insert an instance of this class into
		/// the database as an INSERT.
		/// </summary>
		/// <param name="staffID">
		/// This a reference to the instance's member variable _staffID.
		/// It is mapped to the database table column [StaffID],
		/// of type [varchar].
		/// </param>
		/// <param name="schoolID">
		/// This a reference to the instance's member variable _schoolID.
		/// It is mapped to the database table column [SchoolID],
		/// of type [varchar].
		/// </param>
		/// <param name="title">
		/// This a reference to the instance's member variable _title.
		/// It is mapped to the database table column [Title],
		/// of type [tinyint].
		/// </param>
		/// <param name="contactName">
		/// This a reference to the instance's member variable _contactName.
		/// It is mapped to the database table column [ContactName],
		/// of type [nvarchar].
		/// </param>
		/// <param name="phone">
		/// This a reference to the instance's member variable _phone.
		/// It is mapped to the database table column [Phone],
		/// of type [varchar].
		/// </param>
		/// <param name="email">
		/// This a reference to the instance's member variable _email.
		/// It is mapped to the database table column [Email],
		/// of type [varchar].
		/// </param>
		/// <param name="countryID">
		/// This a reference to the instance's member variable _countryID.
		/// It is mapped to the database table column [CountryID],
		/// of type [varchar].
		/// </param>
		/// <param name="notes">
		/// This a reference to the instance's member variable _notes.
		/// It is mapped to the database table column [Notes],
		/// of type [nvarchar].
		/// </param>
		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string staffID, string schoolID, string title, string contactName, string phone, string email, string countryID, string notes) {
			// This is the default insert for data-bound controls, as marked by the true flag in
			// DataObjectMethod. It runs outside any transaction.
			Insert(staffID, schoolID, title, contactName, phone, email, countryID, notes, null);
		}

		/// <summary>
		/// A method to insert an instance of this class into
		/// the database as an INSERT.
		/// </summary>
		///
		/// <param name="transaction">The transaction the instance should use
		/// in the database engine, if any.</param>
		public void Insert(DbTransaction transaction) {
			// Sends the current property values, with nulls passed through as they are.
			Insert(StaffID,SchoolID,Title,ContactName,Phone,Email,CountryID,Notes, transaction);
		}

		/// <summary>
		/// A method to insert an instance of this class into
		/// the database as an INSERT.
		/// </summary>
		public void Insert() {
			Insert(null);
		}

		/// <summary>
		/// A method to update an instance of this class into
		/// the database as an UPDATE.<br />
		///
		///
		/// Note the IDs for the table are defined as:<br />
		///
		/// [StaffID][varchar] <br />
		/// [SchoolID][varchar] <br />
		/// </summary>
		///
		/// <param name="transaction">The transaction the instance should use
		/// in the database engine, if any.</param>
		public static void Update(string staffID, string schoolID, string title, string contactName, string phone, string email, string countryID, string notes, DbTransaction transaction) {

			// This sets parameters by name, so the procedure's parameter order does not matter
			// here. Each name must still exist on the procedure, or the indexer throws.
			Database db = DatabaseFactory.CreateDatabase();

			string sqlCommand = "[velveria].StaffEmergency_UPDATE";

			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand);
			// Asks the server for the procedure's parameter list on every call, which costs one
			// extra round trip per update.
			db.DiscoverParameters(dbCommand);
			dbCommand.Parameters["@staffID"].Value = (object)staffID ?? DBNull.Value;
			dbCommand.Parameters["@schoolID"].Value = (object)schoolID ?? DBNull.Value;
			dbCommand.Parameters["@title"].Value = (object)title ?? DBNull.Value;
			dbCommand.Parameters["@contactName"].Value = (object)contactName ?? DBNull.Value;
			dbCommand.Parameters["@phone"].Value = (object)phone ?? DBNull.Value;
			dbCommand.Parameters["@email"].Value = (object)email ?? DBNull.Value;
			dbCommand.Parameters["@countryID"].Value = (object)countryID ?? DBNull.Value;
			dbCommand.Parameters["@notes"].Value = (object)notes ?? DBNull.Value;
			// The affected-row count is discarded, so updating a key that does not exist raises no
			// error here.
			if (transaction == null)
				db.ExecuteNonQuery(dbCommand);
			else
				db.ExecuteNonQuery(dbCommand, transaction);
		}
		/// <summary>
		/// A method to update an instance of this class into
		/// the database as an UPDATE.<br />
		///
		///
		/// Note the IDs for the table are defined as:<br />
		///
		/// [StaffID][varchar] <br />
		/// [SchoolID][varchar] <br />
		/// </summary>
		///
		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string staffID, string schoolID, string title, string contactName, string phone, string email, string countryID, string notes) {
			Update(staffID, schoolID, title, contactName, phone, email, countryID, notes, null);
		}

		/// <summary>
		/// The call goes through the instance, so a null argument throws NullReferenceException.
		/// </summary>
		public static void Update(StaffEmergency staffEmergency) {
			staffEmergency.Update();
		}

		public static void Update(StaffEmergency staffEmergency, System.Data.Common.DbTransaction transaction) {
			staffEmergency.Update(transaction);
		}
		/// <summary>
		/// A method to update an instance of this class into
		/// the database as an UPDATE.<br />
		///
		///
		/// Note the IDs for the table are defined as:<br />
		///
		/// [StaffID][varchar] <br />
		/// [SchoolID][varchar] <br />
		/// </summary>
		///
		/// <param name="transaction">The transaction the instance should use
		/// in the database engine, if any.</param>
		public void Update(DbTransaction transaction) {
			// Sends this instance's properties through a DataSet update instead of setting
			// parameter values directly. MapTo builds a row, and each parameter reads its value
			// from the column named in its SourceColumn.
			Database db = DatabaseFactory.CreateDatabase();

			string sqlCommand = "[velveria].StaffEmergency_UPDATE";

			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand);
			db.DiscoverParameters(dbCommand);
			// Each SourceColumn must equal a column name that MapTo creates.
			dbCommand.Parameters["@staffID"].SourceColumn = "StaffID";
			dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
			dbCommand.Parameters["@title"].SourceColumn = "Title";
			dbCommand.Parameters["@contactName"].SourceColumn = "ContactName";
			dbCommand.Parameters["@phone"].SourceColumn = "Phone";
			dbCommand.Parameters["@email"].SourceColumn = "Email";
			dbCommand.Parameters["@countryID"].SourceColumn = "CountryID";
			dbCommand.Parameters["@notes"].SourceColumn = "Notes";
			DataSet ds = new DataSet();
			MapTo(ds);
			// AcceptChanges moves the new row from Added to Unchanged, and SetModified then marks
			// it Modified. An Added row would need an insert command, which is passed as null
			// here, and an Unchanged row would be skipped. Both steps are therefore needed for the
			// update command to run.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();
			// UpdateBehavior.Standard stops at the first failing row; with a single row, any
			// failure surfaces as an exception. The transaction overload runs inside the caller's
			// transaction instead.
			if (transaction == null)
				db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
			else
				db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
		}
		/// <summary>
		/// A method to update an instance of this class into
		/// the database as an UPDATE.<br />
		///
		///
		/// Note the IDs for the table are defined as:<br />
		///
		/// [StaffID][varchar] <br />
		/// [SchoolID][varchar] <br />
		/// </summary>
		///
		public void Update() {
			Update((DbTransaction)null);
		}

		/// <summary>
		/// A method to delete a particular instance of this class from the
		/// database as a DELETE.<br/>
		///
		/// Note the IDs for the table are defined as:<br />
		///
		/// [StaffID][varchar] <br />
		/// [SchoolID][varchar] <br />
		/// </summary>
		///
		/// <param name="transaction">The transaction the instance should use
		/// in the database engine, if any.</param>
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string staffID, string schoolID, DbTransaction transaction)
		{
			// Removes the row by the two key values only. The affected-row count is discarded, so
			// a missing row is not reported.
			Database db = DatabaseFactory.CreateDatabase();

			string sqlCommand = "[velveria].StaffEmergency_DELETE";

			// The key values are assigned by position, StaffID before SchoolID, and must follow
			// the parameter order of StaffEmergency_DELETE.
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand,staffID, schoolID);;
			if (transaction != null)
				db.ExecuteNonQuery(dbCommand, transaction);
			else
				db.ExecuteNonQuery(dbCommand);
		}
		/// <summary>
		/// A method to delete a particular instance of this class from the
		/// database as a DELETE.<br/>
		///
		/// Note the IDs for the table are defined as:<br />
		///
		/// [StaffID][varchar] <br />
		/// [SchoolID][varchar] <br />
		/// </summary>
		///
		[DataObjectMethod(DataObjectMethodType.Delete, true)]
		public static void Delete(string staffID, string schoolID)
		{
			Delete(staffID, schoolID, null);
		}

		/// <summary>
		/// A method to delete an instance of this class
		/// from the database as a DELETE.
		/// </summary>
		///
		/// <param name="transaction">The transaction the instance should use
		/// in the database engine, if any.</param>
		///
		///
		/// Note the IDs for the table are defined as:<br />
		///
		/// [StaffID][varchar] <br />
		/// [SchoolID][varchar] <br />
		public void Delete(DbTransaction transaction) {
			Database db = DatabaseFactory.CreateDatabase();

			string sqlCommand = "[velveria].StaffEmergency_DELETE";

			// Uses this instance's current key properties; the other fields play no part.
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand,StaffID,SchoolID);;
			if (transaction != null)
				db.ExecuteNonQuery(dbCommand, transaction);
			else
				db.ExecuteNonQuery(dbCommand);
		}

		/// <summary>
		/// A method to delete an instance of this class
		/// from the database as a DELETE.
		/// </summary>
		///
		/// Note the IDs for the table are defined as:<br />
		///
		/// [StaffID][varchar] <br />
		/// [SchoolID][varchar] <br />
		public void Delete() {
			Delete(null);
		}

		/// <summary>
		/// A method to return an array of this class that matches the
		/// properties of an instance of this class.
		/// </summary>
		///
		/// <param name="staffID">
		/// This a reference to the instance's member variable _staffID.
		/// It is mapped to the database table column [StaffID],
		/// of type [varchar].
		/// </param>
		/// <param name="schoolID">
		/// This a reference to the instance's member variable _schoolID.
		/// It is mapped to the database table column [SchoolID],
		/// of type [varchar].
		/// </param>
		/// <param name="title">
		/// This a reference to the instance's member variable _title.
		/// It is mapped to the database table column [Title],
		/// of type [tinyint].
		/// </param>
		/// <param name="contactName">
		/// This a reference to the instance's member variable _contactName.
		/// It is mapped to the database table column [ContactName],
		/// of type [nvarchar].
		/// </param>
		/// <param name="phone">
		/// This a reference to the instance's member variable _phone.
		/// It is mapped to the database table column [Phone],
		/// of type [varchar].
		/// </param>
		/// <param name="email">
		/// This a reference to the instance's member variable _email.
		/// It is mapped to the database table column [Email],
		/// of type [varchar].
		/// </param>
		/// <param name="countryID">
		/// This a reference to the instance's member variable _countryID.
		/// It is mapped to the database table column [CountryID],
		/// of type [varchar].
		/// </param>
		/// <param name="notes">
		/// This a reference to the instance's member variable _notes.
		/// It is mapped to the database table column [Notes],
		/// of type [nvarchar].
		/// </param>
		/// <returns>An array of this class filled with matching database records.</returns>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static StaffEmergency[] Search(string staffID, string schoolID, string title, string contactName, string phone, string email, string countryID, string notes) {
			// Every argument is passed to StaffEmergency_SEARCH, null ones included, and the
			// procedure decides how they filter. The result is an empty array, not null, when
			// nothing matches.
			Database db = DatabaseFactory.CreateDatabase();

			string sqlCommand = "[velveria].StaffEmergency_SEARCH";

			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand,staffID, schoolID, title, contactName, phone, email, countryID, notes);


			// The procedure must return at least one result set, because Tables[0] is read next.
			DataSet ds = db.ExecuteDataSet(dbCommand);
			// Update the table name for the mapping.
			ds.Tables[0].TableName = TABLE_NAME;
			return MapFrom(ds);
		}

		/// <summary>
		/// A method to return an array of this class that matches the
		/// properties of an instance of this class.
		/// </summary>
		public static StaffEmergency[] Search(StaffEmergency searchObject) {
			// A null searchObject throws NullReferenceException.
			return Search(searchObject.StaffID, searchObject.SchoolID, searchObject.Title, searchObject.ContactName, searchObject.Phone, searchObject.Email, searchObject.CountryID, searchObject.Notes);
		}
		/// <summary>
		/// This is the default select for data-bound controls. It passes null for every criterion.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static StaffEmergency[] Search() {
			return Search(null, null, null, null, null, null, null, null);
		}
		#endregion

		/// <summary>
		/// Constructor for the class.
		/// </summary>
		public StaffEmergency() {
		}
		/// <summary>
		/// Serves as the DataTable name in MapTo, in MapFrom and in the DataSet update, so all
		/// three must see the same value.
		/// </summary>
		private static readonly string TABLE_NAME = "[velveria].[StaffEmergency]";
	}
}
