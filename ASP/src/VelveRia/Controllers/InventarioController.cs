/*
 * Renders the Inventario and Kardex pages; each action returns its view with no model passed.
 */
using System.Web;
using System.Web.Mvc;

namespace velveRia.Controllers
{
    public class InventarioController : Controller
    {
        public ActionResult Inventario()
        {
            return View();
        }
        public ActionResult Kardex()
        {
            return View();
        }
    }
}
