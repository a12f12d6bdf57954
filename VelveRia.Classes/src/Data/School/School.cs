/*
 * Carries one school record between SQL Server stored procedures and callers through the
 * Enterprise Library Database object. Get and Search run a select procedure, load the result into
 * a DataSet and turn its rows into School instances through MapFrom. The insert, update and delete
 * methods send either explicit arguments or the instance's own properties to the matching
 * procedure. The instance Update builds a one-row DataSet with MapTo and pushes it through a data
 * adapter, while the static Update sets parameter values directly. Every write takes an optional
 * DbTransaction, and null there means the call runs without one.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using System.Data.Sql;
using System.Data.SqlClient;
using Microsoft.Practices.EnterpriseLibrary.Data;
using System.ComponentModel;

namespace VelveRia.Classes.Data.School
{
/// <summary>
/// Each instance holds one row of [velveria].[School]. DataObject and the DataObjectMethod
/// attributes below let ASP.NET data source controls list these methods for select, insert, update
/// and delete.
/// </summary>
[Serializable()]
[DataObject()]
public class School
{
    /// <summary>
    /// Key under which MapTo, MapFrom(DataSet) and the instance Update find their DataTable.
    /// MapFrom(DataSet) sees rows only if the caller's table carries this name, which is why Get
    /// and Search rename their result table to it.
    /// </summary>
    private static readonly string TABLE_NAME = "[velveria].[School]";

    #region Public Properties
    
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
    
    private string _head;
    public string Head
    { 
        get { return _head; }
        set { _head = value; }
    }
    
    private string _address;
    public string Address
    { 
        get { return _address; }
        set { _address = value; }
    }
    
    private string _email;
    public string Email
    { 
        get { return _email; }
        set { _email = value; }
    }
    
    private string _phoneNo;
    public string PhoneNo
    { 
        get { return _phoneNo; }
        set { _phoneNo = value; }
    }
    
    private string _place;
    public string Place
    { 
        get { return _place; }
        set { _place = value; }
    }
    
    private string _countryID;
    public string CountryID
    { 
        get { return _countryID; }
        set { _countryID = value; }
    }
    
    private string _themeID;
    public string ThemeID
    { 
        get { return _themeID; }
        set { _themeID = value; }
    }
    
    /// <summary>
    /// Nullable so a database NULL stays distinct from false; MapTo writes DBNull when HasValue is
    /// false, and MapFrom sets null when the column holds DBNull.
    /// </summary>
    private bool? _generateID;
    public bool? GenerateID
    { 
        get { return _generateID; }
        set { _generateID = value; }
    }
    
    private string _initials;
    public string Initials
    { 
        get { return _initials; }
        set { _initials = value; }
    }
    
    private byte[] _logo;
    public byte[] Logo
    { 
        get { return _logo; }
        set { _logo = value; }
    }
    
    private string _contentType;
    public string ContentType
    { 
        get { return _contentType; }
        set { _contentType = value; }
    }
    
    private string _feesReceiptTempID;
    public string FeesReceiptTempID
    { 
        get { return _feesReceiptTempID; }
        set { _feesReceiptTempID = value; }
    }
    
    private string _otherPmtReceiptTempID;
    public string OtherPmtReceiptTempID
    { 
        get { return _otherPmtReceiptTempID; }
        set { _otherPmtReceiptTempID = value; }
    }
    #endregion
    
    #region Mapping Methods
    
    /// <summary>
    /// Adds the fifteen columns to the TABLE_NAME table and appends one row holding this instance's
    /// values. Each null property becomes DBNull.Value in the row. Columns.Add throws
    /// DuplicateNameException for a name already present, so this expects a fresh table, as
    /// Update(DbTransaction) supplies. The column names must match the SourceColumn names set in
    /// Update(DbTransaction).
    /// </summary>
    protected void MapTo(DataSet ds)
    {
        if (ds == null)
            ds = new DataSet();
        if (ds.Tables["TABLE_NAME"] == null)
            ds.Tables.Add(TABLE_NAME);
        
        ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(String));
        ds.Tables[TABLE_NAME].Columns.Add("Name", typeof(String));
        ds.Tables[TABLE_NAME].Columns.Add("Head", typeof(String));
        ds.Tables[TABLE_NAME].Columns.Add("Address", typeof(String));
        ds.Tables[TABLE_NAME].Columns.Add("Email", typeof(String));
        ds.Tables[TABLE_NAME].Columns.Add("PhoneNo", typeof(String));
        ds.Tables[TABLE_NAME].Columns.Add("Place", typeof(String));
        ds.Tables[TABLE_NAME].Columns.Add("CountryID", typeof(String));
        ds.Tables[TABLE_NAME].Columns.Add("ThemeID", typeof(String));
        ds.Tables[TABLE_NAME].Columns.Add("GenerateID", typeof(Boolean));
        ds.Tables[TABLE_NAME].Columns.Add("Initials", typeof(String));
        ds.Tables[TABLE_NAME].Columns.Add("Logo", typeof(Byte[]));
        ds.Tables[TABLE_NAME].Columns.Add("ContentType", typeof(String));
        ds.Tables[TABLE_NAME].Columns.Add("FeesReceiptTempID", typeof(String));
        ds.Tables[TABLE_NAME].Columns.Add("OtherPmtReceiptTempID", typeof(String));
        
        
        // NewRow only gives a row with the table's schema; the row joins the table at Rows.Add
        // below.
        DataRow dr = ds.Tables[TABLE_NAME].NewRow();
        if (SchoolID == null)
            dr["SchoolID"] = System.DBNull.Value; 
        else
            dr["SchoolID"] = SchoolID;
        if (Name == null)
            dr["Name"] = System.DBNull.Value; 
        else
            dr["Name"] = Name;
        if (Head == null)
            dr["Head"] = System.DBNull.Value; 
        else
            dr["Head"] = Head;
        if (Address == null)
            dr["Address"] = System.DBNull.Value; 
        else
            dr["Address"] = Address;
        if (Email == null)
            dr["Email"] = System.DBNull.Value; 
        else
            dr["Email"] = Email;
        if (PhoneNo == null)
            dr["PhoneNo"] = System.DBNull.Value; 
        else
            dr["PhoneNo"] = PhoneNo;
        if (Place == null)
            dr["Place"] = System.DBNull.Value; 
        else
            dr["Place"] = Place;
        if (CountryID == null)
            dr["CountryID"] = System.DBNull.Value; 
        else
            dr["CountryID"] = CountryID;
        if (ThemeID == null)
            dr["ThemeID"] = System.DBNull.Value; 
        else
            dr["ThemeID"] = ThemeID;
        // A bool? with a value boxes to a plain bool, which the Boolean column accepts.
        if (!GenerateID.HasValue)
            dr["GenerateID"] = System.DBNull.Value; 
        else
            dr["GenerateID"] = GenerateID;
        if (Initials == null)
            dr["Initials"] = System.DBNull.Value; 
        else
            dr["Initials"] = Initials;
        if (Logo == null)
            dr["Logo"] = System.DBNull.Value; 
        else
            dr["Logo"] = Logo;
        if (ContentType == null)
            dr["ContentType"] = System.DBNull.Value; 
        else
            dr["ContentType"] = ContentType;
        if (FeesReceiptTempID == null)
            dr["FeesReceiptTempID"] = System.DBNull.Value; 
        else
            dr["FeesReceiptTempID"] = FeesReceiptTempID;
        if (OtherPmtReceiptTempID == null)
            dr["OtherPmtReceiptTempID"] = System.DBNull.Value; 
        else
            dr["OtherPmtReceiptTempID"] = OtherPmtReceiptTempID;
        
        // Rows.Add leaves the row in the Added state, which Update(DbTransaction) changes before
        // sending it.
        ds.Tables[TABLE_NAME].Rows.Add(dr);
    }

    /// <summary>
    /// Copies one row into this instance. A column holding DBNull becomes null; other values go
    /// through Convert.ToString or Convert.ToBoolean, while Logo is cast straight to byte[], so a
    /// non-binary value there throws InvalidCastException. The row must contain all fifteen columns
    /// by name, or the indexer throws ArgumentException.
    /// </summary>
    protected void MapFrom(DataRow dr)
    {
        SchoolID = (dr["SchoolID"] == System.DBNull.Value) ? SchoolID = null : SchoolID = System.Convert.ToString(dr["SchoolID"]);
        Name = (dr["Name"] == System.DBNull.Value) ? Name = null : Name = System.Convert.ToString(dr["Name"]);
        Head = (dr["Head"] == System.DBNull.Value) ? Head = null : Head = System.Convert.ToString(dr["Head"]);
        Address = (dr["Address"] == System.DBNull.Value) ? Address = null : Address = System.Convert.ToString(dr["Address"]);
        Email = (dr["Email"] == System.DBNull.Value) ? Email = null : Email = System.Convert.ToString(dr["Email"]);
        PhoneNo = (dr["PhoneNo"] == System.DBNull.Value) ? PhoneNo = null : PhoneNo = System.Convert.ToString(dr["PhoneNo"]);
        Place = (dr["Place"] == System.DBNull.Value) ? Place = null : Place = System.Convert.ToString(dr["Place"]);
        CountryID = (dr["CountryID"] == System.DBNull.Value) ? CountryID = null : CountryID = System.Convert.ToString(dr["CountryID"]);
        ThemeID = (dr["ThemeID"] == System.DBNull.Value) ? ThemeID = null : ThemeID = System.Convert.ToString(dr["ThemeID"]);
        // Convert.ToBoolean also accepts numbers, so a stored 1 becomes true and 0 becomes false.
        GenerateID = (dr["GenerateID"] == System.DBNull.Value) ? GenerateID = null : GenerateID = System.Convert.ToBoolean(dr["GenerateID"]);
        Initials = (dr["Initials"] == System.DBNull.Value) ? Initials = null : Initials = System.Convert.ToString(dr["Initials"]);
        Logo = (dr["Logo"] == System.DBNull.Value) ? Logo = null : Logo = (byte[]) dr["Logo"];
        ContentType = (dr["ContentType"] == System.DBNull.Value) ? ContentType = null : ContentType = System.Convert.ToString(dr["ContentType"]);
        FeesReceiptTempID = (dr["FeesReceiptTempID"] == System.DBNull.Value) ? FeesReceiptTempID = null : FeesReceiptTempID = System.Convert.ToString(dr["FeesReceiptTempID"]);
        OtherPmtReceiptTempID = (dr["OtherPmtReceiptTempID"] == System.DBNull.Value) ? OtherPmtReceiptTempID = null : OtherPmtReceiptTempID = System.Convert.ToString(dr["OtherPmtReceiptTempID"]);
    }

    /// <summary>
    /// Builds one School per row of the TABLE_NAME table, keeping row order. A null DataSet throws
    /// ApplicationException.
    /// </summary>
    public static School[] MapFrom(DataSet ds)
    {
        List<School> list = new List<School>();
        
        if (ds == null)
            throw new System.ApplicationException("Cannot map to dataset null.");
        // No rows gives a zero-length array rather than null, so a search with no matches returns
        // School[0].
        if (ds.Tables[TABLE_NAME].Rows.Count == 0)
            return list.ToArray();
        
        if (ds.Tables[TABLE_NAME] == null)
            throw new System.ApplicationException("Cannot find table [velveria].[School] in DataSet.");
        
        if (ds.Tables[TABLE_NAME].Rows.Count < 1)
            throw new System.ApplicationException("Table [velveria].[School] is empty.");
        
        foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
        {
            School entity = new School();
            entity.MapFrom(dr);
            list.Add(entity);
        }
        
        return list.ToArray();
    }
    
    #endregion
    
    #region Get and Search Methods

    /// <summary>
    /// Runs the select procedure with schoolID as its only argument and maps the first row of the
    /// first result table; any further rows are ignored. When no row comes back it throws
    /// ApplicationException naming the id instead of returning null.
    /// </summary>
    [DataObjectMethod(DataObjectMethodType.Select, false)]
    public static School Get(string schoolID)
    {
        School entity = new School();
        Database database = DatabaseFactory.CreateDatabase();
        string sqlCommand = "[velveria].School_SELECT";
        // GetStoredProcCommand with values discovers the procedure's parameters and assigns the
        // values by position, so argument order must match the procedure's parameter order.
        DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, schoolID);
        DataSet ds = database.ExecuteDataSet(dbCommand);
        
        if (ds == null || ds.Tables[0].Rows.Count == 0)
            throw new System.ApplicationException("Could not get School ID:" + schoolID.ToString() + " from Database.");

        ds.Tables[0].TableName = TABLE_NAME;
        entity.MapFrom(ds.Tables[0].Rows[0]);
        return entity;
    }

    /// <summary>
    /// Sends the fifteen values positionally in the same order the properties are declared. The
    /// result of ExecuteScalar is discarded, so nothing produced by the procedure reaches the
    /// caller or this instance. With a null transaction the Database opens and closes its own
    /// connection. Otherwise the command runs on the transaction's connection, and the caller
    /// commits or rolls back.
    /// </summary>
    public void Insert(string schoolID, string name, string head, string address, string email, string phoneNo, string place, string countryID, string themeID, bool? generateID, string initials, byte[] logo, string contentType, string feesReceiptTempID, string otherPmtReceiptTempID, DbTransaction transaction)
    {
        Database database = DatabaseFactory.CreateDatabase();
        string sqlCommand = "[velveria].School_INSERT";
        DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, 
            schoolID,
            name,
            head,
            address,
            email,
            phoneNo,
            place,
            countryID,
            themeID,
            generateID,
            initials,
            logo,
            contentType,
            feesReceiptTempID,
            otherPmtReceiptTempID);
        
        if (transaction == null)
            database.ExecuteScalar(dbCommand);
        else
            database.ExecuteScalar(dbCommand, transaction);
    }

    /// <summary>
    /// Default insert method for data source controls; it always runs without a transaction.
    /// </summary>
    [DataObjectMethod(DataObjectMethodType.Insert, true)]
    public void Insert(string schoolID, string name, string head, string address, string email, string phoneNo, string place, string countryID, string themeID, bool? generateID, string initials, byte[] logo, string contentType, string feesReceiptTempID, string otherPmtReceiptTempID)
    {
        Insert(schoolID, name, head, address, email, phoneNo, place, countryID, themeID, generateID, initials, logo, contentType, feesReceiptTempID, otherPmtReceiptTempID, (DbTransaction) null);
    }

    /// <summary>
    /// Inserts this instance's current property values; nothing is read back into the instance
    /// afterwards.
    /// </summary>
    public void Insert()
    {
        Insert(SchoolID, Name, Head, Address, Email, PhoneNo, Place, CountryID, ThemeID, GenerateID, Initials, Logo, ContentType, FeesReceiptTempID, OtherPmtReceiptTempID, (DbTransaction) null);
    }

    public void Insert(DbTransaction transaction)
    {
        Insert(SchoolID, Name, Head, Address, Email, PhoneNo, Place, CountryID, ThemeID, GenerateID, Initials, Logo, ContentType, FeesReceiptTempID, OtherPmtReceiptTempID, transaction);
    }

    public static void Update(string schoolID, string name, string head, string address, string email, string phoneNo, string place, string countryID, string themeID, bool? generateID, string initials, byte[] logo, string contentType, string feesReceiptTempID, string otherPmtReceiptTempID, DbTransaction transaction)
    {
        Database database = DatabaseFactory.CreateDatabase();
        string sqlCommand = "[velveria].School_UPDATE";
        DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
        database.DiscoverParameters(dbCommand);
        dbCommand.Parameters["@schoolID"].Value = (object)schoolID ?? System.DBNull.Value;
        dbCommand.Parameters["@name"].Value = (object)name ?? System.DBNull.Value;
        dbCommand.Parameters["@head"].Value = (object)head ?? System.DBNull.Value;
        dbCommand.Parameters["@address"].Value = (object)address ?? System.DBNull.Value;
        dbCommand.Parameters["@email"].Value = (object)email ?? System.DBNull.Value;
        dbCommand.Parameters["@phoneNo"].Value = (object)phoneNo ?? System.DBNull.Value;
        dbCommand.Parameters["@place"].Value = (object)place ?? System.DBNull.Value;
        dbCommand.Parameters["@countryID"].Value = (object)countryID ?? System.DBNull.Value;
        dbCommand.Parameters["@themeID"].Value = (object)themeID ?? System.DBNull.Value;
        // A null bool? boxes to a null reference, so ?? picks DBNull; a set value boxes to a plain
        // bool.
        dbCommand.Parameters["@generateID"].Value = (object)generateID ?? System.DBNull.Value;
        dbCommand.Parameters["@initials"].Value = (object)initials ?? System.DBNull.Value;
        dbCommand.Parameters["@logo"].Value = (object)logo ?? System.DBNull.Value;
        dbCommand.Parameters["@contentType"].Value = (object)contentType ?? System.DBNull.Value;
        dbCommand.Parameters["@feesReceiptTempID"].Value = (object)feesReceiptTempID ?? System.DBNull.Value;
        dbCommand.Parameters["@otherPmtReceiptTempID"].Value = (object)otherPmtReceiptTempID ?? System.DBNull.Value;
        
        if (transaction == null)
            database.ExecuteNonQuery(dbCommand);
        else
            database.ExecuteNonQuery(dbCommand, transaction);
    }

    /// <summary>
    /// Default update method for data source controls, without a transaction.
    /// </summary>
    [DataObjectMethod(DataObjectMethodType.Update, true)]
    public static void Update(string schoolID, string name, string head, string address, string email, string phoneNo, string place, string countryID, string themeID, bool? generateID, string initials, byte[] logo, string contentType, string feesReceiptTempID, string otherPmtReceiptTempID)
    {
        Update(schoolID, name, head, address, email, phoneNo, place, countryID, themeID, generateID, initials, logo, contentType, feesReceiptTempID, otherPmtReceiptTempID, (DbTransaction) null);
    }

    /// <summary>
    /// Forwards to the instance Update; a null school throws NullReferenceException.
    /// </summary>
    public static void Update(School school)
    {
        school.Update();
    }

    public static void Update(School school, DbTransaction transaction)
    {
        school.Update(transaction);
    }

    /// <summary>
    /// Binds each procedure parameter to a column through SourceColumn rather than setting values.
    /// It then builds a one-row DataSet from this instance with MapTo and lets UpdateDataSet run
    /// the command as the adapter's update command. The parameter names and column names must line
    /// up with those used in MapTo.
    /// </summary>
    public void Update(DbTransaction transaction)
    {
        Database database = DatabaseFactory.CreateDatabase();
        string sqlCommand = "[velveria].School_UPDATE";
        DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
        database.DiscoverParameters(dbCommand);
        dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
        dbCommand.Parameters["@name"].SourceColumn = "Name";
        dbCommand.Parameters["@head"].SourceColumn = "Head";
        dbCommand.Parameters["@address"].SourceColumn = "Address";
        dbCommand.Parameters["@email"].SourceColumn = "Email";
        dbCommand.Parameters["@phoneNo"].SourceColumn = "PhoneNo";
        dbCommand.Parameters["@place"].SourceColumn = "Place";
        dbCommand.Parameters["@countryID"].SourceColumn = "CountryID";
        dbCommand.Parameters["@themeID"].SourceColumn = "ThemeID";
        dbCommand.Parameters["@generateID"].SourceColumn = "GenerateID";
        dbCommand.Parameters["@initials"].SourceColumn = "Initials";
        dbCommand.Parameters["@logo"].SourceColumn = "Logo";
        dbCommand.Parameters["@contentType"].SourceColumn = "ContentType";
        dbCommand.Parameters["@feesReceiptTempID"].SourceColumn = "FeesReceiptTempID";
        dbCommand.Parameters["@otherPmtReceiptTempID"].SourceColumn = "OtherPmtReceiptTempID";
        
        DataSet ds = new DataSet();
        MapTo(ds);
        // AcceptChanges turns the Added row into Unchanged, and SetModified then marks it
        // Modified. An adapter sends Added rows to the insert command, which is null here, so only
        // a Modified row makes the update command run. SetModified works only on an Unchanged row,
        // which is why AcceptChanges comes first.
        ds.AcceptChanges();
        ds.Tables[0].Rows[0].SetModified();

        // The insert and delete commands are null because the single row is always Modified. The
        // transaction overload runs the update on that transaction's connection.
        if (transaction == null)
            database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard); 
        else
            database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction); 
    }

    public void Update()
    {
        Update((DbTransaction) null);
    }

    /// <summary>
    /// Passes schoolID positionally as the procedure's only argument; a null transaction runs it on
    /// a connection the Database manages itself.
    /// </summary>
    [DataObjectMethod(DataObjectMethodType.Delete, false)]
    public static void Delete(string schoolID, DbTransaction transaction)
    {
        Database database = DatabaseFactory.CreateDatabase();
        string sqlCommand = "[velveria].School_DELETE";
        DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, schoolID);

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
    public static void Delete(string schoolID)
    {
        Delete(schoolID, (DbTransaction) null); 
    }

    /// <summary>
    /// Deletes by the current SchoolID property, so changing SchoolID after Get targets the row
    /// with the new value.
    /// </summary>
    public void Delete(DbTransaction transaction)
    {
        Database database = DatabaseFactory.CreateDatabase();
        string sqlCommand = "[velveria].School_DELETE";
        DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, SchoolID);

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
        Delete((DbTransaction) null);
    }

    /// <summary>
    /// Passes all fifteen criteria positionally to the search procedure and maps every returned
    /// row. The first result table is renamed because ExecuteDataSet names it "Table", and
    /// MapFrom(DataSet) looks it up by TABLE_NAME.
    /// </summary>
    [DataObjectMethod(DataObjectMethodType.Select, false)]
    public static School[] Search(string schoolID, string name, string head, string address, string email, string phoneNo, string place, string countryID, string themeID, bool? generateID, string initials, byte[] logo, string contentType, string feesReceiptTempID, string otherPmtReceiptTempID)
    {
        Database database = DatabaseFactory.CreateDatabase();
        string sqlCommand = "[velveria].School_SEARCH";
        DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, 
            schoolID,
            name,
            head,
            address,
            email,
            phoneNo,
            place,
            countryID,
            themeID,
            generateID,
            initials,
            logo,
            contentType,
            feesReceiptTempID,
            otherPmtReceiptTempID);
        DataSet ds = database.ExecuteDataSet(dbCommand);
        ds.Tables[0].TableName = TABLE_NAME;
        return MapFrom(ds);
    }

    /// <summary>
    /// Uses the object's property values as the search criteria; a null searchObject throws
    /// NullReferenceException.
    /// </summary>
    public static School[] Search(School searchObject)
    { 
        return Search(searchObject.SchoolID, 
            searchObject.Name, 
            searchObject.Head, 
            searchObject.Address, 
            searchObject.Email, 
            searchObject.PhoneNo, 
            searchObject.Place, 
            searchObject.CountryID, 
            searchObject.ThemeID, 
            searchObject.GenerateID, 
            searchObject.Initials, 
            searchObject.Logo, 
            searchObject.ContentType, 
            searchObject.FeesReceiptTempID, 
            searchObject.OtherPmtReceiptTempID);
    }

    /// <summary>
    /// Default select method for data source controls; it passes null for every one of the fifteen
    /// criteria.
    /// </summary>
    [DataObjectMethod(DataObjectMethodType.Select, true)]
    public static School[] Search()
    {
        return Search(null, null, null, null, null, null, null, null, null, null, null, null, null, null, null);
    }

    #endregion
}
}
