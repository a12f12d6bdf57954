/*
 * Serves one page per icon set; each of the four actions returns the view named after it, with no
 * model passed and no session check.
 */
using System.Web.Mvc;

namespace velveRia.Controllers
{
    public class IconController : Controller
    {
        // GET: Icon_Boxicons
        public ActionResult IconBoxicons()
        {
            return View();
        }
        // GET: Icon_Dripicons
        public ActionResult IconDripicons()
        {
            return View();
        }
        // GET: Icon_FontAwesome
        public ActionResult IconFontAwesome()
        {
            return View();
        }
        // GET: Icon_MaterialDesign
        public ActionResult IconMaterialDesign()
        {
            return View();
        }
    }
}
