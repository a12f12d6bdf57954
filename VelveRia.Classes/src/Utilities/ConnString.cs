/*
 * Reads the connection string named VelveRiaConn from application configuration each time an
 * instance is created and exposes it as a settable property; if that entry is missing,
 * construction throws NullReferenceException.
 */
using System.Configuration;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;

namespace VelveRia.Classes.Utilities
{
    public class ConnString
    {
        private string _con = ConfigurationManager.ConnectionStrings["VelveRiaConn"].ConnectionString;

        public string ConnectString
        {

            get { return _con; }
            set { _con = value; }
        }



        public ConnString()
        {
        }
    }

}
