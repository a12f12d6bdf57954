/*
 * Serves the Catalogos and Configuracion pages of the Admin section; each action returns its view
 * with no model or session check.
 */
using System.Web.Mvc;

namespace velveRia.Controllers
{
    public class AdminController : Controller
    {
        // GET: Admin
        public ActionResult Catalogos()
        {
            return View();
        }
        // GET: Admin_Configuracion
        public ActionResult Configuracion()
        {
            return View();
        }
    }
}
