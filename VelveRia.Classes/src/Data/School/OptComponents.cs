/*
 * Holds one OptComponents record, an ID and a component text, and converts it to and from ADO.NET
 * rows, reading through velveria stored procedures. MapTo builds the one-row table used by the
 * instance Update, and MapFrom turns result rows into objects, with DBNull and null standing for
 * each other. Get maps the first row returned for an ID and throws if none comes back. Search
 * returns all rows the procedure yields for an ID and component filter. Result tables are renamed
 * to TABLE_NAME because the DataSet overload of MapFrom looks its table up by that name.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Data.Common;

using Microsoft.Practices.EnterpriseLibrary.Data;

#pragma warning disable 1591

namespace VelveRia.Classes.Data.School
{
	[Serializable()]
	[DataObject]
	public partial class OptComponents
	{
		private string _compID;
		private string _component;

		public string CompID
		{
			get { return _compID; }
			set { _compID = value; }
		}

		public string Component
		{
			get { return _component; }
			set { _component = value; }
		}

		/// <summary>
		/// Adds the CompID and Component columns and one row in the Added state; the instance
		/// Update binds its parameters to these column names.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			if (ds == null)
			{
				ds = new DataSet();
			}

			if (ds.Tables["TABLE_NAME"] == null)
			{
				ds.Tables.Add(TABLE_NAME);
			}

			ds.Tables[TABLE_NAME].Columns.Add("CompID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Component", typeof(string));

			DataRow dr = ds.Tables[TABLE_NAME].NewRow();

			if (CompID == null)
				dr["CompID"] = DBNull.Value;
			else
				dr["CompID"] = CompID;

			if (Component == null)
				dr["Component"] = DBNull.Value;
			else
				dr["Component"] = Component;

			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}

		/// <summary>
		/// Both columns must exist in the row, or the name indexer throws; a DBNull value becomes
		/// null and anything else is converted to a string.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
			if (dr["CompID"] == DBNull.Value)
				CompID =  null;
			else
				CompID =  Convert.ToString(dr["CompID"]);
			if (dr["Component"] == DBNull.Value)
				Component =  null;
			else
				Component =  Convert.ToString(dr["Component"]);
		}

		/// <summary>
		/// A null DataSet throws and an empty table yields an empty array; otherwise each row
		/// becomes a new object in row order.
		/// </summary>
		public static OptComponents[] MapFrom(DataSet ds)
		{
			List<OptComponents> activityCodeList = new List<OptComponents>();

			if (ds == null)
			{
				throw new ApplicationException("Cannot map to dataset null.");
			}

			if (ds.Tables[TABLE_NAME].Rows.Count == 0)
			{
				return activityCodeList.ToArray();
			}

			if (ds.Tables[TABLE_NAME] == null)
			{
				throw new ApplicationException("Cannot find table [velveria].[OptComponents] in DataSet.");
			}
			if (ds.Tables[TABLE_NAME].Rows.Count < 1)
			{
				throw new ApplicationException("Table [velveria].[OptComponents] is empty.");
			}

			foreach (DataRow dataRow in ds.Tables[TABLE_NAME].Rows)
			{
				OptComponents optComponents = new OptComponents();

				optComponents.MapFrom(dataRow);

				activityCodeList.Add(optComponents);
			}

			return activityCodeList.ToArray();
		}

		#region Get Method

		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static OptComponents Get(string compID)
		{
			DataSet dataSet;
			Database database;
			string sqlCommand;
			DbCommand cmd;

			OptComponents optComponents = new OptComponents();
			database = DatabaseFactory.CreateDatabase();

			sqlCommand = @"[velveria].OptComponents_SELECT";
			cmd = database.GetStoredProcCommand(sqlCommand, compID);
			dataSet = database.ExecuteDataSet(cmd);

			// An ID that returns no rows throws with the ID in the message; when several rows come
			// back, only the first is mapped.
			if (dataSet == null || dataSet.Tables[0].Rows.Count == 0)
			{
				throw new ApplicationException("Could not get OptComponents ID:" + compID.ToString() + " from Database.");
			}

			dataSet.Tables[0].TableName = TABLE_NAME;

			optComponents.MapFrom(dataSet.Tables[0].Rows[0]);

			return optComponents;
		}

		#endregion

		#region Search/List Methods

		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static OptComponents[] Search(string compID, string component)
		{
			DataSet dataSet;
			Database database = DatabaseFactory.CreateDatabase();

			// build the query
			string sqlCommand = "[velveria].OptComponents_SEARCH";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, compID, component);

			// execute the query
			dataSet = database.ExecuteDataSet(dbCommand);

			// return an array of objects
			dataSet.Tables[0].TableName = TABLE_NAME;
			return MapFrom(dataSet);
		}

		/// <summary>
		/// Uses the object's two properties as the filter; Search() passes both as null for the
		/// default listing.
		/// </summary>
		public static OptComponents[] Search(OptComponents searchObject)
		{
			return Search(searchObject.CompID, searchObject.Component);
		}

		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static OptComponents[] Search()
		{
			return Search(null, null);
		}

		#endregion

		/// <summary>
		/// Same string as the table name given to UpdateDataSet in the Write methods, so the two
		/// must stay equal.
		/// </summary>
		private static readonly string TABLE_NAME = "[velveria].[OptComponents]";
	}
}
