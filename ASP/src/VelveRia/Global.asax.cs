/*
 * Starts the MVC site by filling the route table when the application starts.
 */
using System.Web;
using System.Web.Mvc;
using System.Web.Routing;

namespace velveRia
{
    public class MvcApplication : HttpApplication
    {
        public static void RegisterRoutes(RouteCollection routes)
        {
            routes.IgnoreRoute("{resource}.axd/{*pathInfo}");

            // A request with no path goes to AccesoController.Index, and id may be left out, so
            // /Home_Caseta maps to Home_CasetaController.Index.
            routes.MapRoute(
                "Default",
                "{controller}/{action}/{id}",
                new { controller = "Acceso", action = "Index", id = UrlParameter.Optional }
            );
        }

        protected void Application_Start()
        {
            RegisterRoutes(RouteTable.Routes);
        }
    }
}
