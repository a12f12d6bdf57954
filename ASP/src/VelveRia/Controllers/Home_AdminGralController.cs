using System.Web.Mvc;

namespace velveRia.Controllers
{
    public class Home_AdminGralController : Controller
    {
        // GET: Home_AdminGral (Inicio del administrador general; a donde el acceso envia a este tipo de usuario)
        public ActionResult Index()
        {
            return View();
        }
    }
}
