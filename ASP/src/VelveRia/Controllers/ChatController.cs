/*
 * Renders the chat Index view, with no model or session check.
 */
using System.Web.Mvc;

namespace velveRia.Controllers
{
    public class ChatController : Controller
    {
        // GET: chat
        public ActionResult Index()
        {
            return View();
        }
    }
}
