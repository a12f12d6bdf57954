using System;
using System.Data;
using System.Data.Common;
using System.Collections.Generic;
using System.ComponentModel;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
  /// <summary>
  /// Represents a row in the [velveria].[Levels] table.
  /// </summary>
  [Serializable]
  [DataObject(true)]
  public class Levels 
  {
    // Table Name
    private static readonly string TABLE_NAME = "[velveria].[Levels]";

    #region Public Properties

    private string _levelName;
    public string LevelName
    {
      get { return _levelName;  }
      set { _levelName = value; }
    }

    private string _levelID;
    public string LevelID
    {
      get { return _levelID;  }
      set { _levelID = value; }
    }

    private string _schoolID;
    public string SchoolID
    {
      get { return _schoolID;  }
      set { _schoolID = value; }
    }

    #endregion

    #region Private Helper Methods
    
    /// <summary>
    /// Adds the three columns and one row holding this object's values. Null properties are stored
    /// as DBNull. Calling it twice on the same DataSet fails, because the columns already exist.
    /// </summary>
    protected void MapTo(DataSet ds)
    {
      DataRow workRow;
      
      if (ds == null)
          ds = new DataSet();
      if (ds.Tables["TABLE_NAME"] == null)
          ds.Tables.Add(TABLE_NAME);

      ds.Tables[TABLE_NAME].Columns.Add("LevelName", typeof(string));
      ds.Tables[TABLE_NAME].Columns.Add("LevelID", typeof(string));
      ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));

      workRow = ds.Tables[TABLE_NAME].NewRow();
      if (LevelName == null)
          workRow["LevelName"] = DBNull.Value;
      else
          workRow["LevelName"] = LevelName;
      if (LevelID == null)
          workRow["LevelID"] = DBNull.Value;
      else
          workRow["LevelID"] = LevelID;
      if (SchoolID == null)
          workRow["SchoolID"] = DBNull.Value;
      else
          workRow["SchoolID"] = SchoolID;
      ds.Tables[TABLE_NAME].Rows.Add(workRow);
    }

    /// <summary>
    /// The row must have LevelName, LevelID and SchoolID columns, or the indexer throws. DBNull
    /// becomes null and any other value is converted to string.
    /// </summary>
    protected void MapFrom(DataRow dr)
    {
      if (dr["LevelName"] == DBNull.Value)
      {
        string result = null;
        LevelName = result;
      }
      else
        LevelName = Convert.ToString(dr["LevelName"]);
      if (dr["LevelID"] == DBNull.Value)
      {
        string result = null;
        LevelID = result;
      }
      else
        LevelID = Convert.ToString(dr["LevelID"]);
      if (dr["SchoolID"] == DBNull.Value)
      {
        string result = null;
        SchoolID = result;
      }
      else
        SchoolID = Convert.ToString(dr["SchoolID"]);
    }

    /// <summary>
    /// The DataSet must hold a table named TABLE_NAME. Every row becomes one Levels object, in row
    /// order.
    /// </summary>
    public static Levels[] MapFrom(DataSet ds)
    {
      List<Levels> alLevels = new List<Levels>();
      
      if (ds == null)
          throw new ApplicationException("Cannot map to dataset null.");
      if (ds.Tables[TABLE_NAME] == null)
          throw new ApplicationException("Cannot find table [velveria].[Levels] in DataSet.");
      // No rows gives a zero-length array rather than null, so callers can loop over the result
      // without checking.
      if (ds.Tables[TABLE_NAME].Rows.Count == 0)
          return alLevels.ToArray();
      if (ds.Tables[TABLE_NAME].Rows.Count < 1)
          throw new ApplicationException("Table [velveria].[Levels] is empty.");

      foreach(DataRow dataRow in ds.Tables[TABLE_NAME].Rows)
      {
          Levels levels = new Levels();
        levels.MapFrom(dataRow);
        alLevels.Add(levels);
      }
      return alLevels.ToArray();
    }
    #endregion

    #region Select Methods

    /// <summary>
    /// Returns a VelveRia.Classes.Data.School.Levels class object by its primary key.
    /// </summary>
    /// <remarks>
    /// This returns a VelveRia.Classes.Data.School.Levels class object that is populated with
    /// data from the [velveria].[Levels] table by its primary key.
    /// </remarks>
    [DataObjectMethod(DataObjectMethodType.Select , false)] 
    public static Levels Get(string levelID, string schoolID)
    {
      Levels levels = new Levels();

      Database database;
      string storedProcName;
      DbCommand command;
      DataSet ds;

      // With no name given, the factory returns the database set as the configured default.
      database = DatabaseFactory.CreateDatabase();
      storedProcName = "[velveria].Levels_SELECT";

      // Bound by position, so levelID must come before schoolID to match Levels_SELECT.
      command = database.GetStoredProcCommand(
          storedProcName, 
          levelID, 
          schoolID          );

      ds = database.ExecuteDataSet(command);

      // An empty result is an error here, unlike Search, which returns an empty array.
      if (ds == null || ds.Tables[0].Rows.Count == 0)
          throw new ApplicationException("Could not get Levels ID:" + levelID.ToString() + 
              schoolID.ToString() + " from Database.");

      // Renamed so the result has the same table name that MapFrom(DataSet) looks up.
      ds.Tables[0].TableName = TABLE_NAME;
      // Only the first row is used when more than one matches the two keys.
      levels.MapFrom(ds.Tables[0].Rows[0]);

      return levels;
    }
    #endregion

    #region Insert Methods
    public void Insert(string levelName, string levelID, string schoolID, DbTransaction transaction)
    {
      Database database;
      string storedProcName;
      DbCommand command;
      
      database = DatabaseFactory.CreateDatabase();
      storedProcName = "[velveria].Levels_INSERT";
      // Values passed this way are bound by position to the procedure's parameters. The order
      // name, ID, school must follow the order declared by Levels_INSERT.
      command = database.GetStoredProcCommand(
          storedProcName,
          levelName,
          levelID,
          schoolID);

      // A null transaction lets the library open and close its own connection. Otherwise the
      // command joins the caller's transaction and its connection. Any value the procedure returns
      // is discarded.
      if (transaction == null)
          database.ExecuteScalar(command);
      else
          database.ExecuteScalar(command, transaction);
    }

    /// <summary>
    /// Inserts a row in the [velveria].[Levels] table.
    /// </summary>
    /// <remarks>
    /// This inserts a row in the [velveria].[Levels] table.
    /// </remarks>
    [DataObjectMethod(DataObjectMethodType.Insert , true)] 
    public void Insert(string levelName, string levelID, string schoolID)
    {
      this.Insert(levelName, levelID, schoolID, null);
    }

    /// <summary>
    /// Inserts a row in the [velveria].[Levels] table.
    /// </summary>
    /// <remarks>
    /// This inserts a row in the [velveria].[Levels] table using the property members of
    /// 'this' VelveRia.Classes.Data.School.Levels object. 
    /// Use this override for transactional purposes.
    /// </remarks>
    public void Insert(DbTransaction transaction)
    {
      this.Insert(this.LevelName, this.LevelID, this.SchoolID, transaction);
    }

    /// <summary>
    /// Inserts a row in the [velveria].[Levels] table.
    /// </summary>
    /// <remarks>
    /// This inserts a row in the [velveria].[Levels] table using the property members of
    /// 'this' VelveRia.Classes.Data.School.Levels object.
    /// </remarks>
    public void Insert()
    {
      this.Insert(null);
    }

    #endregion

    #region Update Methods

    public static void Update(string levelName, string levelID, string schoolID, 
        DbTransaction transaction)
    {
      Database database;
      string storedProcName;
      DbCommand command;
      DataSet ds;
      
      database = DatabaseFactory.CreateDatabase();
      storedProcName = "[velveria].Levels_UPDATE";

      command = database.GetStoredProcCommand(storedProcName);

      // Parameters are discovered and then set by name, so their order here does not matter. The
      // names must still match those declared by Levels_UPDATE.
      database.DiscoverParameters(command);

      command.Parameters["@levelName"].Value = (object)levelName ?? DBNull.Value;
      command.Parameters["@levelID"].Value = levelID;
      command.Parameters["@schoolID"].Value = schoolID;

      // A null transaction runs on a connection of its own. Otherwise the call enlists in the
      // caller's transaction.
      if (transaction == null)
          database.ExecuteNonQuery(command);
      else
          database.ExecuteNonQuery(command, transaction);
    }

    /// <summary>
    /// Updates a row in the [velveria].[Levels] table.
    /// </summary>
    /// <remarks>
    /// This updates a row in the [velveria].[Levels] table.
    /// Use the override with the VelveRia.Classes.Data.School.Levels argument.
    /// </remarks>
    [DataObjectMethod(DataObjectMethodType.Update , true)] 
    public static void Update(string levelName, string levelID, string schoolID)
    {
      Update(levelName, levelID, schoolID, null);
    }

    /// <summary>
    /// Updates a row in the [velveria].[Levels] table.
    /// </summary>
    /// <remarks>
    /// This updates a row in the [velveria].[Levels] table.
    /// Pass in a VelveRia.Classes.Data.School.Levels object for this overload with the
    /// appropriate internal property members populated.
    /// </remarks>
    public static void Update(Levels levels)
    {
      // Throws NullReferenceException when levels is null.
      levels.Update();
    }

    /// <summary>
    /// Updates a row in the [velveria].[Levels] table.
    /// </summary>
    /// <remarks>
    /// This updates a row in the [velveria].[Levels] table.
    /// Pass in a VelveRia.Classes.Data.School.Levels object for this overload with the
    /// appropriate internal property members populated.
    /// </remarks>
    public static void Update(Levels levels, DbTransaction transaction)
    {
      levels.Update(transaction);
    }

    public void Update(DbTransaction transaction)
    {
      Database database;
      string storedProcName;
      DbCommand command;
      
      DataSet ds;
      
      database = DatabaseFactory.CreateDatabase();
      storedProcName = "[velveria].Levels_UPDATE";

      command = database.GetStoredProcCommand(storedProcName);

      // DiscoverParameters asks the database for the procedure's parameters so they can be looked
      // up by name. The names "@levelName", "@levelID" and "@schoolID" must match the procedure
      // exactly, or the indexer fails.
      database.DiscoverParameters(command);

      // SourceColumn binds each discovered parameter to a column of the row built by MapTo. The
      // adapter then fills the values from this object's properties when UpdateDataSet runs.
      command.Parameters["@levelName"].SourceColumn = "LevelName";
      command.Parameters["@levelID"].SourceColumn = "LevelID";
      command.Parameters["@schoolID"].SourceColumn = "SchoolID";


      ds = new DataSet();
      this.MapTo(ds);
      ds.AcceptChanges();
      // AcceptChanges first moves the new row from Added to Unchanged, because SetModified only
      // accepts an Unchanged row. Marking it Modified makes UpdateDataSet run only the update
      // command for this single row, so no insert or delete command is needed.
      ds.Tables[0].Rows[0].SetModified();

      // With a transaction, UpdateDataSet commits nothing itself; the caller owns commit and
      // rollback.
      if (transaction == null)
          database.UpdateDataSet(ds, TABLE_NAME, null, command, null, UpdateBehavior.Standard);
      else
          database.UpdateDataSet(ds, TABLE_NAME, null, command, null, transaction);
    }

    /// <summary>
    /// Updates a row in the [velveria].[Levels] table.
    /// </summary>
    /// <remarks>
    /// This updates a row in the [velveria].[Levels] table.
    /// Pass in a VelveRia.Classes.Data.School.Levels object for this overload with the
    /// appropriate internal property members populated.
    /// </remarks>
    public void Update()
    {
      this.Update(null);
    }
    #endregion

    #region Delete Methods
    /// <summary>
    /// Deletes a row in the [velveria].[Levels] table.
    /// </summary>
    /// <remarks>
    /// This deletes the row in the [velveria].[Levels] table from the database.
    /// </remarks>
    [DataObjectMethod(DataObjectMethodType.Delete , false)] 
    public static void Delete(string levelID, string schoolID, DbTransaction transaction)
    {
      Database database;
      string storedProcName;
      DbCommand command;

      
      database = DatabaseFactory.CreateDatabase();
      storedProcName = "[velveria].Levels_DELETE";

      // Bound by position: levelID first, then schoolID, matching Levels_DELETE.
      command = database.GetStoredProcCommand(
          storedProcName,
          levelID,
          schoolID);

      // A non-null transaction puts the delete inside the caller's unit of work, so it is undone
      // if the caller rolls back.
      if (transaction != null)
          database.ExecuteNonQuery(command, transaction);
      else
          database.ExecuteNonQuery(command);
    }

    [DataObjectMethod(DataObjectMethodType.Delete , true)] 
    public static void Delete(string levelID, string schoolID)
    {
     Delete(levelID, schoolID, null);
    }

    /// <summary>
    /// Deletes a row in the [velveria].[Levels] table.
    /// </summary>
    /// <remarks>
    /// This deletes the row in the [velveria].[Levels] table from the database using
    /// the property members of 'this' VelveRia.Classes.Data.School.Levels class.
    /// </remarks>
    public void Delete(DbTransaction transaction)
    {
      Database database;
      string storedProcName;
      DbCommand command;

      
      database = DatabaseFactory.CreateDatabase();
      storedProcName = "[velveria].Levels_DELETE";

      // Deletes by the keys currently held in this object. LevelName plays no part, and the object
      // is left unchanged afterward.
      command = database.GetStoredProcCommand(
          storedProcName,
          this.LevelID,
          this.SchoolID);

      if (transaction != null)
          database.ExecuteNonQuery(command, transaction);
      else
          database.ExecuteNonQuery(command);
    }

    public void Delete()
    {
      this.Delete(null);
    }
    #endregion

    #region Search Methods
    [DataObjectMethod(DataObjectMethodType.Select , false)] 
    public static Levels[] Search(string levelName, string levelID, string schoolID)
    {
      DataSet ds;
      
      Database database = DatabaseFactory.CreateDatabase();
      string storedProcName = "[velveria].Levels_SEARCH";

      // Null criteria are passed through to Levels_SEARCH. How nulls filter is decided by the
      // procedure; Search() relies on all nulls returning every row.
      DbCommand command = database.GetStoredProcCommand(
          storedProcName,
          levelName,
          levelID,
          schoolID);

      ds = database.ExecuteDataSet(command);

      // The procedure's result set arrives unnamed. MapFrom(DataSet) finds the table only by
      // TABLE_NAME, so it must be renamed before mapping.
      ds.Tables[0].TableName = TABLE_NAME;
      return MapFrom(ds);
    }

    /// <summary>
    /// Searches a row in the [velveria].[Levels] table using an VelveRia.Classes.Data.School.Levels object.
    /// </summary>
    /// <remarks>
    /// This searches a row in the [velveria].[Levels] table using an 
    /// VelveRia.Classes.Data.School.Levels object.  The object must have its properties populated
    /// with the criteria for the search.
    /// Returns a VelveRia.Classes.Data.School.Levels array of objects populated with the
    /// results of the search.  Returns a zero length array if no objects were found
    /// </remarks>
    public static Levels[] Search(Levels searchObject)
    {
      // searchObject must not be null. Each property is used as one search criterion.
      return Search(searchObject.LevelName, 
          searchObject.LevelID,
          searchObject.SchoolID);
    }

    /// <summary>
    /// Searches for all rows in the [velveria].[Levels] table.
    /// </summary>
    /// <remarks>
    /// This searches for a row in the [velveria].[Levels] table and returns all the rows found.
    /// Returns a VelveRia.Classes.Data.School.Levels array of objects populated with the
    /// results of the search.  Returns a zero length array if no objects were found
    /// </remarks>
    [DataObjectMethod(DataObjectMethodType.Select , true)] 
    public static Levels[] Search()
    {
        // All three criteria are null, so the result depends on Levels_SEARCH treating null as
        // "any value".
        return Search(null, 
          null,
          null);
    }

    #endregion
    #region Constructors
    public Levels()
    { }
    #endregion
  }
}
