using System.Web.Mvc;

namespace velveRia.Controllers
{
    public class Home_AdminColController : Controller
    {
        // GET: Home_AdminCol (Inicio del administrador de la residencia (colonia); a donde el acceso envia a este tipo de usuario)
        public ActionResult Index()
        {
            return View();
        }
    }
}
