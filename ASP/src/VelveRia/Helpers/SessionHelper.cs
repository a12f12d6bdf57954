using System.Web;
using velveRia.Models;

namespace velveRia.Helpers
{
    /// <summary>
    /// Datos del usuario en la sesion ASP.NET: la cadena de usuario (AddUserToSession) y su Acceso (DatosGlobales,
    /// DatosEntrada). Sin sesion, DatosEntrada regresa null.
    /// </summary>
    public static class SessionHelper
    {
        /// <summary>
        /// Guarda la cadena del usuario ("1|usuario|clave|...|id"). La sesion vive con el navegador, persist o no.
        /// </summary>
        public static void AddUserToSession(string id, bool persist)
        {
            HttpContext.Current.Session["Usuario"] = id;
        }

        public static void DatosGlobales(Acceso acceso)
        {
            HttpContext.Current.Session["Acceso"] = acceso;
        }

        public static Acceso DatosEntrada()
        {
            return HttpContext.Current.Session["Acceso"] as Acceso;
        }
    }
}
