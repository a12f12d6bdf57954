/*
 * A base page that sets the title and the school's theme before the page builds its controls.
 */
using VelveRia.Classes.Data.School;
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;


namespace VelveRia.Classes.Utilities
{
    public class BasePage : System.Web.UI.Page
    {
        /// <summary>
        /// ASP.NET only lets Theme be set during or before PreInit. Any failure in the school
        /// lookup falls back to Theme1.
        /// </summary>
        protected void Page_PreInit(object sender, EventArgs e)
        {
            try
            {
                Title = "velveRia - Integrated School Management System | Valbeto (GH) Systems";
                school school = new school("SCH01");
                Theme = school.SchoolTheme();
            }
            catch
            {
                Theme = "Theme1";
            }
        }
    }
}
