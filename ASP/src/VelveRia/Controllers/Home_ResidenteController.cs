using System.Web.Mvc;

namespace velveRia.Controllers
{
    public class Home_ResidenteController : Controller
    {
        // GET: Home_Residente (Inicio del residente; a donde el acceso envia a este tipo de usuario)
        public ActionResult Index()
        {
            return View();
        }
    }
}
