/*
 * Produces identifiers of two kinds. Sequential IDs are built as prefix, then Utils.prefixZero's
 * form of one more than the largest number read by SUBSTRING from a column, then suffix. Random
 * IDs (GenID, barcodes, permits) are redrawn until Exits finds no row holding them. The
 * constructors store the connection string from ConnString together with the table, field and
 * substring settings that getNum and getStudent build their SQL from. The parameterless
 * constructor leaves those fields unset, so only the methods that take their own table and column
 * work after it.
 */
namespace VelveRia.Classes.Utilities
{
    using System;
    using System.Linq;
    using System.Data.SqlClient;
    using System.Data;
    using VelveRia.Classes.Data.Library;

	public class GenerateID
	{
		private string connectionString;
		private int endLength;
		private string field;
		private string prefix;
		private string schema;
		private int startlength;
		private string surfix;
		private string table;
		/// <summary>
		/// Initialized for every constructor, so GenID, Exits, getNewBarcodeNum and getPermitNo can
		/// use its connection string even after the parameterless constructor.
		/// </summary>
		private ConnString objCon = new ConnString();
		
		public GenerateID(string prefix, string surfix, string table, string field, int startlength, int endLength)
		{
			this.connectionString = "";
			this.connectionString = objCon.ConnectString;
			// A null prefix or surfix throws here, because ToUpper is called on it.
			this.prefix = prefix.ToUpper();
			this.surfix = surfix.ToUpper();
			this.table = table;
			this.field = field;
			this.startlength = startlength;
			this.endLength = endLength;
		}
		
		public GenerateID(string prefix, string surfix, string table, string field, int startlength, int endLength,string schema)
		{
			this.connectionString = "";
			this.connectionString = objCon.ConnectString;
			this.prefix = prefix.ToUpper();
			this.surfix = surfix.ToUpper();
			this.table = table;
			this.field = field;
			this.startlength = startlength;
			this.endLength = endLength;
			this.schema = schema;
		}
		
	
		/// <summary>
		/// Leaves surfix null, which concatenates as an empty string, so getStudentID (which reads
		/// only prefix, startlength and endLength) works with this constructor.
		/// </summary>
		public GenerateID(string prefix, int startlength, int endLength)
		{
			this.connectionString = "";
			this.connectionString = objCon.ConnectString;
			this.prefix = prefix.ToUpper();
			this.startlength = startlength;
			this.endLength = endLength;
		}
		
		public GenerateID()
		{
		}
		

        /// <summary>
        /// Returns Prefix, a random digit, "-", and prefixZero of a counter that starts at 1. Both
        /// the digit and the counter change on each retry until Exits finds no match in the
        /// iLibrary schema.
        /// </summary>
        public string GenID(string Prefix, string TableName, string ColumnName)
        {
            string GenerateID;
            string Prefix_Code;
            int Start_No;
            Random ran = new Random();
            Prefix_Code = "001";
            Start_No = Convert.ToInt32(Prefix_Code);
            Utils utl = new Utils();
            do
            {
                Prefix_Code = utl.prefixZero(Start_No) ;
                // Random.Next excludes its upper bound, so the digit is 0 through 8.
                GenerateID = Prefix + Convert.ToString(ran.Next(0, 9)) + "-" + Prefix_Code;
                Start_No += 1;
            }
            while ((this.Exits(TableName, ColumnName, GenerateID, objCon.ConnectString, "iLibrary") == true));

            return GenerateID;
        }
        /// <summary>
        /// Returns false only when the query succeeds and finds no row. An exception is passed
        /// to the caller.
        /// </summary>
        public Boolean Exits(string TableName, string ColumnName, string Value, string ConnectionString, string Schema = "dbo")
        {
            string SQL;
            SqlConnection Con;
            SqlCommand Cmd;
            DataTable Tbl;
            SqlDataAdapter Adptr;
            // Schema, table and column are placed in brackets inside the SQL text; only the
            // compared value is a parameter.
            SQL = "SELECT * FROM [" + Schema + "].[" + TableName + "] WHERE ([" + ColumnName + "] = @ParamValue)";
            Con = new SqlConnection(ConnectionString);
            Cmd = new SqlCommand(SQL, Con);
            Tbl = new DataTable("Result");
            Adptr = new SqlDataAdapter(Cmd);
            Cmd.Parameters.AddWithValue("@ParamValue", Value);
            try
            {
                Con.Open();
                Cmd.ExecuteNonQuery();
                Adptr.Fill(Tbl);

                if (Tbl.Rows.Count <= 0)
                {
                    return false;
                }

            }
            catch
            {
                throw;
            }
            finally
            {
                // Disposed in finally, so the connection is released whether the query returns or
                // throws.
                Con.Dispose();
            }

            return true;
        }
		public string getID()
		{
			// Uses getNum(), which reads this.table without a schema and counts every row,
			// whatever its prefix.
			return this.prefix + new Utils().prefixZero(this.getNum()) + this.surfix;
		}
		
		public string getID(int zerolength)
		{
			// zerolength is passed to prefixZero to set the width of the number.
			return this.prefix + new Utils().prefixZero(this.getNum(), zerolength) + this.surfix;
		}
		
		public string getID(string schema)
		{
			// Counts only rows in the given schema whose field starts with the prefix.
			return this.prefix + new Utils().prefixZero(this.getNum(schema)) + this.surfix;
		}
		
		public string getID(int zerolength, string schema)
		{
			return this.prefix + new Utils().prefixZero(this.getNum(schema), zerolength) + this.surfix;
		}

		/// <summary>
		/// Reads the largest number inside the given transaction, so numbers it has already inserted
		/// are counted.
		/// </summary>
		public string getID(int zerolength, string schema, SqlTransaction transaction)
		{
			return this.prefix + new Utils().prefixZero(this.getNum(schema, transaction), zerolength) + this.surfix;
		}

        /// <summary>
        /// Reads the length from BarcodeLen record 1. Any exception, including one from a missing
        /// record or a null Length, falls back to 5. The number is then redrawn until no row in the
        /// iLibrary schema holds it.
        /// </summary>
        public string getNewBarcodeNum(string TableName, string ColumnName)
        {
            int Len = 0;
            try
            {
                BarcodeLen bCdLen = BarcodeLen.Get(1);
                Len = bCdLen.Length.Value;
            }
            catch
            {
                Len = 5;
            }

            string BarcodeNum;
            Random ran = new Random();
            int Start_No =1;

            do
            {
                Byte[] mBytes = Guid.NewGuid().ToByteArray();
                // The first 8 bytes of a new GUID are read as an unsigned long. Substring throws
                // if the length is greater than the number of characters.
                string GuidNumber = BitConverter.ToUInt64(mBytes, 0).ToString();
                BarcodeNum = GuidNumber.Substring(0,Len);
                Start_No += 1;
            }
            while ((this.Exits(TableName, ColumnName, BarcodeNum, objCon.ConnectString,"iLibrary") == true));

            return BarcodeNum;
          
        }
		
		private int getNum()
		{
			int Count = 0;
			SqlConnection Connection = new SqlConnection(this.connectionString);
			// SUBSTRING is 1-based. For field "STU0042" with startlength 4 and endLength 4 it
			// yields "0042", which becomes 42 and then 43. A NULL MAX on an empty table is read
			// as 0, so the count starts at 1.
			SqlCommand Command = new SqlCommand("Select Max(Convert(int, SubString([" + this.field + "], " + this.startlength + " , " + this.endLength + " ))) from " + this.table + " ", Connection);
			
			try
			{
				Connection.Open();
				object Result = Command.ExecuteScalar();
				// MAX of the converted values comes back as an int, or as DBNull when no row
				// matches.
				Count = (Result == null || Result == DBNull.Value) ? 0 : (int)Result;
			}
			catch
			{
				throw;
			}
			finally
			{
				Connection.Close();
			}
			
			Count++;
			return Count;
		}
		
		/// <summary>
		/// With a non-empty prefix, only values starting with it are counted. For prefix "STU" and
		/// rows "STU0042" and "ABC0100", startlength 4 and endLength 4 give MAX 42 and a result of
		/// 43.
		/// </summary>
		private int getNum(string schema, SqlTransaction transaction = null)
		{
			string SQLString = "";
			int Count;
			
			if (prefix.Length > 0)
			{
				// LIKE treats % and _ inside the prefix as wildcards.
				SQLString = "Select Max(Convert(int, SubString([" + this.field + "], " + this.startlength + " , " + this.endLength + " ))) from [" + schema + "].[" + this.table + "] Where " + this.field + " like @Prefix + '%'";
			}
			else
			{
				SQLString = "Select Max(Convert(int, SubString([" + this.field + "], " + this.startlength + " , " + this.endLength + " ))) from [" + schema + "].[" + this.table + "] ";
			}
			Count = 0;
			// Within a transaction the read runs on its connection, which stays open.
			SqlConnection Connection = transaction == null ? new SqlConnection(this.connectionString) : transaction.Connection;
			SqlCommand Command = new SqlCommand(SQLString, Connection, transaction);
			Command.Parameters.AddWithValue("@Prefix", this.prefix);
			
			try
			{
				if (transaction == null) Connection.Open();
				object Result = Command.ExecuteScalar();
				Count = (Result == null || Result == DBNull.Value) ? 0 : (int)Result;
			}
			catch
			{
				throw;
			}
			finally
			{
				// Closes only a connection it opened itself; a transaction's connection is left
				// open for the caller.
				if (transaction == null) Connection.Close();
			}
			
			Count++;
			return Count;
		}
		
		/// <summary>
		/// Takes the first len characters of a signed 64-bit value. A negative value keeps its
		/// minus sign, so "-123456" with len 5 gives "-1234". Substring throws if len exceeds the
		/// text length.
		/// </summary>
		public string getPermitNo(int len)
		{
		   

            string PermitNo;
            Random ran = new Random();

            do 
            {
             Byte[] mBytes =  Guid.NewGuid().ToByteArray();
                    // Built like the barcode, but from a signed long. The result is checked for uniqueness
                    // against myfinance.PermitDetails.PermitNo.
                    PermitNo = BitConverter.ToInt64(mBytes,0).ToString() ;
                    PermitNo = PermitNo.Substring(0, len);
            } while (this.Exits("PermitDetails","PermitNo",PermitNo ,objCon.ConnectString, "myfinance") == true);
            return PermitNo;
		}
		
		
		public string getStudentID(int zerolength)
		{
			// Adds no suffix, unlike getID.
			return this.prefix + new Utils().prefixZero(this.getStudent(), zerolength);
		}
		
		private int getStudent()
		{
			int Count = 0;
			SqlConnection Connection =new SqlConnection(this.connectionString);
			string cmdText = "Select Max(Convert(int, SubString([StudentID], " + this.startlength + " , " + this.endLength + " ))) from [pupil].[Students]  Where StudentID like @Prefix + '%'";
			SqlCommand Command = new SqlCommand(cmdText, Connection);
			// A null prefix goes as DBNull; LIKE then matches no row, MAX is NULL, and the result
			// is 1.
			Command.Parameters.AddWithValue("@Prefix", (object)this.prefix ?? DBNull.Value);
			try
			{
				Connection.Open();
				object Result = Command.ExecuteScalar();
				Count = (Result == null || Result == DBNull.Value) ? 0 : (int)Result;
			}
			catch
			{
				throw;
			}
			finally
			{
				Connection.Close();
			}
			Count++;
			return Count;
		}
	}
}
