/*
 * Renders the Avisos, Alertas and Encuestas pages; each action returns its view with no model or
 * session check.
 */
using System.Web.Mvc;

namespace velveRia.Controllers
{
    public class DireccionController : Controller
    {
        public ActionResult Avisos()
        {
            return View();
        }
        public ActionResult Alertas()
        {
            return View();
        }
        public ActionResult Encuestas()
        {
            return View();
        }
    }
}
