/*
 * Renders the Partes and Proveedores catalog pages; each action returns its view with no model
 * passed.
 */
using System.Web.Mvc;

namespace velveRia.Controllers
{
    public class CatalogoController : Controller
    {
        // GET: Partes
        public ActionResult Partes()
        {
            return View();
        }
        // GET: Proveedor
        public ActionResult Proveedores()
        {
            return View();
        }
    }
}
