/*
 * Writes a CREATE script for each user table of the application's database to its own .sql file,
 * using SQL Server Management Objects. The server and database names are taken from the connection
 * string supplied by ConnString, which is split on semicolons. Every read of these properties
 * builds the string and the split again.
 */
using System;

using System.IO;

using System.Data.SqlClient;
using Microsoft.SqlServer.Management.Smo;  
using VelveRia.Classes.Utilities; 

namespace VelveRia.Classes.Data.Script
{
    public class ScriptHelper
    {
        private string ConnectionString
        {
            get
            {
                ConnString connect = new ConnString();
                return connect.ConnectString;
            }
        }

        private string[] ConnectPieces
        {
            get
            {
                string content = ConnectionString;
                return content.Split(';');
            }
        }

        private string ServerName
        {
            get
            {
                string result = "";
                // Takes the text after the first "=" of the first piece that begins with "Server".
                // For "Server=srv1;Database=db1" that gives "srv1". The match is case-sensitive
                // and needs the piece to start with the key, so "server=" or " Server=" is missed,
                // and the result is an empty string.
                foreach (string item in ConnectPieces)
                {
                    if (item.StartsWith("Server"))
                    {
                        int index = item.IndexOf("=");
                        result = item.Substring(index + 1);
                        break;
                    }
                }
                return result;
            }
        }

        private string DatabaseName
        {
            get
            {
                string result = "";
                foreach (string item in ConnectPieces)
                {
                    // Same lookup for the "Database" key: "Server=srv1;Database=db1" yields "db1",
                    // and an empty string is returned when no piece matches.
                    if (item.StartsWith("Database"))
                    {
                        int index = item.IndexOf("=");
                        result = item.Substring(index + 1);
                        break;
                    }
                }
                return result;
            }
        }

        public void createSchemaScript()
        {
            Server server = new Server(ServerName);
            Database database = server.Databases[DatabaseName];
            Scripter scripter = new Scripter(server);
            scripter.Options.IncludeHeaders = true;
            scripter.Options.SchemaQualify = true;                
            scripter.Options.SchemaQualifyForeignKeysReferences = true;  
            scripter.Options.NoCollation = true;                         
            scripter.Options.DriAll = true;                 
            scripter.Options.DriAllConstraints = true;      
            scripter.Options.DriAllKeys = true;            
            scripter.Options.DriIndexes = true;              
            scripter.Options.ClusteredIndexes = true;       
            scripter.Options.DriNonClustered = true;       
            // With ToFileOnly set, scripts go only to the file named in Options.FileName and are
            // not returned to the caller.
            scripter.Options.ToFileOnly = true;   

            foreach (Table item in database.Tables)
            {
                if (!item.IsSystemObject)
                {
                    // FileName is reset before each Script call, so every non-system table gets
                    // its own file; a table named Student is written to C:\Scripts\Student.sql.
                    scripter.Options.FileName = Path.Combine("C:\\Scripts", item.Name + ".sql");
                    scripter.Script(new SqlSmoObject[] { item });
                }
            }
        }
    }
}
