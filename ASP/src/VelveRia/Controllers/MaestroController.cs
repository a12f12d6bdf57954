/*
 * MVC controller for the Confirmar, Avisos and Encuestas pages; each action returns its same-named
 * view with no model.
 */
using System.Web;
using System.Web.Mvc;

namespace velveRia.Controllers
{
    public class MaestroController : Controller
    {
        // GET: Maestro
        public ActionResult Confirmar()
        {
            return View();
        }

        // GET: Maestro
        public ActionResult Avisos()
        {
            return View();
        }


        public ActionResult Encuestas()
        {
            return View();
        }
    }
}
