/*
 * Serves the dashboard pages; each of the four actions returns the view named after it, passing no
 * model and checking no session.
 */
using System.Web.Mvc;

namespace velveRia.Controllers
{
    public class DashboardController : Controller
    {
        // GET: Dashboards_Analytics
        public ActionResult Index()
        {
            return View();
        }
        // GET: Dashboards_Blog
        public ActionResult DashboardBlog()
        {
            return View();
        }
        public ActionResult DashboardCrypto()
        {
            return View();
        }
        // GET: Dashboards_Saas
        public ActionResult DashboardSaas()
        {
            return View();
        }
    }
}
