/*
 * Stateless helpers that change the case of a string and join query-string pieces, each expecting
 * non-null input.
 */
using System;

namespace VelveRia.Classes.Utilities
{
public class StringFunctions
{
	//*************************************************************************
	//*** String Manipulation Methods
	//*************************************************************************	
	public string Capitalize(string strToCaps)
	{
		// An empty string fails this test, and Substring(0,1) then throws.
		if (strToCaps.Length == 1)
		{	
			return strToCaps.ToUpper();
		}
		else
		{
			return strToCaps.Substring(0,1).ToUpper() + strToCaps.Substring(1);
		}
	}

	public string Lower(string stream)
	{
		return stream.Trim().ToLower();
	}

	public string Title(string stream)
	{
		string strLower = stream.ToLower().Trim();
		// The text is lowered first because ToTitleCase keeps all-capital words as they are, so
		// "JOHN SMITH" becomes "John Smith".
		return System.Threading.Thread.CurrentThread.CurrentCulture.TextInfo.ToTitleCase(strLower);
	}

	public string Upper(string stream)
	{
		return stream.Trim().ToUpper();
	}

	public string qStrings(string[] qString)
	{
		string retVal = "&";
		for(int i=0; i<qString.Length; i++)
		{
			retVal += qString[i] + "&";
		}
		// Drops the trailing &, so {"a=1","b=2"} gives "&a=1&b=2" and an empty array gives "".
		return retVal.Substring(0,retVal.Length-1);
	}
}//**** END OF CLASS *** 
}
