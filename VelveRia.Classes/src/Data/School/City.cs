namespace VelveRia.Classes.Data.School
{
    #region Using Directives

    using System;
    using System.Collections.Generic;
    using System.Data;
    using System.Data.Common;
    using Microsoft.Practices.EnterpriseLibrary.Data;
    using System.ComponentModel;

    #endregion

    /// <summary>
    /// Provides an interface around the stored procedures and
    /// database, allowing easy manipulation of the City and
    /// related tables.
    /// </summary>
    [Serializable()]
    [DataObject()]
    public class City
    {
        #region Table Name

        /// <summary>
        /// Used as the DataTable name so MapTo, MapFrom and UpdateDataSet all address the same
        /// table.
        /// </summary>
        private static readonly string TABLE_NAME = "[velveria].[City]";

        #endregion

        #region Private Member Variables
        private string _cityID;
        private string _city;
        private string _countryID;
        #endregion

        #region Public Properties
        /// <summary>
        /// Gets or sets the City.CityID column value.
        /// </summary>
        /// <value>The City.CityID column value.</value>
        public string CityID
        {
            get{ return _cityID; }
            set{ _cityID = value; }
        }
        /// <summary>
        /// Gets or sets the City.City column value.
        /// </summary>
        /// <value>The City.City column value.</value>
        public string CityProperty
        {
            get{ return _city; }
            set{ _city = value; }
        }
        /// <summary>
        /// Gets or sets the City.CountryID column value.
        /// </summary>
        /// <value>The City.CountryID column value.</value>
        public string CountryID
        {
            get{ return _countryID; }
            set{ _countryID = value; }
        }
        #endregion

        #region Public Functions

        /// <summary>
        /// Maps the values of this object onto a new row
        /// of the table in the DataSet ds.
        /// </summary>
        protected void MapTo(DataSet ds)
        {
            if (ds == null)
                ds = new DataSet();
            if (ds.Tables[TABLE_NAME] == null)
                ds.Tables.Add(TABLE_NAME);

            ds.Tables[TABLE_NAME].Columns.Add("CityID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("City", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("CountryID", typeof(string));

            DataRow dr = ds.Tables[TABLE_NAME].NewRow();

            // A null property becomes DBNull, which ADO.NET sends as SQL NULL.
            if (CityID == null)
                dr["CityID"] = System.DBNull.Value; else dr["CityID"] = CityID;
            if (CityProperty == null)
                dr["City"] = System.DBNull.Value; else dr["City"] = CityProperty;
            if (CountryID == null)
                dr["CountryID"] = System.DBNull.Value; else dr["CountryID"] = CountryID;

            ds.Tables[TABLE_NAME].Rows.Add(dr);
        }

        /// <summary>
        /// Maps database values contained in the DataRow object
        /// to the values of this object.
        /// </summary>
        protected void MapFrom(DataRow dr)
        {
            CityID = (dr["CityID"] == System.DBNull.Value)
                ? null : Convert.ToString(dr["CityID"]);

            CityProperty = (dr["City"] == System.DBNull.Value)
                ? null : Convert.ToString(dr["City"]);

            CountryID = (dr["CountryID"] == System.DBNull.Value)
                ? null : Convert.ToString(dr["CountryID"]);
        }

        /// <summary>
        /// Maps every row in the DataSet ds onto an array of
        /// instances of the City class.
        /// </summary>
        public static City[] MapFrom(DataSet ds)
        {
            List<City> CityCol = 
                new List<City>();

            if (ds == null)
                throw new ApplicationException("Cannot map to dataset null.");

            // An empty result gives an empty array, not an exception.
            if (ds.Tables[TABLE_NAME].Rows.Count == 0)
                return CityCol.ToArray();

            if (ds.Tables[TABLE_NAME] == null)
                throw new ApplicationException("Cannot find table [velveria].[City] in DataSet.");
            if (ds.Tables[TABLE_NAME].Rows.Count < 1)
                throw new ApplicationException("Table [velveria].[City] is empty.");

            foreach(DataRow dr in ds.Tables[TABLE_NAME].Rows)
            {
                City obj = new City();
                obj.MapFrom(dr); CityCol.Add(obj);
            }

            return CityCol.ToArray();
        }

        /// <summary>
        /// Returns an instance of the City class based
        /// on an CityID value.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static City Get(string cityID)
        {
            DataSet ds;

            Database database = DatabaseFactory.CreateDatabase(); 
            string sqlCommand = "[velveria].City_SELECT";

            // Values are matched to the procedure's parameters by position.
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, 
                                    new Object[] { cityID } );
            ds = database.ExecuteDataSet(dbCommand);
    
            if (ds == null || ds.Tables[0].Rows.Count == 0)
                throw new ApplicationException("Could not get City ID:" + cityID.ToString() + " from Database.");

            // Set the table name for the mapping functions.
            ds.Tables[0].TableName = TABLE_NAME;

            City obj = new City();
			obj.MapFrom(ds.Tables[0].Rows[0]);

            return obj;
        }

        /// <summary>
        /// Inserts a new row in the [velveria].City table.
        /// </summary>
        public void Insert(string cityID, string city, string countryID, DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase(); 
            string sqlCommand = "[velveria].City_INSERT";

            // Positional: cityID, city, countryID must follow City_INSERT's parameter order.
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, 
                                    new Object[] { cityID, city, countryID });

            if(transaction == null)
                database.ExecuteScalar(dbCommand);
            else
                database.ExecuteScalar(dbCommand,transaction);
        }
        [DataObjectMethod(DataObjectMethodType.Insert, true)]
        public void Insert(string cityID, string city, string countryID) 
        {
             Insert(cityID, city, countryID, null);
        }
        public void Insert(DbTransaction transaction) 
        {
            Insert(CityID, CityProperty, CountryID, transaction);
        }
        public void Insert() 
        {
            Insert(null);
        }
        /// <summary>
        /// Updates a record in the [velveria].City table.
        /// </summary>
		public static void Update(string cityID, string city, string countryID, DbTransaction transaction)
        {
            DataSet ds;
            Database database = DatabaseFactory.CreateDatabase(); 
            string sqlCommand = "[velveria].City_UPDATE";

            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
            database.DiscoverParameters(dbCommand);

            dbCommand.Parameters["@cityID"].Value = cityID;
            dbCommand.Parameters["@city"].Value = (object)city ?? DBNull.Value;
            dbCommand.Parameters["@countryID"].Value = (object)countryID ?? DBNull.Value;

            if(transaction == null)
                database.ExecuteNonQuery(dbCommand);
            else
                database.ExecuteNonQuery(dbCommand,transaction);
        }
        [DataObjectMethod(DataObjectMethodType.Update, true)]
        public static void Update(string cityID, string city, string countryID) 
        {
            Update(cityID, city, countryID, null);
        }
        public static void Update(City city)
        {
            city.Update();
        }
        public static void Update(City city, DbTransaction transaction)
        {
            city.Update(transaction);
        }
        /// <summary>
        /// Builds a one-row DataSet from this object and has the adapter run the update command for
        /// it.
        /// </summary>
        public void Update(DbTransaction transaction)
        {
            DataSet ds;

            // Create instances of the database and command objects
            Database database = DatabaseFactory.CreateDatabase(); 
            string sqlCommand = "[velveria].City_UPDATE";

            // Create and populate the command object with 
            // parameters from the DataSet, mapped to the 
            // respective columns.
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
            database.DiscoverParameters(dbCommand);

            // These column names must match those created by MapTo, because the adapter reads
            // parameter values from the row.
            dbCommand.Parameters["@cityID"].SourceColumn = "CityID";
            dbCommand.Parameters["@city"].SourceColumn = "City";
            dbCommand.Parameters["@countryID"].SourceColumn = "CountryID";

            // Create the DataSet and fill it with the values
            // of this object.
            ds = new DataSet();
            MapTo(ds);

            // Accept changes to force all the row RowStates
            // to be DataRowState.Unchanged.
            ds.AcceptChanges();
            // Set the RowState on the first row in the DataSet
            // to be modified so it will call the UPDATE
            // stored procedure.
            ds.Tables[0].Rows[0].SetModified();

            // Instruct the database to call the stored procedures for
            // all the modified rows in the dataset.
            if(transaction == null)
                database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null,UpdateBehavior.Standard);
            else
                database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null,transaction);
        }
        public void Update()
        {
            Update((DbTransaction)null);
        }
        /// <summary>
        /// Deletes a record from the [velveria].City table.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Delete, false)]
        public static void Delete(string cityID, DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase(); 
            string sqlCommand = "[velveria].City_DELETE";

            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, 
                                    new Object[] { cityID });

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
        public static void Delete(string cityID) 
        {
            Delete(cityID, null);
        }
        /// <summary>
        /// Deletes by the current CityID. The other properties are ignored.
        /// </summary>
        public void Delete(DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase(); 
            string sqlCommand = "[velveria].City_DELETE";

            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, 
                                    new Object[] { CityID });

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
            // The cast picks this overload. A bare null would be ambiguous with the static
            // Delete(string).
            Delete((DbTransaction)null);
        }
        /// <summary>
        /// Executes a search and returns the result as an array
        /// of City.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static City[] Search(string cityID, string city, string countryID) 
        {
            DataSet ds;

            // Create instances of the database and command objects
            Database database = DatabaseFactory.CreateDatabase(); 
            string sqlCommand = "[velveria].City_SEARCH";

            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, 
                                    new object[] {cityID, city, countryID});
            ds = database.ExecuteDataSet(dbCommand);
            // Renamed so MapFrom(DataSet) finds the result under TABLE_NAME.
            ds.Tables[0].TableName = TABLE_NAME;

            return City.MapFrom(ds);
        }
        public static City[] Search(City searchObject)
        {
            return Search(searchObject.CityID, searchObject.CityProperty, searchObject.CountryID);
        }
        /// <summary>
        /// The designer's default Select, with no criteria set.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, true)]
        public static City[] Search()
        {
            return Search(null, null, null);
        }
        #endregion
    }
}
