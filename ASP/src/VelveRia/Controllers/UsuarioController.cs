/*
 * Perfil and Usuario each return the same-named view and pass no model.
 */
using System.Web;
using System.Web.Mvc;

namespace velveRia.Controllers
{
    public class UsuarioController : Controller
    {
        public ActionResult Perfil()
        {
            return View();
        }

        // GET: Usuario

        public ActionResult Usuario()
        {
            return View();
        }
    }
}
