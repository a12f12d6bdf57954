/*
 * Maps a report format record (format text, nullable integer id, description) between object
 * properties and ADO.NET DataRows, and runs the [velveria].ReportFormat_* stored procedures on
 * Enterprise Library's default database from DatabaseFactory. Get and Search execute a procedure,
 * rename the first result table to TABLE_NAME and map its rows back into objects. Insert, Update
 * and Delete come as static overloads taking explicit values and as instance overloads that use
 * the object's own properties. Overloads without a transaction argument pass null down to a form
 * that runs on its own connection. The instance Update builds a one-row DataSet with MapTo and
 * sends it through UpdateDataSet.
 */
using System;
using System.Data;
using System.Data.Common;
using System.ComponentModel;
using System.Data.SqlClient;
using System.Data.SqlTypes;
using System.Collections.Generic ;
using Microsoft.Practices.EnterpriseLibrary.Data;
using VelveRia.Classes;

namespace VelveRia.Classes.Data.School
{
	/// <summary>
	/// Maps one row of [velveria].[ReportFormat] and wraps its stored procedures.
	/// </summary>
	[System.Serializable()]
	[DataObject]
	public class ReportFormat
	{
		/// <summary>
		/// Key of the DataSet table used by MapTo, MapFrom(DataSet) and UpdateDataSet; Get and
		/// Search rename their first result table to it so the mapping can find it.
		/// </summary>
		static readonly string TABLE_NAME = "[velveria].[ReportFormat]";

		#region Class Properties

		private string _format;
		public string Format
		{
			get { return _format; }
			set { _format = value; }
		}

		private Int32? _id;
		public Int32? Id
		{
			get { return _id; }
			set { _id = value; }
		}

		private string _descr;
		public string Descr
		{
			get { return _descr; }
			set { _descr = value; }
		}

		#endregion

		#region Mapping Methods

		/// <summary>
		/// Adds TABLE_NAME if it is absent, adds its three columns, then appends one row of this
		/// object's values, turning null properties into DBNull.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			if (ds == null) ds = new DataSet();
			if (ds.Tables[TABLE_NAME] == null) ds.Tables.Add(TABLE_NAME);

			// Columns are added without checking, so the table must not already hold them, as in
			// Update(DbTransaction), which passes a fresh DataSet; the names must match the
			// SourceColumn bindings there.
			ds.Tables[TABLE_NAME].Columns.Add("Format", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("ID", typeof(int));
			ds.Tables[TABLE_NAME].Columns.Add("Descr", typeof(string));

			DataRow dr = ds.Tables[TABLE_NAME].NewRow();

			if (this.Format == null) { dr["Format"] = System.DBNull.Value; } else { dr["Format"] = this.Format; }
			if (this.Id == null) { dr["ID"] = System.DBNull.Value; } else { dr["ID"] = this.Id; }
			if (this.Descr == null) { dr["Descr"] = System.DBNull.Value; } else { dr["Descr"] = this.Descr; }

			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}

		/// <summary>
		/// The row must have Format, ID and Descr columns; DBNull becomes null, and any other value
		/// is converted to string or Int32.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
			this.Format = (dr["Format"] == System.DBNull.Value) ? this.Format = null : Convert.ToString(dr["Format"]);
			this.Id = (dr["ID"] == System.DBNull.Value) ? this.Id = null : Convert.ToInt32(dr["ID"]);
			this.Descr = (dr["Descr"] == System.DBNull.Value) ? this.Descr = null : Convert.ToString(dr["Descr"]);
		}

		/// <summary>
		/// Returns one object per row, in row order. A null DataSet or a missing table throws
		/// ApplicationException, and an empty table gives an empty array.
		/// </summary>
		public static ReportFormat[] MapFrom(DataSet ds)
		{
			List<ReportFormat> alItems = new List<ReportFormat>();

			if (ds == null)
				throw new ApplicationException("Cannot map to dataset null.");
			if (ds.Tables[TABLE_NAME] == null)
				throw new ApplicationException("Cannot find table [velveria].[ReportFormat] in DataSet.");
			if (ds.Tables[TABLE_NAME].Rows.Count == 0)
				return alItems.ToArray();
			if (ds.Tables[TABLE_NAME].Rows.Count < 1)
				throw new ApplicationException("Table [velveria].[ReportFormat] is empty.");

			foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
				ReportFormat item = new ReportFormat();
				item.MapFrom(dr);
				alItems.Add(item);
			}
			return alItems.ToArray();
		}

		#endregion

		#region Get methods

		/// <summary>
		/// Get report format by its format.
		/// </summary>
		/// <param name="format">Format</param>
		/// <returns></returns>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static ReportFormat Get(string format)
		{
			DataSet ds = new DataSet();
			ReportFormat item = new ReportFormat();

			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].ReportFormat_SELECT";
            // Values passed this way are bound to the procedure's parameters by position.
            DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, (object)format);

			ds = db.ExecuteDataSet(dbCommand);
			// No matching row throws instead of returning null; when several rows come back, only
			// the first is mapped.
			if ((ds == null) || (ds.Tables[0].Rows.Count == 0))
				throw new ApplicationException("Could not get ReportFormat ID:" + format.ToString() + " from Database.");

			ds.Tables[0].TableName = TABLE_NAME;
			item.MapFrom(ds.Tables[0].Rows[0]);

			return item;
		}

		#endregion Get methods

		#region Insert methods

		public void Insert(string format, int? id, string descr, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].ReportFormat_INSERT";
            // Values bind by position, so format, id and descr must follow the procedure's
            // parameter order; the scalar result is discarded.
            DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, format, id, descr);

			if (transaction == null)
			{
				db.ExecuteScalar(dbCommand);
			}
			else
			{
				db.ExecuteScalar(dbCommand, transaction);
			}
		}

		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string format, int? id, string descr)
		{
			Insert(format, id, descr, null);
		}

		public void Insert(DbTransaction transaction)
		{
            Insert(this.Format, this.Id, this.Descr, transaction);
		}

		public void Insert()
		{
			Insert((DbTransaction)null);
		}

		#endregion Insert methods

		#region Update methods

		public static void Update(string format, int? id, string descr, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].ReportFormat_UPDATE";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand);

			// Discovery loads the procedure's parameters into the command so they can be set by
			// name below.
			db.DiscoverParameters(dbCommand);

			dbCommand.Parameters["@format"].Value = format;
			// Null id and descr are sent as DBNull, while format is assigned as given.
			dbCommand.Parameters["@id"].Value = (object)id ?? DBNull.Value;
			dbCommand.Parameters["@descr"].Value = (object)descr ?? DBNull.Value;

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
		public static void Update(string format, int? id, string descr)
		{
			Update(format, id, descr, null);
		}

        /// <summary>
        /// Goes through the instance DataSet path with no transaction; a null argument throws
        /// NullReferenceException.
        /// </summary>
        public static void Update(ReportFormat reportFormat)
        {
            reportFormat.Update();
        }

        public static void Update(ReportFormat reportFormat, DbTransaction transaction)
        {
            reportFormat.Update(transaction);
        }

		/// <summary>
		/// Rather than setting values directly, binds each parameter to a column of a one-row
		/// DataSet and lets UpdateDataSet run the update command for changed rows.
		/// </summary>
		public void Update(DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].ReportFormat_UPDATE";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand);

			db.DiscoverParameters(dbCommand);

			dbCommand.Parameters["@format"].SourceColumn = "Format";
			dbCommand.Parameters["@id"].SourceColumn = "ID";
			dbCommand.Parameters["@descr"].SourceColumn = "Descr";

			DataSet ds = new DataSet();
			MapTo(ds);
			// AcceptChanges turns the new Added row into Unchanged, and SetModified then marks it
			// Modified, so the adapter runs the update command for it once; left as Added, the row
			// would go to the null insert command.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();

			if (transaction == null)
			{
                // Insert and delete commands are null, because only the single modified row is
                // sent.
                db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
			}
			else
			{
                db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
			}
		}

        public void Update()
		{
            Update((DbTransaction)null);
		}

		#endregion Update methods

		#region Delete methods

		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string format, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].ReportFormat_DELETE";
            // Format is the only argument, so the row to delete is picked by format alone.
            DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, format);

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
		public static void Delete(string format)
		{
			Delete(format, null);
		}

        public void Delete(DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].ReportFormat_DELETE";
            // Only this.Format is sent; Id and Descr play no part in the delete.
            DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, this.Format);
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
            Delete((DbTransaction)null);
        }

		#endregion Delete methods

		#region Search/Select methods

		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static ReportFormat[] Search(string format, int? id, string descr)
		{
			DataSet ds = new DataSet();

			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].ReportFormat_SEARCH";
			// Each argument, null included, is passed by position to the search procedure.
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, format, id, descr);

			ds = db.ExecuteDataSet(dbCommand);
			// Without this rename, MapFrom(DataSet) would not find TABLE_NAME and would throw.
			ds.Tables[0].TableName = TABLE_NAME;

			return MapFrom(ds);
		}

        public static ReportFormat[] Search(ReportFormat searchObject)
        {
            // A null searchObject throws NullReferenceException before any database call.
            return Search(searchObject.Format, searchObject.Id, searchObject.Descr);
        }

        /// <summary>
        /// Default Select method for data-bound controls; it searches with all three criteria null.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, true)]
        public static ReportFormat[] Search()
        {
            return Search(null, null, null);
        }

		#endregion Search/Select methods

	}
}
