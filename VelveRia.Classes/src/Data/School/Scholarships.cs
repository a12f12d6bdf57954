/*
 * Maps a scholarship record, keyed by both scholarship ID and school ID, between nullable string
 * properties and ADO.NET DataRows. It runs select, search, insert, update and delete through
 * stored procedures in the velveria schema via the Enterprise Library Database object. Reads
 * rename the first result table to TABLE_NAME and map each row with MapFrom. Writes pass values to
 * a procedure, or, for the instance Update, build a one-row DataSet with MapTo and send it through
 * UpdateDataSet. Every write has a DbTransaction overload where null means no transaction.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using System.Data.Common;
using System.ComponentModel;
using Microsoft.Practices.EnterpriseLibrary.Data;
using System.Web;
using System.Web.Security;
using VelveRia.Classes;

namespace VelveRia.Classes.Data.School
{
    [Serializable]
    [DataObject]
    public class Scholarships
    {

        #region Properties

        /// <summary>
        /// All six properties are strings, so a null property is stored as DBNull by MapTo and
        /// DBNull is read back as null by MapFrom.
        /// </summary>
        private string _scholarshipID;

        public string ScholarshipID
        {
            get { return _scholarshipID; }
            set { _scholarshipID = value; }

        }
        private string _schoolID;

        public string SchoolID
        {
            get { return _schoolID; }
            set { _schoolID = value; }

        }
        private string _name;

        public string Name
        {
            get { return _name; }
            set { _name = value; }

        }
        private string _sponsor;

        public string Sponsor
        {
            get { return _sponsor; }
            set { _sponsor = value; }

        }
        private string _sponsorAddress;

        public string SponsorAddress
        {
            get { return _sponsorAddress; }
            set { _sponsorAddress = value; }

        }
        private string _descr;

        public string Descr
        {
            get { return _descr; }
            set { _descr = value; }

        }

        #endregion

        #region Dataset Mapping
        /// <summary>
        /// The name both MapTo and MapFrom(DataSet) use to find their table; read methods rename
        /// the first result table to it.
        /// </summary>
        private static readonly string TABLE_NAME = "[velveria].[Scholarships]";

        /// <summary>
        /// Adds six string columns and appends one row holding this object's values. The column
        /// names must equal the SourceColumn names set in Update(DbTransaction), which is how the
        /// adapter fills the procedure parameters.
        /// </summary>
        protected void MapTo( DataSet ds)
        {
            if (ds == null)
                ds = new DataSet();
            if (ds.Tables["TABLE_NAME"] == null)
                ds.Tables.Add(TABLE_NAME);
            ds.Tables[TABLE_NAME].Columns.Add("ScholarshipID", typeof(System.String));
            ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(System.String));
            ds.Tables[TABLE_NAME].Columns.Add("Name", typeof(System.String));
            ds.Tables[TABLE_NAME].Columns.Add("Sponsor", typeof(System.String));
            ds.Tables[TABLE_NAME].Columns.Add("SponsorAddress", typeof(System.String));
            ds.Tables[TABLE_NAME].Columns.Add("Descr", typeof(System.String));
            DataRow dr = ds.Tables[TABLE_NAME].NewRow();
            // Each null property becomes DBNull; for example a null Sponsor gives a DBNull cell,
            // while "Acme" stays "Acme".
            if (ScholarshipID == null)
                dr["ScholarshipID"] = DBNull.Value;
            else
                dr["ScholarshipID"] = ScholarshipID;
            if (SchoolID == null)
                dr["SchoolID"] = DBNull.Value;
            else
                dr["SchoolID"] = SchoolID;
            if (Name == null)
                dr["Name"] = DBNull.Value;
            else
                dr["Name"] = Name;
            if (Sponsor == null)
                dr["Sponsor"] = DBNull.Value;
            else
                dr["Sponsor"] = Sponsor;
            if (SponsorAddress == null)
                dr["SponsorAddress"] = DBNull.Value;
            else
                dr["SponsorAddress"] = SponsorAddress;
            if (Descr == null)
                dr["Descr"] = DBNull.Value;
            else
                dr["Descr"] = Descr;
            // The new row is in the Added state; Update(DbTransaction) changes that before sending
            // it.
            ds.Tables[TABLE_NAME].Rows.Add(dr);
        }
        
        /// <summary>
        /// Reads the six columns from one row, all of which must exist or the indexer throws.
        /// DBNull becomes null and any other value is converted with Convert.ToString.
        /// </summary>
        protected void MapFrom( DataRow dr)
        {
			if (dr["ScholarshipID"] == DBNull.Value)
				ScholarshipID = null;
			else
				ScholarshipID =  Convert.ToString(dr["ScholarshipID"]);
			if (dr["SchoolID"] == DBNull.Value)
				SchoolID = null;
			else
				SchoolID =  Convert.ToString(dr["SchoolID"]);
			if (dr["Name"] == DBNull.Value)
				Name = null;
			else
				Name =  Convert.ToString(dr["Name"]);
			if (dr["Sponsor"] == DBNull.Value)
				Sponsor = null;
			else
				Sponsor =  Convert.ToString(dr["Sponsor"]);
			if (dr["SponsorAddress"] == DBNull.Value)
				SponsorAddress = null;
			else
				SponsorAddress =  Convert.ToString(dr["SponsorAddress"]);
			if (dr["Descr"] == DBNull.Value)
				Descr = null;
			else
				Descr =  Convert.ToString(dr["Descr"]);

        }
        
        /// <summary>
        /// Creates one instance per row of the TABLE_NAME table, in row order: two rows give a
        /// two-element array, no rows an empty array, and a null DataSet throws
        /// ApplicationException.
        /// </summary>
        public static Scholarships[] MapFrom(DataSet ds)
        {
            List<Scholarships> ret = new List<Scholarships>();
            if (ds == null)
                throw new ApplicationException("Cannot map to dataset null.");
            if (ds.Tables[TABLE_NAME].Rows.Count == 0)
                return ret.ToArray();
            if (ds.Tables[TABLE_NAME] == null)
                throw new ApplicationException("Cannot find table [velveria].[Scholarships] in DataSet.");
            if (ds.Tables[TABLE_NAME].Rows.Count < 1)
                throw new ApplicationException("Table [velveria].[Scholarships] is empty.");
            foreach(DataRow dr in ds.Tables[TABLE_NAME].Rows)
            {
                Scholarships p = new Scholarships();
                p.MapFrom(dr);
                ret.Add(p);
            }
            return ret.ToArray();
        }
                
        #endregion

        #region Retrieving
        /// <summary>
        /// Looks up one scholarship by the two-part key and maps only the first row returned. With
        /// no rows it throws ApplicationException, joining the two IDs with no separator; for
        /// example "S1" and "SC2" appear as "S1SC2".
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static Scholarships Get(string scholarshipID, string schoolID)
        {
            DataSet ds;
		    Database db = DatabaseFactory.CreateDatabase();
		    string sProcName = "[velveria].Scholarships_SELECT";
		    // With values supplied, GetStoredProcCommand discovers the procedure's parameters and
		    // fills them in declaration order, so scholarshipID must come before schoolID here.
		    DbCommand oCommand = db.GetStoredProcCommand(sProcName, scholarshipID, schoolID);
		    ds = db.ExecuteDataSet(oCommand);
		    if (ds == null || ds.Tables[0].Rows.Count == 0)
                throw new ApplicationException("Could not get Scholarships ID:"+scholarshipID.ToString()+schoolID.ToString()+" from Database.");
		    ds.Tables[0].TableName = TABLE_NAME;
            Scholarships ret = new Scholarships();
            ret.MapFrom(ds.Tables[0].Rows[0]);
            return ret;
        }
        #endregion

        #region Operations
        /// <summary>
        /// Passes the six values in order to the INSERT procedure; the ExecuteScalar result is
        /// discarded.
        /// </summary>
        public void Insert( string scholarshipID, string schoolID, string name, string sponsor, string sponsorAddress, string descr, DbTransaction transaction)
        {
		    Database db = DatabaseFactory.CreateDatabase();
		    string sProcName = "[velveria].Scholarships_INSERT";
		    
            DbCommand oCommand = db.GetStoredProcCommand(sProcName, scholarshipID, schoolID, name, sponsor, sponsorAddress, descr);
		    if (transaction == null)
			    db.ExecuteScalar(oCommand);
		    else
			    db.ExecuteScalar(oCommand,transaction);
        }
        /// <summary>
        /// Default insert method for data source controls; runs without a transaction.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Insert, true)]
        public void Insert( string scholarshipID, string schoolID, string name, string sponsor, string sponsorAddress, string descr)
        {
            Insert(scholarshipID, schoolID, name, sponsor, sponsorAddress, descr, null);
        }
        /// <summary>
        /// Inserts this instance's current values.
        /// </summary>
        public void Insert(DbTransaction transaction)
        {
            Insert(this.ScholarshipID, this.SchoolID, this.Name, this.Sponsor, this.SponsorAddress, this.Descr, transaction);

        }
        public void Insert()
        {
            Insert(null);
        }
        /// <summary>
        /// Discovers the parameters and sets each one by name. The two key values are assigned as
        /// given, while the other four convert null to DBNull so the procedure receives SQL NULL.
        /// </summary>
        public static void Update( string scholarshipID, string schoolID, string name, string sponsor, string sponsorAddress, string descr, DbTransaction transaction)
        {
		    Database db = DatabaseFactory.CreateDatabase();
		    string sProcName = "[velveria].Scholarships_UPDATE";
		    
		    DbCommand oCommand = db.GetStoredProcCommand(sProcName);
    		
		    db.DiscoverParameters(oCommand);
		    oCommand.Parameters["@scholarshipID"].Value = scholarshipID;
		    oCommand.Parameters["@schoolID"].Value = schoolID;
		    oCommand.Parameters["@name"].Value = (object)name ?? DBNull.Value;
		    oCommand.Parameters["@sponsor"].Value = (object)sponsor ?? DBNull.Value;
		    oCommand.Parameters["@sponsorAddress"].Value = (object)sponsorAddress ?? DBNull.Value;
		    oCommand.Parameters["@descr"].Value = (object)descr ?? DBNull.Value;

		    if (transaction == null)
			    db.ExecuteNonQuery(oCommand);
		    else
			    db.ExecuteNonQuery(oCommand, transaction);        
        }
        [DataObjectMethod(DataObjectMethodType.Update, true)]
        public static void Update( string scholarshipID, string schoolID, string name, string sponsor, string sponsorAddress, string descr)
        {
            Update(scholarshipID, schoolID, name, sponsor, sponsorAddress, descr, null);
        }
        /// <summary>
        /// Delegates to the instance Update, which takes the DataSet path.
        /// </summary>
        public static void Update(Scholarships scholarships)
        {
            scholarships.Update();
        }
        public static void Update(Scholarships scholarships, DbTransaction transaction)
        {
            scholarships.Update( transaction);
        }
        /// <summary>
        /// Updates through the adapter: parameters are bound to the columns MapTo creates, a
        /// one-row DataSet is built from this instance, and UpdateDataSet runs the UPDATE command
        /// for that row. Only an update command is supplied, so the row must be in the Modified
        /// state.
        /// </summary>
        public void Update(DbTransaction transaction)
        {
    		    DataSet ds;
		    Database db = DatabaseFactory.CreateDatabase();
		    string sProcName = "[velveria].Scholarships_UPDATE";
		    
		    DbCommand oCommand = db.GetStoredProcCommand(sProcName);
		    db.DiscoverParameters(oCommand);
		    // SourceColumn links each discovered parameter to a DataTable column whose value the
		    // adapter copies in when the row is sent.
		    oCommand.Parameters["@scholarshipID"].SourceColumn = "ScholarshipID";
		    oCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
		    oCommand.Parameters["@name"].SourceColumn = "Name";
		    oCommand.Parameters["@sponsor"].SourceColumn = "Sponsor";
		    oCommand.Parameters["@sponsorAddress"].SourceColumn = "SponsorAddress";
		    oCommand.Parameters["@descr"].SourceColumn = "Descr";
		    
            ds = new DataSet();
            this.MapTo(ds);
		    // AcceptChanges moves the row from Added to Unchanged and SetModified then marks it
		    // Modified. Otherwise the adapter would look for an insert command, or skip an
		    // unchanged row.
		    ds.AcceptChanges();
		    ds.Tables[0].Rows[0].SetModified();
		    // Without a transaction the Standard behaviour is used; the other overload enlists the
		    // command in the caller's transaction.
		    if (transaction == null)
			    db.UpdateDataSet(ds, ds.Tables[0].TableName, null, oCommand, null, UpdateBehavior.Standard);
		    else
			    db.UpdateDataSet(ds, ds.Tables[0].TableName, null, oCommand, null, transaction);
        }
        public void Update()
        {
            this.Update(null);
        }
        /// <summary>
        /// Deletes by the two-part key, passed in order to the DELETE procedure.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Delete, false)]
        public static void Delete( string scholarshipID, string schoolID, DbTransaction transaction)
        {
		    Database db = DatabaseFactory.CreateDatabase();
		    string sProcName = "[velveria].Scholarships_DELETE";
		    
            DbCommand oCommand = db.GetStoredProcCommand(sProcName, scholarshipID, schoolID);
		    if (transaction != null)
			    db.ExecuteNonQuery(oCommand, transaction);
		    else
			    db.ExecuteNonQuery(oCommand);
        }
        [DataObjectMethod(DataObjectMethodType.Delete, true)]
        public static void Delete(string scholarshipID, string schoolID)
        {
            Delete(scholarshipID, schoolID, null);
        }
        /// <summary>
        /// Same as the static Delete, but uses this instance's ScholarshipID and SchoolID.
        /// </summary>
        public void Delete(DbTransaction transaction)
        {
		    Database db = DatabaseFactory.CreateDatabase();
		    string sProcName = "[velveria].Scholarships_DELETE";
		    
		    DbCommand oCommand = db.GetStoredProcCommand(sProcName, this.ScholarshipID, this.SchoolID);
		    if (transaction != null)
			    db.ExecuteNonQuery(oCommand, transaction);
		    else
			    db.ExecuteNonQuery(oCommand);
        }
        public void Delete()
        {
            this.Delete(null);
        }
        /// <summary>
        /// Sends all six criteria in order to the SEARCH procedure, which decides how null criteria
        /// filter. It renames the first result table so MapFrom(DataSet) can find it.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static Scholarships[] Search(string scholarshipID, string schoolID, string name, string sponsor, string sponsorAddress, string descr)
        {
            DataSet ds;
		    Database db = DatabaseFactory.CreateDatabase();
		    string sProcName = "[velveria].Scholarships_SEARCH";
		    DbCommand oCommand = db.GetStoredProcCommand(sProcName,scholarshipID, schoolID, name, sponsor, sponsorAddress, descr );
		    ds = db.ExecuteDataSet(oCommand);
		    ds.Tables[0].TableName = TABLE_NAME;
            return MapFrom(ds);
        }
        /// <summary>
        /// Uses an instance's properties as the search criteria.
        /// </summary>
        public static Scholarships[] Search(Scholarships searchObject)
        {
            return Search(searchObject.ScholarshipID, searchObject.SchoolID, searchObject.Name, searchObject.Sponsor, searchObject.SponsorAddress, searchObject.Descr);
        }

        /// <summary>
        /// Default select method for data source controls; it passes null for all six criteria.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, true)]
        public static Scholarships[] Search()
        {
            return Search(null, null, null, null, null, null);

        }
                
        #endregion
    }
}
