/*
 * Handles sign-in, first access, key change, sign-out, email verification and image upload for the
 * web front end, and answers the page script mostly with JSON. The login actions encrypt the key
 * with CCryptorEngine and check it through AccesoBL.Valida_Acceso. A master user is checked again
 * and sent to Primer_Ingreso; any other user is reloaded with Datos_Usuario, put in session and
 * sent to a home page chosen by role flags. SessionHelper.AddUserToSession stores a pipe-separated
 * string, DatosGlobales stores the Acceso object, and DatosEntrada reads it back; pages that need
 * a signed-in user redirect to Index when it returns null. In Response replies, Message often
 * carries the URL the page should open and responseText the text to show.
 */
using velveRia.BussinesLogic;
using velveRia.Helpers;
using velveRia.Models;
using Newtonsoft.Json;
using System;
using System.Configuration;
using System.IO;
using System.Linq;
using System.Web;
using System.Web.Mvc;

namespace velveRia.Controllers
{
    /// <summary>
    /// Holds no fields: every action creates its own AccesoBL, ResidenteBL, CorreoBL or
    /// CCryptorEngine, so between requests only what SessionHelper stores carries over.
    /// </summary>
    public class AccesoController : Controller
    {
        /// <summary>
        /// Funcion para mostrar la pagina de acceso al sistema
        /// </summary>
        /// <returns>Vista</returns>
        public ActionResult Acceso()
        {
            return View();
        }

        /// <summary>
        /// Funcion para mostrar la pagina de acceso al sistema
        /// </summary>
        /// <returns>Vista</returns>
        public ActionResult Index()
        {
            return View();
        }

        /// <summary>
        /// Vista de primer ingreso para los usuarios administradores
        /// </summary>
        /// <returns>Vista</returns>
        public ActionResult Primer_Ingreso()
        {
            // A null from DatosEntrada means there is no signed-in session, so the form is not
            // shown and the visitor goes back to the login page.
            Acceso acceso = SessionHelper.DatosEntrada();

            if (acceso == null)
                return RedirectToAction("Index", "Acceso");
            else
                return View();
        }

        /// <summary>
        /// Vista de acceso para los usuarios administradores
        /// </summary>
        /// <returns>Vista</returns>
        public ActionResult Acceso_Vigilante()
        {
            return View();
        }

        /// <summary>
        /// Vista para recuperar la clave del usuario
        /// </summary>
        /// <returns>Vista</returns>
        public ActionResult Recuperar_Clave()
        {
            // Same session gate as Primer_Ingreso: without a session the visitor goes to Index.
            Acceso acceso = SessionHelper.DatosEntrada();

            if (acceso == null)
                return RedirectToAction("Index", "Acceso");
            else
                return View();
        }

        /// <summary>
        /// Vista para realizar el cambio de contrsaeña
        /// </summary>
        /// <returns>Vista</returns>
        public ActionResult Cambio_Clave()
        {
            Acceso acceso = SessionHelper.DatosEntrada();

            if (acceso == null)
                return RedirectToAction("Index", "Acceso");
            else
            {
                // ViewBag.Administrador tells the view the role: 1 when Bit_Admin_Gral is set,
                // else 2 for Bit_Admin_Col, else 0; because of this order a user with both flags
                // gets 1.
                if (acceso.Bit_Admin_Gral)
                {
                    ViewBag.Administrador = 1;
                }
                else
                {
                    if (acceso.Bit_Admin_Col)
                    {
                        ViewBag.Administrador = 2;
                    }
                    else
                    {
                        ViewBag.Administrador = 0;
                    }
                }
                return View();
            }
        }

        /// <summary>
        /// Regresar la información de la sesion del usuario
        /// </summary>
        /// <returns>Acceso</returns>
        public JsonResult Datos_Usuario()
        {
            try
            {
                // With no session DatosEntrada gives null, which is sent as JSON null rather than
                // a Response; AllowGet is required because MVC refuses to return JSON to a GET
                // request otherwise.
                Acceso acceso = SessionHelper.DatosEntrada();
                return Json(acceso, JsonRequestBehavior.AllowGet);
            }
            catch (Exception ex)
            {
                // Failures come back as a Response with Id -1, so the page can tell them apart
                // from the Acceso object.
                return Json(new Response { IsSuccess = false, Message = ex.Message, Id = -1 }, JsonRequestBehavior.AllowGet);
            }
        }

        /// <summary>
        /// Funcion para indicar que ya se salio del sistema
        /// </summary>
        /// <returns>Indicador de que hubo problemas, si no regresa exitoso</returns>
        public JsonResult Salida()
        {
            Acceso acceso = SessionHelper.DatosEntrada();
            // The current session user is handed to AccesoBL.Salida, whose boolean becomes
            // IsSuccess; id stays 0 in both replies.
            AccesoBL dataAccess = new AccesoBL();

            int id = 0;
            string msg = "No se pudo actualizar la información, intentelo más tarde";
            bool bit_resultado = false;
            try
            {
                bit_resultado = dataAccess.Salida(acceso);
                // Once Salida returns without throwing, msg becomes "Salida OK" whatever
                // bit_resultado is; only IsSuccess carries the real outcome.
                msg = "Salida OK";
            }
            catch (Exception ex)
            {
                return Json(new Response { IsSuccess = false, Message = ex.Message, Id = id }, JsonRequestBehavior.AllowGet);
            }
            return Json(new Response { IsSuccess = bit_resultado, Message = msg, Id = id }, JsonRequestBehavior.AllowGet);
        }

        /// <summary>
        /// Metodo que recibe los datos del cambio de clave
        /// </summary>
        /// <param name="pCveAnterior">Clave anterior</param>
        /// <param name="pCveNueva">Clave nueva</param>
        /// <returns>Json</returns>
        [HttpPost]
        public ActionResult Cambio_Clave(string pCveAnterior, string pCveNueva)
        {
            Acceso acceso = SessionHelper.DatosEntrada();
            // With no session, Message points the page to ~/Acceso so it can return to login; Id
            // -1 marks the failure even though IsSuccess is true, as in every reply of this
            // action.
            if (acceso == null)
                return Json(new Response { IsSuccess = true, Message = Url.Content("~/Acceso"), Id = -1, responseText = "" }, JsonRequestBehavior.AllowGet);
            AccesoBL dataAccess = new AccesoBL();
            Encriptar_DesEncriptar.CCryptorEngine ObjEncriptar = new Encriptar_DesEncriptar.CCryptorEngine();

            string rutaSitio = string.Empty;
            // The old key is encrypted the same way as at login and compared as text with
            // acceso.Clave, the form held in session, so the check passes only when Encriptar
            // reproduces that exact string.
            string strAnterior = ObjEncriptar.Encriptar(pCveAnterior);
            if (strAnterior != acceso.Clave)
            {
                return Json(new Response { IsSuccess = true, Message = "La clave anterior no es la correcta", Id = -1, responseText = "La clave anterior no es la correcta" }, JsonRequestBehavior.AllowGet);
            }

            try
            {

                string nueva_clave = ObjEncriptar.Encriptar(pCveNueva);
                // AccesoBL.Cambio_Clave receives the encrypted new key; a false result leaves the
                // session untouched.
                bool resultado = dataAccess.Cambio_Clave(acceso, nueva_clave);
                if (!resultado)
                {
                    return Json(new Response { IsSuccess = true, Message = "No se pudo cambiar la clave", Id = -1, responseText = "No se pudo cambiar la clave" }, JsonRequestBehavior.AllowGet);
                }
                else
                {
                    // The session copy gets the new encrypted key and the pipe string is rebuilt,
                    // so a later key change in the same session is compared against the new key,
                    // not the old one.
                    acceso.Clave = nueva_clave;
                    // Eight pipe-separated fields in the same layout the login actions build: for
                    // user "user1" with connection 7 and user id 15 it reads 1|user1|<encrypted
                    // key>|1|WEB|7|DatosUsuario_pUP|15.
                    string cadUsuario = string.Format("{0}|{1}|{2}|{3}|{4}|{5}|{6}|{7}",
                       "1", acceso.Usuario, acceso.Clave, "1", "WEB", Convert.ToString(acceso.Id_Num_cnxSesion), "DatosUsuario_pUP", acceso.Id_Usuario);
                    SessionHelper.AddUserToSession(cadUsuario, false);
                    SessionHelper.DatosGlobales(acceso);
                }
                // On success Message is rutaSitio, which stays empty in this action, and Id 0
                // marks success.
                return Json(new Response { IsSuccess = true, Message = rutaSitio, Id = 0, responseText = "" }, JsonRequestBehavior.AllowGet);
            }
            catch (Exception ex)
            {
                return Json(new Response { IsSuccess = true, Message = ex.Message, Id = -1, responseText = ex.Message }, JsonRequestBehavior.AllowGet);
            }

        }

        /// <summary>
        /// Valida el QR con lo que registro el residente y obtiene su información
        /// </summary>
        /// <param name="codigo">Codigo QR leido</param>
        /// <returns>Indica si esta bien ó si existieron problemas</returns>
        [HttpPost]
        public ActionResult Acceso_Vigilante(string codigo)
        {
            // The read code must contain the text USUARIO and a pipe, then split into exactly four
            // fields: "USUARIO|12|user1|k1" gives residencia 12, login user1 and key k1, while a
            // three-field code is refused.
            if (!codigo.Contains("USUARIO"))
            {
                return Json(new Response { IsSuccess = true, Message = Url.Content("~/Acceso/Acceso_Vigilante"), Id = -1, responseText = "El código ingresado es incorrecto" }, JsonRequestBehavior.AllowGet);
            }
            if (!codigo.Contains("|"))
            {
                return Json(new Response { IsSuccess = true, Message = Url.Content("~/Acceso/Acceso_Vigilante"), Id = -1, responseText = "El código ingresado es incorrecto" }, JsonRequestBehavior.AllowGet);
            }
            char[] delimitador = new char[] { '|' };
            string[] lectura = codigo.Split(delimitador);
            if (lectura.Length != 4)
            {
                return Json(new Response { IsSuccess = true, Message = Url.Content("~/Acceso/Acceso_Vigilante"), Id = -1, responseText = "El código ingresado es incorrecto" }, JsonRequestBehavior.AllowGet);
            }

            int residencia = Convert.ToInt32(lectura[1]);
            // The third and fourth fields carry the login and the key; from here the action runs
            // the same checks and routing as the POST Index login, minus its Bit_Autorizado
            // checks.
            string login_usuario = lectura[2];
            string clave_usuario = lectura[3];
            AccesoBL dataAccess = new AccesoBL();
            Encriptar_DesEncriptar.CCryptorEngine ObjEncriptar = new Encriptar_DesEncriptar.CCryptorEngine();
            string encriptada  = ObjEncriptar.Encriptar(clave_usuario);
            string rutaSitio = string.Empty;
            try
            { 
                // A non-empty Mensaje from Valida_Acceso is the rejection reason, shown to the
                // user as responseText.
                Acceso acceso = dataAccess.Valida_Acceso(login_usuario, encriptada);

                if (acceso.Mensaje.Length != 0)
                {
                    return Json(new Response { IsSuccess = true, Message = Url.Content("~/Acceso"), Id = -1, responseText = acceso.Mensaje }, JsonRequestBehavior.AllowGet);
                }

                //Si es maestro
                if (acceso.Bit_Usuario_Maestro)
                {
                    // A master user is checked again through Valida_Acceso_Maestro, which receives
                    // the key as read rather than its encrypted form and whose result replaces
                    // acceso.
                    acceso = dataAccess.Valida_Acceso_Maestro(login_usuario, clave_usuario);

                    if (!acceso.Existe)
                    {
                        return Json(new Response { IsSuccess = true, Message = Url.Content("~/Acceso"), Id = -1, responseText = "El usuario maestro o no existe o la clave es incorrecta" }, JsonRequestBehavior.AllowGet);
                    }
                    if (!acceso.Bit_Activo)
                    {
                        return Json(new Response { IsSuccess = true, Message = Url.Content("~/Acceso"), Id = -1, responseText = "El usuario maestro no esta activo" }, JsonRequestBehavior.AllowGet);
                    }
                    // A master user who has already done the first-access key change is turned
                    // away and must sign in with the credentials created then.
                    if (acceso.Bit_CambioClave)
                    {
                        return Json(new Response { IsSuccess = true, Message = Url.Content("~/Acceso"), Id = -1, responseText = "El usuario maestro ya realizo su proceso de 1er acceso, favor de usar el usuario y contraseña que generaron." }, JsonRequestBehavior.AllowGet);
                    }
                    // Master users get only DatosGlobales, not the pipe string, and go to
                    // Primer_Ingreso, whose POST reads this Acceso back through DatosEntrada.
                    SessionHelper.DatosGlobales(acceso);
                    rutaSitio = Url.Content("~/Acceso/Primer_Ingreso");
                }
                else
                {
                    // Users with none of Bit_Admin_Gral, Bit_Admin_Col or Bit_Caseta are held back
                    // only when they are inactive and neither authorized nor rejected; an inactive
                    // but rejected user passes this check.
                    if (!acceso.Bit_Admin_Gral && !acceso.Bit_Admin_Col && !acceso.Bit_Caseta)
                    {
                        if (!acceso.Bit_Activo)
                        {
                            if (!acceso.Bit_Autorizado && !acceso.Bit_Rechazado)
                            {
                                return Json(new Response { IsSuccess = true, Message = Url.Content("~/Acceso"), Id = -1, responseText = "El usuario no esta activo porque tiene pendiente el proceso de autorización / rechazo" }, JsonRequestBehavior.AllowGet);
                            }
                        }
                    }

                    // Datos_Usuario reloads the full record, and its fields, not those of the
                    // login result, feed both the session string and DatosGlobales.
                    Acceso datos_Usuario = dataAccess.Datos_Usuario(acceso);
                    string cadUsuario = string.Format("{0}|{1}|{2}|{3}|{4}|{5}|{6}|{7}",
                        "1", datos_Usuario.Usuario, datos_Usuario.Clave, "1", "WEB", Convert.ToString(datos_Usuario.Id_Num_cnxSesion), "DatosUsuario_pUP", datos_Usuario.Id_Usuario);
                    SessionHelper.AddUserToSession(cadUsuario, false);
                    SessionHelper.DatosGlobales(datos_Usuario);

                    // The role checks run in sequence, so the last true flag wins: a user with
                    // both Bit_Admin_Gral and Bit_Caseta lands on Home_Caseta, and a user with no
                    // role flag gets an empty Message.
                    if (datos_Usuario.Bit_Admin_Gral)
                    {
                        rutaSitio = Url.Content("~/Home_AdminGral");
                    }
                    if (datos_Usuario.Bit_Admin_Col)
                    {
                        rutaSitio = Url.Content("~/Home_AdminCol");
                    }
                    if (datos_Usuario.Bit_Residente)
                    {
                        rutaSitio = Url.Content("~/Home_Residente");
                    }
                    if (datos_Usuario.Bit_Caseta)
                    {
                        rutaSitio = Url.Content("~/Home_Caseta");
                    }
                }
                return Json(new Response { IsSuccess = true, Message = rutaSitio, Id = 0, responseText = "" }, JsonRequestBehavior.AllowGet);
            }
            catch (Exception ex)
            {
                // Any exception, including a null Mensaje reaching .Length, sends the user back to
                // ~/Acceso with the exception text as responseText.
                return Json(new Response { IsSuccess = true, Message = Url.Content("~/Acceso"), Id = -1, responseText = ex.Message }, JsonRequestBehavior.AllowGet);
            }
        }

        /// <summary>
        /// Funcion para permitir que se carguen las imagenes que se van a usar en el estado
        /// </summary>
        /// <param name="file">Archivo de la imagen</param>
        /// <returns>bool True/False, string con el nombre del archivo</returns>
        [HttpPost]
        public ActionResult FileUpload(HttpPostedFileBase[] file)
        {
            // The folder comes from the Archivo_Imagen app setting, prefixed with ~ so that
            // Server.MapPath resolves it under the site root; the folder is created on first use.
            string storagePath = "~" + ConfigurationManager.AppSettings["Archivo_Imagen"].ToString();
            string savedFileName = "";

            try
            {
                // A null file array makes foreach throw, and the catch turns that into an error
                // Response; with several files each one is saved, but only the last name is
                // returned.
                foreach (HttpPostedFileBase f in file)
                {
                    string strPath = Server.MapPath(storagePath);
                    if (!Directory.Exists(strPath))
                    {
                        Directory.CreateDirectory(strPath);
                    }

                    // The name joins year, month, day, hour, minute, second and millisecond with
                    // no padding, so month 3 adds "3" rather than "03" and millisecond 5 adds "5".
                    savedFileName = "Residente_" +
                        DateTime.Now.Year.ToString() +
                        DateTime.Now.Month.ToString() +
                        DateTime.Now.Day.ToString() +
                        DateTime.Now.Hour.ToString() +
                        DateTime.Now.Minute.ToString() +
                        DateTime.Now.Second.ToString() +
                        DateTime.Now.Millisecond.ToString();

                    savedFileName += Path.GetExtension(f.FileName);
                    // The MIME type is looked up from the extension only; a non-image stops the
                    // loop and returns an error, while files saved in earlier passes stay on disk.
                    if (!MimeMapping.GetMimeMapping(savedFileName).StartsWith("image/", StringComparison.OrdinalIgnoreCase))
                    {
                        return Json(new Response { IsSuccess = false, Message = "El archivo no es una imagen", Id = -1 }, JsonRequestBehavior.AllowGet);
                    }
                    f.SaveAs(strPath + savedFileName);
                };
            }
            catch (Exception ex)
            {
                return Json(new Response { IsSuccess = false, Message = ex.Message, Id = -1 }, JsonRequestBehavior.AllowGet);
            }
            // Success uses an anonymous object with success and fileName instead of Response, so
            // the page must read those two properties.
            return Json(new { success = true, fileName = savedFileName });
        }


        /// <summary>
        /// Guarda la información del nuevo residente
        /// </summary>
        /// <returns>Indica si esta bien ó si existieron problemas</returns>
        [HttpPost]
        public ActionResult Primer_Ingreso(string cvenueva, string cvenuevaconfirm, string Nombre, string Ap_Paterno,
            string Ap_Materno, string eMail, string Telefono_Fijo, string Telefono_Celular, string Login_Usuario,
            string Clave_Usuario, string Bit_Renta, string Bit_Datos, string archivos_add)
        {
            // Only the exact text "1" sets a flag; null, "0" or any other value leaves it 0.
            int renta = 0;
            int datos = 0;
            if (Bit_Renta == "1") renta = 1;
            if (Bit_Datos == "1") datos = 1;

            // The session Acceso, stored at login by DatosGlobales, is passed to
            // Registra_1er_Ingreso together with the Residente built from the form fields.
            Acceso acceso = SessionHelper.DatosEntrada();
            Residente residente = new Residente();
            residente.Nombre = Nombre;
            residente.Ap_Materno = Ap_Materno;
            residente.Ap_Paterno = Ap_Paterno;
            residente.eMail = eMail;
            residente.Telefono_Fijo = Telefono_Fijo;
            residente.Telefono_Celular = Telefono_Celular;
            residente.Login_Usuario = Login_Usuario;
            residente.Clave_Usuario = Clave_Usuario;
            residente.Bit_Datos = datos;
            residente.Bit_Renta = renta;
            residente.Archivos_add = archivos_add;

            ResidenteBL dataAccess = new ResidenteBL();

            int id = 0;
            string msg = "No se pudo actualizar la información, intentelo más tarde";
            bool bit_resultado = false;
            try
            {
                // An exception returns its message with Id 0, while a false result returns the
                // default message with Id -1.
                bit_resultado = dataAccess.Registra_1er_Ingreso(acceso, residente);
            }
            catch (Exception ex)
            {
                return Json(new Response { IsSuccess = false, Message = ex.Message, Id = id }, JsonRequestBehavior.AllowGet);
            }
            if (bit_resultado)
            {
                msg = "Se ingreso la información";
            }
            else
            {
                return Json(new Response { IsSuccess = false, Message = msg, Id = -1, responseText = msg }, JsonRequestBehavior.AllowGet);
            }
            // Success still carries Id -1 and sends Message to ~/Acceso, because the new user has
            // to wait for authorization before signing in; responseText says so.
            return Json(new Response { IsSuccess = true, Message = Url.Content("~/Acceso"), Id = -1, responseText = "Se crea el usuario, espere a que se autorice." }, JsonRequestBehavior.AllowGet);
        }


        /// <summary>
        /// Función que determina si el correo del residente ah sido verificado
        /// </summary>
        /// <param name="Code">Codigo usuario a verificar</param>
        /// <returns></returns>
        public ActionResult VerificarCorreo(string Code)
        {
            try
            {
                CorreoBL dataAccess = new CorreoBL();
                // The code from the link is checked by CorreoBL: true goes to Verificar, while
                // false or any exception goes to NoVerificar.
                bool bit_resultado = dataAccess.Verificar_Correo_Usuario(Code);

                if (bit_resultado)
                    return RedirectToAction("Verificar", "Acceso");

                return RedirectToAction("NoVerificar", "Acceso");
            }
            catch
            {
                return RedirectToAction("NoVerificar", "Acceso");
            }
        }

        public ActionResult Verificar()
        {
            return View();
        }

        public ActionResult NoVerificar()
        {
            return View();
        }

        /// <summary>
        /// Valida que el usuario y la clave existan en la tabla cat_tiposusuarios
        /// </summary>
        /// <param name="usuario">Usuario o Email</param>
        /// <param name="clave">Clave del usuario</param>
        /// <returns>Indica si esta bien ó si existieron problemas</returns>
        [HttpPost]
        public ActionResult Index(string usuario, string clave)
        {
            AccesoBL dataAccess = new AccesoBL();
            Encriptar_DesEncriptar.CCryptorEngine ObjEncriptar = new Encriptar_DesEncriptar.CCryptorEngine();
            // Valida_Acceso receives the encrypted key, while the master check below is given the
            // key as typed.
            string encriptada = ObjEncriptar.Encriptar(clave);
            string rutaSitio = string.Empty;

            try
            {
                Acceso acceso = dataAccess.Valida_Acceso(usuario, encriptada);

                if (acceso.Mensaje.Length != 0)
                {
                    return Json(new Response { IsSuccess = true, Message = Url.Content("~/Acceso"), Id = -1, responseText = acceso.Mensaje }, JsonRequestBehavior.AllowGet);
                }

                // Together these two checks refuse any non-master user whose Bit_Autorizado is
                // false, whatever Bit_Activo is; master users skip both and are checked below.
                if (!acceso.Bit_Activo && !acceso.Bit_Autorizado && !acceso.Bit_Usuario_Maestro)
                {
                    return Json(new Response { IsSuccess = true, Message = Url.Content("~/Acceso"), Id = -1, responseText = "El usuario no esta autorizado para entrar" }, JsonRequestBehavior.AllowGet);
                }

                if (acceso.Bit_Activo && !acceso.Bit_Autorizado && !acceso.Bit_Usuario_Maestro)
                {
                    return Json(new Response { IsSuccess = true, Message = Url.Content("~/Acceso"), Id = -1, responseText = "El usuario no esta autorizado para entrar" }, JsonRequestBehavior.AllowGet);
                }

                //Si es maestro
                if (acceso.Bit_Usuario_Maestro)
                {
                    // Same master branch as Acceso_Vigilante: check again, require Existe and
                    // Bit_Activo, refuse when Bit_CambioClave is set, then store the Acceso and
                    // send the user to Primer_Ingreso.
                    acceso = dataAccess.Valida_Acceso_Maestro(usuario, clave);

                    if (!acceso.Existe)
                    {
                        return Json(new Response { IsSuccess = true, Message = Url.Content("~/Acceso"), Id = -1, responseText = "El usuario maestro o no existe o la clave es incorrecta" }, JsonRequestBehavior.AllowGet);
                    }
                    if (!acceso.Bit_Activo)
                    {
                        return Json(new Response { IsSuccess = true, Message = Url.Content("~/Acceso"), Id = -1, responseText = "El usuario maestro no esta activo" }, JsonRequestBehavior.AllowGet);
                    }
                    if (acceso.Bit_CambioClave)
                    {
                        return Json(new Response { IsSuccess = true, Message = Url.Content("~/Acceso"), Id = -1, responseText = "El usuario maestro ya realizo su proceso de 1er acceso, favor de usar el usuario y contraseña que generaron." }, JsonRequestBehavior.AllowGet);
                    }

                    SessionHelper.DatosGlobales(acceso);
                    rutaSitio = Url.Content("~/Acceso/Primer_Ingreso");
                }
                else
                {
                    if (!acceso.Bit_Admin_Gral && !acceso.Bit_Admin_Col && !acceso.Bit_Caseta)
                    {
                        if (!acceso.Bit_Activo)
                        {
                            if (!acceso.Bit_Autorizado && !acceso.Bit_Rechazado)
                            {
                                return Json(new Response { IsSuccess = true, Message = Url.Content("~/Acceso"), Id = -1, responseText = "El usuario no esta activo porque tiene pendiente el proceso de autorización / rechazo" }, JsonRequestBehavior.AllowGet);
                            }
                        }
                    }

                    // Same session setup and role routing as Acceso_Vigilante: the reloaded record
                    // fills the session, and the last true role flag decides rutaSitio.
                    Acceso datos_Usuario = dataAccess.Datos_Usuario(acceso);
                    string cadUsuario = string.Format("{0}|{1}|{2}|{3}|{4}|{5}|{6}|{7}",
                        "1", datos_Usuario.Usuario, datos_Usuario.Clave, "1", "WEB", Convert.ToString(datos_Usuario.Id_Num_cnxSesion), "DatosUsuario_pUP", datos_Usuario.Id_Usuario);
                    SessionHelper.AddUserToSession(cadUsuario, false);
                    SessionHelper.DatosGlobales(datos_Usuario);

                    if (datos_Usuario.Bit_Admin_Gral)
                    {
                        rutaSitio = Url.Content("~/Home_AdminGral");
                    }
                    if (datos_Usuario.Bit_Admin_Col)
                    {
                        rutaSitio = Url.Content("~/Home_AdminCol");
                    }
                    if (datos_Usuario.Bit_Residente)
                    {
                        rutaSitio = Url.Content("~/Home_Residente");
                    }
                    if (datos_Usuario.Bit_Caseta)
                    {
                        rutaSitio = Url.Content("~/Home_Caseta");
                    }

                }
                return Json(new Response { IsSuccess = true, Message = rutaSitio, Id = 0, responseText = "" }, JsonRequestBehavior.AllowGet);
            }
            catch (Exception ex)
            {
                // Errors reuse the login-page redirect with the exception text, so the page shows
                // them like any other rejection.
                return Json(new Response { IsSuccess = true, Message = Url.Content("~/Acceso"), Id = -1, responseText = ex.Message }, JsonRequestBehavior.AllowGet);
            }
        }
    }
}
