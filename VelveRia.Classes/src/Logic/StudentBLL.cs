using System;
using System.Text;
using System.Data.Common;

using VelveRia.Classes.Data.School;
using VelveRia.Classes.Utilities;

namespace VelveRia.Classes.Logic
{
  public class StudentBLL
  {
    /// <summary>
    /// Builds a new student ID from the current user's school format. It returns null on any
    /// failure, including a missing format or a null IDLength.
    /// </summary>
    public string getGeneratedStudentID(string classID, string dormID, string programID)
	{
      string _schoolID = (new GetUser()).SchoolID;

      try
      {
        StdIDFormat stdIDFormat = StdIDFormat.Get(_schoolID);

        // get length of generated student ID and calculate
        int studentIDLength = (int)stdIDFormat.IDLength;
        string prefix = this.getStudentIDPrefix(stdIDFormat.IDFormat, classID, dormID, programID);
        int prefixLength = prefix.Length;
        // Example: with IDLength 10 and prefix "AB07" of length 4, the sequence part is 6
        // characters long, and prefixLength becomes 5, one past the prefix, before it goes to
        // GenerateID.
        int lengthOfSR = studentIDLength - prefixLength;
        prefixLength++;

        GenerateID generateID = new GenerateID(prefix, prefixLength, lengthOfSR);
        return generateID.getStudentID(lengthOfSR);
      }
      catch
      {
        return null;
      }
    }

    public string getStudentIDPrefix(string format, string classID, string dormID, string programID)
    {
      // Rows 0–4 hold each part's text and its index in the format string. Rows 5 and 6 are never
      // filled, so the length check skips them.
      string[,] prefixArr = new string[7, 2]
      {
        // And their positions in ID
        // Class
        {"",""},
        // Dormitory
        {"",""},
        // Program
        {"",""},
        // Custom 1 [_ | stdIDCustom1_endPosition]
        {"",""},
        // Custom 2 [_ | stdIDCustom2_endPosition]
        {"",""},
        // Auto Increment [+ | stdIDAutoIncrementPosition]
        {"",""},
        // Auto Increment [+ | stdIDAutoIncrementPosition]
        {"",""}
      };

      // 123456789012
      StringBuilder generatedID = new StringBuilder("------------------------------------------------------------");
      // The dash padding keeps any insert index up to its length valid. Every dash is removed at
      // the end, so a dash inside a part's text is lost as well.
      string stdIDStatic1 = "";
      string stdIDStatic2 = "";
      int static1Position = 0;
      int customPosition = 0;

      string _string = format;

      // ClassID index in stdIDFormat
      string cls = "Classes";

      // DormID index in stdIDFormat
      string dorm = "Dormitory";

      // programID in stdIDFormat
      string prog = "Program";

      // Get classID if it is included in student id format
      if (_string.Contains(cls))
      {
        int position = _string.IndexOf(cls);
        prefixArr[0, 0] = IDPrefix.ClassPrefix(classID);
        prefixArr[0, 1] = position.ToString();
      }

      // Get dormID if it is included in student id format
      if (_string.Contains(dorm))
      {
        int position = _string.IndexOf(dorm);
        prefixArr[1, 0] = IDPrefix.DormPrefix(dormID);
        prefixArr[1, 1] = position.ToString();
      }

      // Get programID if it is included in student id format
      if (_string.Contains(prog))
      {
        int position = _string.IndexOf(prog);
        prefixArr[2, 0] = IDPrefix.ProgramPrefix(programID);
        prefixArr[2, 1] = position.ToString();
      }

      // Get static digits if are included in student id format
      if (_string.Contains("_"))
      {
        static1Position = _string.IndexOf("_"); // get position of _
        int temp = _string.IndexOf("|");

        // The static text is whatever lies between "_" and the first "|". If "|" is missing or
        // comes before "_", Substring throws.
        stdIDStatic1 = _string.Substring(static1Position + 1, temp - static1Position - 1);
        prefixArr[3, 0] = stdIDStatic1;
        prefixArr[3, 1] = static1Position.ToString();
      }

      // Get static digits if are included in student id format
      if (_string.Contains("*"))
      {
        customPosition = _string.IndexOf("*");
        int temp = _string.IndexOf("]");

        // The static text lies between "*" and the first "]", with the same ordering rule as
        // above.
        stdIDStatic2 = _string.Substring(customPosition + 1, temp - customPosition - 1);
        prefixArr[4, 0] = stdIDStatic2;
        prefixArr[4, 1] = customPosition.ToString();
      }

      // insert all entered prefixes
      for (int i = 0; i < prefixArr.GetLength(0); i++)
      {
        if (prefixArr[i, 0] != null)
        {
          if (prefixArr[i, 0].Length > 0)
          {
            int position = 0;
            // A blank or unparsable position leaves 0, which inserts the part at the front.
            int.TryParse(prefixArr[i, 1], out position);

            // Parts are inserted in row order, so a later part at a lower index pushes the earlier
            // ones to the right.
            generatedID.Insert(position, prefixArr[i, 0], 1);
          }
        }
      }

      // remove unnecessary characters
      generatedID.Replace("-", "");

      return generatedID.ToString();
    }

    /// <summary>
    /// True only when GenID is true. A null GenID throws on the cast, which is caught and gives
    /// false, as does a failed format lookup.
    /// </summary>
    public bool generateID()
    {
      string _schoolID = (new GetUser()).SchoolID;

      try
      {
        StdIDFormat stdIDFormat = StdIDFormat.Get(_schoolID);

        if ((bool)stdIDFormat.GenID) return true;
        else return false;
      }
      catch
      {
        return false;
      }
    }
  }
}
