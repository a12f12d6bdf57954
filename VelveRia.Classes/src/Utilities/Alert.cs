/*
 * Injects client-side script into the ASP.NET page that is handling the current request. Show
 * registers a JavaScript alert box and ShowReport a startup script that opens the report page in a
 * new window. Each registers at most once per page, and only when the handler is a Page.
 */
#region References

using System;
using System.Web;
using System.Web.UI;

#endregion

namespace VelveRia.Classes.Utilities
{
    public static class Alert
    {
        public static void Show(string message)
        {
            // Backslashes are escaped before quotes so the backslashes added for quotes are not
            // doubled again; It's becomes It\'s inside the single-quoted alert string.
            String cleanedMessage = message.Replace("\\", "\\\\").Replace("\"", "\\\"").Replace("'", "\\'");

            string script = "<script type='text/javascript'>alert('" + cleanedMessage + "');</script>";
            
            Page page = HttpContext.Current.CurrentHandler as Page;

            // Only the first Show call in a request takes effect, since later calls find the
            // "alert" key already registered.
            if (page != null && !page.ClientScript.IsClientScriptBlockRegistered("alert"))
            {
                page.ClientScript.RegisterClientScriptBlock(typeof(Alert), "alert", script);
            }
           
        }


        public static void ShowReport(String repType, String[] gStrings)
        {

            Page page = HttpContext.Current.CurrentHandler as Page;
            String qStr = qString(gStrings);
            string script = "window.open('/velveRia/myReports/Default.aspx?RepType=" + repType + qStr + "','" + repType + "');";
            
            if (page != null && !page.ClientScript.IsClientScriptBlockRegistered("OpenReport"))
            {
                page.ClientScript.RegisterStartupScript(page.GetType(), "OpenReport", script, true);
            }

        }


        public static String qString(String[] qStr)
        {
            StringFunctions sf = new StringFunctions();

            return sf.qStrings(qStr);
        }

    }
}
