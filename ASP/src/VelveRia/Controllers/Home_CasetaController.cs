using System.Web.Mvc;

namespace velveRia.Controllers
{
    public class Home_CasetaController : Controller
    {
        // GET: Home_Caseta (Inicio de la caseta de vigilancia; a donde el acceso envia a este tipo de usuario)
        public ActionResult Index()
        {
            return View();
        }
    }
}
