using System;
using System.Data;
using System.Data.Common;
using Microsoft.Practices.EnterpriseLibrary.Data;
using System.ComponentModel;

namespace VelveRia.Classes.Data.School
{
	/// <summary>
	/// C# class for database table [velveria.GenAudit].
	/// </summary>
	[Serializable]
	[DataObject]
	public class GenAudit
	{
		#region Private Member Variables
		/// <summary>
		/// One instance holds one row, keyed by AuditID alone. EffectedDate is the only field that
		/// is not a string. It is Nullable so that a missing date stays distinct from
		/// DateTime.MinValue.
		/// </summary>
		private string _auditID;
		private string _effectedBy;
		private string _fieldAffect;
		private string _action;
		private string _actionDetails;
		private Nullable<DateTime> _effectedDate;
		#endregion
		#region Public Properties

		/// <summary>
		/// C# property for database table column AuditID [AuditID].
		/// </summary>
		public string AuditID {
			get { return _auditID; }
			set { _auditID = value; }
		}

		/// <summary>
		/// C# property for database table column EffectedBy [EffectedBy].
		/// </summary>
		public string EffectedBy {
			get { return _effectedBy; }
			set { _effectedBy = value; }
		}

		/// <summary>
		/// C# property for database table column FieldAffect [FieldAffect].
		/// </summary>
		public string FieldAffect {
			get { return _fieldAffect; }
			set { _fieldAffect = value; }
		}

		/// <summary>
		/// C# property for database table column Action [Action].
		/// </summary>
		public string Action {
			get { return _action; }
			set { _action = value; }
		}

		/// <summary>
		/// C# property for database table column ActionDetails [ActionDetails].
		/// </summary>
		public string ActionDetails {
			get { return _actionDetails; }
			set { _actionDetails = value; }
		}

		/// <summary>
		/// C# property for database table column EffectedDate [effectedDate].
		/// </summary>
		public Nullable<DateTime> EffectedDate {
			get { return _effectedDate; }
			set { _effectedDate = value; }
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
			// Columns are added on every call, and a DataTable refuses a duplicate column name, so
			// each call needs a DataSet that does not yet hold these columns.
			if (ds == null)
				ds = new DataSet();

			if (ds.Tables["TABLE_NAME"] == null)
				ds.Tables.Add(TABLE_NAME);

			ds.Tables[TABLE_NAME].Columns.Add("AuditID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("EffectedBy", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("FieldAffect", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Action", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("ActionDetails", typeof(string));
			// This column is spelled "effectedDate" with a lowercase e, unlike the property.
			// MapFrom and the SourceColumn in Update use the same spelling, so all three must
			// change together.
			ds.Tables[TABLE_NAME].Columns.Add("effectedDate", typeof(DateTime));

			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
			if (AuditID == null) dr["AuditID"] = DBNull.Value; else dr["AuditID"] = AuditID;
			if (EffectedBy == null) dr["EffectedBy"] = DBNull.Value; else dr["EffectedBy"] = EffectedBy;
			if (FieldAffect == null) dr["FieldAffect"] = DBNull.Value; else dr["FieldAffect"] = FieldAffect;
			if (Action == null) dr["Action"] = DBNull.Value; else dr["Action"] = Action;
			if (ActionDetails == null) dr["ActionDetails"] = DBNull.Value; else dr["ActionDetails"] = ActionDetails;
			// An empty EffectedDate goes in as DBNull.Value; a set one is stored in the
			// DateTime-typed column.
			if (EffectedDate.HasValue == false) dr["effectedDate"] = DBNull.Value; else dr["effectedDate"] = EffectedDate;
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
			// DBNull becomes null. Text columns go through Convert.ToString and the date goes
			// through Convert.ToDateTime, which throws for a value it cannot convert. Each column
			// name must exist in the row.
			AuditID = (dr["AuditID"] == DBNull.Value) ? AuditID = null : AuditID = System.Convert.ToString(dr["AuditID"]);
			EffectedBy = (dr["EffectedBy"] == DBNull.Value) ? EffectedBy = null : EffectedBy = System.Convert.ToString(dr["EffectedBy"]);
			FieldAffect = (dr["FieldAffect"] == DBNull.Value) ? FieldAffect = null : FieldAffect = System.Convert.ToString(dr["FieldAffect"]);
			Action = (dr["Action"] == DBNull.Value) ? Action = null : Action = System.Convert.ToString(dr["Action"]);
			ActionDetails = (dr["ActionDetails"] == DBNull.Value) ? ActionDetails = null : ActionDetails = System.Convert.ToString(dr["ActionDetails"]);
			EffectedDate = (dr["effectedDate"] == DBNull.Value) ? EffectedDate = null : EffectedDate = System.Convert.ToDateTime(dr["effectedDate"]);
		}

		/// <summary>
		/// A helper method to map a DataSet to
		/// an array of this class.
		/// </summary>
		///
		/// <param name="ds">A reference to the DataSet instance.</param>
		/// <returns>An array of this class.</returns>
		public static GenAudit[] MapFrom(DataSet ds)
		{
			// Turns each row of the table named TABLE_NAME into one instance, in row order.
			// Callers rename the first result table first, because a filled DataSet names it
			// "Table". No rows gives an empty array, not null.
			System.Collections.Generic.List<GenAudit> list = new System.Collections.Generic.List<GenAudit>();

			if (ds == null) throw new System.ApplicationException("Cannot map to dataset null.");
			// Must return empty array if no results found.
			if (ds.Tables[TABLE_NAME].Rows.Count == 0) return list.ToArray();
			// Check for required table.
			if (ds.Tables[TABLE_NAME] == null)
				throw new System.ApplicationException("Cannot find table " + "[velveria].[GenAudit]" + " in DataSet.");
			if (ds.Tables[TABLE_NAME].Rows.Count < 1)
				throw new System.ApplicationException("Table " + "[velveria].[GenAudit]" + " is empty.");

			foreach (System.Data.DataRow row in ds.Tables[TABLE_NAME].Rows)
			{
				// A new instance is created per row, so the returned objects share no state.
				GenAudit m = new GenAudit();
				m.MapFrom(row);
				list.Add(m);
			}
			return list.ToArray();
		}
		#endregion

		#region Public Methods

		/// <summary>
		/// A static method to retrieve an instance of the
		/// <see cref="GenAudit"/> class that is mapped
		/// to the database table.
		/// </summary>
		///
		/// <param name="auditID">
		/// This is a reference to the instance's member variable _auditID.
		/// It is mapped to the database table column [AuditID],
		/// of type [varchar].
		/// </param>
		/// <returns>An instance of a <see cref="GenAudit"/> object that is mapped
		/// to a database table.</returns>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static GenAudit Get(string auditID) {
			// Reads one row by AuditID. It throws ApplicationException instead of returning null
			// when nothing is found, and it uses only the first row when several come back.
			GenAudit rtnValue = new GenAudit();

			Database db = DatabaseFactory.CreateDatabase();

			string sqlCommand = "[velveria].GenAudit_SELECT";

			// The single key value is assigned by position, so GenAudit_SELECT must take one
			// parameter; a count mismatch throws.
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand,auditID);

			DataSet ds = db.ExecuteDataSet(dbCommand)
;
			if (ds == null || ds.Tables[0].Rows.Count == 0)
				throw new System.ApplicationException("Could not get " + "GenAudit" + " ID:" + auditID.ToString() + " from Database.");
			// Update the table name for the mapping.
			ds.Tables[0].TableName = TABLE_NAME;
			rtnValue.MapFrom(ds.Tables[0].Rows[0]);

			return rtnValue;
		}

		/// <summary>
		/// A method to insert an instance of this class into
		/// the database as an INSERT.
		/// </summary>
		/// <param name="auditID">
		/// This a reference to the instance's member variable _auditID.
		/// It is mapped to the database table column [AuditID],
		/// of type [varchar].
		/// </param>
		/// <param name="effectedBy">
		/// This a reference to the instance's member variable _effectedBy.
		/// It is mapped to the database table column [EffectedBy],
		/// of type [varchar].
		/// </param>
		/// <param name="fieldAffect">
		/// This a reference to the instance's member variable _fieldAffect.
		/// It is mapped to the database table column [FieldAffect],
		/// of type [varchar].
		/// </param>
		/// <param name="action">
		/// This a reference to the instance's member variable _action.
		/// It is mapped to the database table column [Action],
		/// of type [varchar].
		/// </param>
		/// <param name="actionDetails">
		/// This a reference to the instance's member variable _actionDetails.
		/// It is mapped to the database table column [ActionDetails],
		/// of type [text].
		/// </param>
		/// <param name="effectedDate">
		/// This a reference to the instance's member variable _effectedDate.
		/// It is mapped to the database table column [effectedDate],
		/// of type [datetime].
		/// </param>
		/// <param name="transaction">The transaction the instance should use
		/// in the database engine, if any.</param>
		public void Insert(string auditID, string effectedBy, string fieldAffect, string action, string actionDetails, Nullable<DateTime> effectedDate, DbTransaction transaction) {

			// Sends the given values, not this instance's properties, which stay unchanged. The
			// ExecuteScalar result is discarded. Without a transaction, the library opens and
			// closes its own connection.
			Database db = DatabaseFactory.CreateDatabase();

			string sqlCommand = "[velveria].GenAudit_INSERT";

			// The values are positional and must follow the parameter order of GenAudit_INSERT,
			// with effectedDate last.
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand,auditID, effectedBy, fieldAffect, action, actionDetails, effectedDate);
			if (transaction == null)
				db.ExecuteScalar(dbCommand);
			else
				db.ExecuteScalar(dbCommand, transaction);
		}

		/// <summary>
		/// A method to insert an instance of this class into
		/// the database as an INSERT.
		/// </summary>
		/// <param name="auditID">
		/// This a reference to the instance's member variable _auditID.
		/// It is mapped to the database table column [AuditID],
		/// of type [varchar].
		/// </param>
		/// <param name="effectedBy">
		/// This a reference to the instance's member variable _effectedBy.
		/// It is mapped to the database table column [EffectedBy],
		/// of type [varchar].
		/// </param>
		/// <param name="fieldAffect">
		/// This a reference to the instance's member variable _fieldAffect.
		/// It is mapped to the database table column [FieldAffect],
		/// of type [varchar].
		/// </param>
		/// <param name="action">
		/// This a reference to the instance's member variable _action.
		/// It is mapped to the database table column [Action],
		/// of type [varchar].
		/// </param>
		/// <param name="actionDetails">
		/// This a reference to the instance's member variable _actionDetails.
		/// It is mapped to the database table column [ActionDetails],
		/// of type [text].
		/// </param>
		/// <param name="effectedDate">
		/// This a reference to the instance's member variable _effectedDate.
		/// It is mapped to the database table column [effectedDate],
		/// of type [datetime].
		/// </param>
		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string auditID, string effectedBy, string fieldAffect, string action, string actionDetails, Nullable<DateTime> effectedDate) {
			// This is the default insert for data-bound controls and runs outside any transaction.
			Insert(auditID, effectedBy, fieldAffect, action, actionDetails, effectedDate, null);
		}

		/// <summary>
		/// A method to insert an instance of this class into
		/// the database as an INSERT.
		/// </summary>
		///
		/// <param name="transaction">The transaction the instance should use
		/// in the database engine, if any.</param>
		public void Insert(DbTransaction transaction) {
			// Sends the current property values, including an empty EffectedDate.
			Insert(AuditID,EffectedBy,FieldAffect,Action,ActionDetails,EffectedDate, transaction);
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
		/// [AuditID][varchar] <br />
		/// </summary>
		/// <param name="auditID">
		/// This a reference to the instance's member variable _auditID.
		/// It is mapped to the database table column [AuditID],
		/// of type [varchar].
		/// </param>
		/// <param name="effectedBy">
		/// This a reference to the instance's member variable _effectedBy.
		/// It is mapped to the database table column [EffectedBy],
		/// of type [varchar].
		/// </param>
		/// <param name="fieldAffect">
		/// This a reference to the instance's member variable _fieldAffect.
		/// It is mapped to the database table column [FieldAffect],
		/// of type [varchar].
		/// </param>
		/// <param name="action">
		/// This a reference to the instance's member variable _action.
		/// It is mapped to the database table column [Action],
		/// of type [varchar].
		/// </param>
		/// <param name="actionDetails">
		/// This a reference to the instance's member variable _actionDetails.
		/// It is mapped to the database table column [ActionDetails],
		/// of type [text].
		/// </param>
		/// <param name="effectedDate">
		/// This a reference to the instance's member variable _effectedDate.
		/// It is mapped to the database table column [effectedDate],
		/// of type [datetime].
		/// </param>
		/// <param name="transaction">The transaction the instance should use
		/// in the database engine, if any.</param>
		public static void Update(string auditID, string effectedBy, string fieldAffect, string action, string actionDetails, Nullable<DateTime> effectedDate, DbTransaction transaction) {

			// Parameters are set by name, so their order on the procedure does not matter. Every
			// name here must exist on GenAudit_UPDATE, or the indexer throws.
			Database db = DatabaseFactory.CreateDatabase();

			string sqlCommand = "[velveria].GenAudit_UPDATE";

			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand);
			// Asks the server for the parameter list on every call, adding a round trip per
			// update.
			db.DiscoverParameters(dbCommand);
			dbCommand.Parameters["@auditID"].Value = (object)auditID ?? DBNull.Value;
			dbCommand.Parameters["@effectedBy"].Value = (object)effectedBy ?? DBNull.Value;
			dbCommand.Parameters["@fieldAffect"].Value = (object)fieldAffect ?? DBNull.Value;
			dbCommand.Parameters["@action"].Value = (object)action ?? DBNull.Value;
			dbCommand.Parameters["@actionDetails"].Value = (object)actionDetails ?? DBNull.Value;
			dbCommand.Parameters["@effectedDate"].Value = (object)effectedDate ?? DBNull.Value;
			// The affected-row count is discarded, so a missing AuditID produces no error here.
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
		/// [AuditID][varchar] <br />
		/// </summary>
		/// <param name="auditID">
		/// This a reference to the instance's member variable _auditID.
		/// It is mapped to the database table column [AuditID],
		/// of type [varchar].
		/// </param>
		/// <param name="effectedBy">
		/// This a reference to the instance's member variable _effectedBy.
		/// It is mapped to the database table column [EffectedBy],
		/// of type [varchar].
		/// </param>
		/// <param name="fieldAffect">
		/// This a reference to the instance's member variable _fieldAffect.
		/// It is mapped to the database table column [FieldAffect],
		/// of type [varchar].
		/// </param>
		/// <param name="action">
		/// This a reference to the instance's member variable _action.
		/// It is mapped to the database table column [Action],
		/// of type [varchar].
		/// </param>
		/// <param name="actionDetails">
		/// This a reference to the instance's member variable _actionDetails.
		/// It is mapped to the database table column [ActionDetails],
		/// of type [text].
		/// </param>
		/// <param name="effectedDate">
		/// This a reference to the instance's member variable _effectedDate.
		/// It is mapped to the database table column [effectedDate],
		/// of type [datetime].
		/// </param>
		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string auditID, string effectedBy, string fieldAffect, string action, string actionDetails, Nullable<DateTime> effectedDate) {
			Update(auditID, effectedBy, fieldAffect, action, actionDetails, effectedDate, null);
		}

		/// <summary>
		/// The call goes through the instance, so a null argument throws NullReferenceException.
		/// </summary>
		public static void Update(GenAudit genAudit) {
			genAudit.Update();
		}

		public static void Update(GenAudit genAudit, System.Data.Common.DbTransaction transaction) {
			genAudit.Update(transaction);
		}
		/// <summary>
		/// A method to update an instance of this class into
		/// the database as an UPDATE.<br />
		///
		///
		/// Note the IDs for the table are defined as:<br />
		///
		/// [AuditID][varchar] <br />
		/// </summary>
		///
		/// <param name="transaction">The transaction the instance should use
		/// in the database engine, if any.</param>
		public void Update(DbTransaction transaction) {
			// Sends this instance's properties through a DataSet update. MapTo builds the row, and
			// each parameter takes its value from the column named in its SourceColumn.
			Database db = DatabaseFactory.CreateDatabase();

			string sqlCommand = "[velveria].GenAudit_UPDATE";

			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand);
			db.DiscoverParameters(dbCommand);
			// Each SourceColumn must match a column name from MapTo exactly, including
			// "effectedDate".
			dbCommand.Parameters["@auditID"].SourceColumn = "AuditID";
			dbCommand.Parameters["@effectedBy"].SourceColumn = "EffectedBy";
			dbCommand.Parameters["@fieldAffect"].SourceColumn = "FieldAffect";
			dbCommand.Parameters["@action"].SourceColumn = "Action";
			dbCommand.Parameters["@actionDetails"].SourceColumn = "ActionDetails";
			dbCommand.Parameters["@effectedDate"].SourceColumn = "effectedDate";
			DataSet ds = new DataSet();
			MapTo(ds);
			// AcceptChanges turns the Added row into an Unchanged one, and SetModified marks it
			// Modified. Only a Modified row makes the adapter run the update command. An Added row
			// would need the insert command, which is null here.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();
			// With UpdateBehavior.Standard, a failure on the single row surfaces as an exception.
			// The other branch runs inside the caller's transaction.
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
		/// [AuditID][varchar] <br />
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
		/// [AuditID][varchar] <br />
		/// </summary>
		///
		/// <param name="transaction">The transaction the instance should use
		/// in the database engine, if any.</param>
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string auditID, DbTransaction transaction)
		{
			// Deletes by AuditID only. The affected-row count is discarded, so a missing row is
			// not reported.
			Database db = DatabaseFactory.CreateDatabase();

			string sqlCommand = "[velveria].GenAudit_DELETE";

			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand,auditID);;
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
		/// [AuditID][varchar] <br />
		/// </summary>
		///
		[DataObjectMethod(DataObjectMethodType.Delete, true)]
		public static void Delete(string auditID)
		{
			Delete(auditID, null);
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
		/// [AuditID][varchar] <br />
		public void Delete(DbTransaction transaction) {
			Database db = DatabaseFactory.CreateDatabase();

			string sqlCommand = "[velveria].GenAudit_DELETE";

			// Uses this instance's current AuditID; the other fields play no part.
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand,AuditID);;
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
		/// [AuditID][varchar] <br />
		public void Delete() {
			Delete((DbTransaction)null);
		}

		/// <summary>
		/// A method to return an array of this class that matches the
		/// properties of an instance of this class.
		/// </summary>
		///
		/// <param name="auditID">
		/// This a reference to the instance's member variable _auditID.
		/// It is mapped to the database table column [AuditID],
		/// of type [varchar].
		/// </param>
		/// <param name="effectedBy">
		/// This a reference to the instance's member variable _effectedBy.
		/// It is mapped to the database table column [EffectedBy],
		/// of type [varchar].
		/// </param>
		/// <param name="fieldAffect">
		/// This a reference to the instance's member variable _fieldAffect.
		/// It is mapped to the database table column [FieldAffect],
		/// of type [varchar].
		/// </param>
		/// <param name="action">
		/// This a reference to the instance's member variable _action.
		/// It is mapped to the database table column [Action],
		/// of type [varchar].
		/// </param>
		/// <param name="actionDetails">
		/// This a reference to the instance's member variable _actionDetails.
		/// It is mapped to the database table column [ActionDetails],
		/// of type [text].
		/// </param>
		/// <param name="effectedDate">
		/// This a reference to the instance's member variable _effectedDate.
		/// It is mapped to the database table column [effectedDate],
		/// of type [datetime].
		/// </param>
		/// <returns>An array of this class filled with matching database records.</returns>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static GenAudit[] Search(string auditID, string effectedBy, string fieldAffect, string action, string actionDetails, Nullable<DateTime> effectedDate) {
			// Every argument is passed to GenAudit_SEARCH, nulls included, and the procedure
			// decides how they filter. The result is an empty array, not null, when nothing
			// matches.
			Database db = DatabaseFactory.CreateDatabase();

			string sqlCommand = "[velveria].GenAudit_SEARCH";

			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand,auditID, effectedBy, fieldAffect, action, actionDetails, effectedDate);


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
		public static GenAudit[] Search(GenAudit searchObject) {
			// A null searchObject throws NullReferenceException.
			return Search(searchObject.AuditID, searchObject.EffectedBy, searchObject.FieldAffect, searchObject.Action, searchObject.ActionDetails, searchObject.EffectedDate);
		}
		/// <summary>
		/// This is the default select for data-bound controls, with null for every criterion.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static GenAudit[] Search() {
			return Search(null, null, null, null, null, null);
		}
		#endregion

		/// <summary>
		/// Constructor for the class.
		/// </summary>
		public GenAudit() {
		}
		/// <summary>
		/// Serves as the DataTable name in MapTo, in MapFrom and in the DataSet update, so all of
		/// them must agree on it.
		/// </summary>
		private static readonly string TABLE_NAME = "[velveria].[GenAudit]";
	}
}
