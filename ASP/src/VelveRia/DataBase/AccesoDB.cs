/*
 * Builds a UsuarioRequest for each user operation, posts it through Enviar to the address in the
 * Direccion_wa setting, and turns the DataSet reply either into an Acceso (Leer) or into a
 * 1-means-success flag. Every request carries an EntradaRequest from Entrada, holding the caller's
 * user, key, session number and the name of the calling method. The login methods pass session 0,
 * while the later calls take the session number from an Acceso that Leer returned. API failures
 * reach callers as exceptions thrown by Enviar.
 */
using System;
using System.Configuration;
using System.Data;
using velveRia.Models;
using velveRia.Models.Request;
using Newtonsoft.Json;

namespace velveRia.DataBase
{
    /// <summary>
    /// Acceso de usuarios por la API (api/Usuario/Usuario_pUP): validacion, datos y sesion, cambio de clave, salida.
    /// Las claves viajan encriptadas.
    /// </summary>
    public class AccesoDB
    {
        /// <summary>
        /// pContraseña is sent exactly as given, both in the envelope and in Clave_Usuario; session
        /// 0 is used because no session exists yet.
        /// </summary>
        public Acceso Valida_Usuario(string pUsuario, string pContraseña)
        {
            UsuarioRequest oUsuarioRequest = new UsuarioRequest();
            oUsuarioRequest.oEntrada = Entrada(pUsuario, pContraseña, 0, "AccesoDB.Valida_Usuario");
            oUsuarioRequest.Cve_Operacion = "V";
            oUsuarioRequest.Login_Usuario = pUsuario;
            oUsuarioRequest.Clave_Usuario = pContraseña;

            Acceso acceso = Leer(Enviar("api/Usuario/Usuario_pUP", oUsuarioRequest));
            // Only an empty reply sets this message; a found user comes back with an empty Mensaje
            // even when inactive, unauthorized or rejected, so callers must still check the Bit_
            // flags.
            if (!acceso.Existe)
                acceso.Mensaje = "El usuario o la clave son incorrectos";
            return acceso;
        }

        /// <summary>
        /// Recibe la clave sin encriptar; abre la sesion del usuario maestro.
        /// </summary>
        public Acceso Valida_Usuario_Maestro(string pUsuario, string pContraseña)
        {
            Encriptar_DesEncriptar.CCryptorEngine oCrypto = new Encriptar_DesEncriptar.CCryptorEngine();
            // The encrypted form, not the plain key, is what goes into both the envelope and
            // Clave_Usuario.
            string vClave = oCrypto.Encriptar(pContraseña);

            UsuarioRequest oUsuarioRequest = new UsuarioRequest();
            oUsuarioRequest.oEntrada = Entrada(pUsuario, vClave, 0, "AccesoDB.Valida_Usuario_Maestro");
            oUsuarioRequest.Cve_Operacion = "VM";
            oUsuarioRequest.Login_Usuario = pUsuario;
            oUsuarioRequest.Clave_Usuario = vClave;

            return Leer(Enviar("api/Usuario/Usuario_pUP", oUsuarioRequest));
        }

        /// <summary>
        /// Datos completos del usuario ya validado; abre su sesion.
        /// </summary>
        public Acceso Datos_Usuario(Acceso entrada)
        {
            UsuarioRequest oUsuarioRequest = new UsuarioRequest();
            oUsuarioRequest.oEntrada = Entrada(entrada.Usuario, entrada.Clave, entrada.Id_Num_cnxSesion, "AccesoDB.Datos_Usuario");
            oUsuarioRequest.Cve_Operacion = "DU";
            oUsuarioRequest.Id_Usuario = entrada.Id_Usuario;

            return Leer(Enviar("api/Usuario/Usuario_pUP", oUsuarioRequest));
        }

        public Acceso Datos_Usuario_x_Sesion(UsuarioRequest pentrada)
        {
            // The caller's request is reused as it is, with only its operation code overwritten,
            // so the caller must already have filled oEntrada and the other fields.
            pentrada.Cve_Operacion = "DS";
            return Leer(Enviar("api/Usuario/Usuario_pUP", pentrada));
        }

        /// <summary>
        /// pContraseña es la clave nueva ya encriptada.
        /// </summary>
        public bool Cambio_Clave(Acceso entrada, string pContraseña)
        {
            UsuarioRequest oUsuarioRequest = new UsuarioRequest();
            oUsuarioRequest.oEntrada = Entrada(entrada.Usuario, entrada.Clave, entrada.Id_Num_cnxSesion, "AccesoDB.Cambio_Clave");
            oUsuarioRequest.Cve_Operacion = "CC";
            oUsuarioRequest.Id_Usuario = entrada.Id_Usuario;
            oUsuarioRequest.Clave_Usuario = pContraseña;

            DataSet dtSet = Enviar("api/Usuario/Usuario_pUP", oUsuarioRequest);
            // The first cell of the first table holds the outcome: exactly 1 gives true and any
            // other number gives false, while an empty table throws instead of giving false.
            return Convert.ToInt32(dtSet.Tables[0].Rows[0][0]) == 1;
        }

        /// <summary>
        /// Cierra la sesion del usuario en la API.
        /// </summary>
        public bool Salida(Acceso entrada)
        {
            UsuarioRequest oUsuarioRequest = new UsuarioRequest();
            oUsuarioRequest.oEntrada = Entrada(entrada.Usuario, entrada.Clave, entrada.Id_Num_cnxSesion, "AccesoDB.Salida");
            oUsuarioRequest.Cve_Operacion = "S";
            oUsuarioRequest.Id_Usuario = entrada.Id_Usuario;

            DataSet dtSet = Enviar("api/Usuario/Usuario_pUP", oUsuarioRequest);
            return Convert.ToInt32(dtSet.Tables[0].Rows[0][0]) == 1;
        }

        internal static EntradaRequest Entrada(string pUsuario, string pClave, int pSesion, string pPantalla)
        {
            EntradaRequest oEntradaRequest = new EntradaRequest();
            // Id_Ambiente, Aplicacion and Equipo are the same fixed values on every request.
            oEntradaRequest.Id_Ambiente = 1;
            oEntradaRequest.Usuario = pUsuario;
            oEntradaRequest.Clave = pClave;
            oEntradaRequest.Aplicacion = 1;
            oEntradaRequest.Equipo = "WEB";
            oEntradaRequest.Sesion = pSesion;
            oEntradaRequest.Pantalla = pPantalla;
            return oEntradaRequest;
        }

        /// <summary>
        /// Envia la peticion a la API (Direccion_wa) y regresa su DataSet; un error de la API llega como excepcion.
        /// </summary>
        internal static DataSet Enviar(string pApi, UsuarioRequest oUsuarioRequest)
        {
            Clases.RequestWebApi oRequestWA = new Clases.RequestWebApi();
            // A missing Direccion_wa key gives null here and ToString then throws; pApi is
            // appended with no separator, so the setting must end with a slash.
            var url = ConfigurationManager.AppSettings["Direccion_wa"].ToString();

            Clases.Reply olReply = oRequestWA.Send<UsuarioRequest>(url + pApi, oUsuarioRequest, "POST");

            // A result of 0 marks a failed reply, and its message becomes the exception text.
            if (olReply.result == 0)
            {
                throw new Exception(olReply.message);
            }

            var results = olReply.data.ToString();

            // Any reply that contains the text ERROR anywhere, even inside a data value, is
            // treated as a failure.
            if (results.Contains("ERROR"))
            {
                throw new Exception(results);
            }

            // The text must be in Newtonsoft's DataSet form: an object of named tables, each one
            // an array of row objects.
            return JsonConvert.DeserializeObject<DataSet>(results);
        }

        private static Acceso Leer(DataSet dtSet)
        {
            Acceso acceso = new Acceso { Mensaje = "" };
            // No table or no row means the user was not found, which gives an Acceso with Existe
            // false and an empty Mensaje.
            if (dtSet.Tables.Count == 0 || dtSet.Tables[0].Rows.Count == 0)
                return acceso;

            DataRow row = dtSet.Tables[0].Rows[0];
            acceso.Existe = true;
            // Every column must be present and convertible: a missing column throws
            // ArgumentException, and DBNull in a number or flag column throws from Convert.
            acceso.Id_Usuario = Convert.ToInt32(row["Id_Usuario"]);
            acceso.Usuario = row["Usuario"].ToString();
            acceso.Clave = row["Clave"].ToString();
            acceso.Id_Num_cnxSesion = Convert.ToInt32(row["Id_Num_cnxSesion"]);
            acceso.Id_Residencia = Convert.ToInt32(row["Id_Residencia"]);
            acceso.Desc_Residencia = row["Desc_Residencia"].ToString();
            acceso.Codigo_Residencia = Convert.ToInt32(row["Codigo_Residencia"]);
            acceso.Bit_Activo = Convert.ToBoolean(row["Bit_Activo"]);
            acceso.Bit_Autorizado = Convert.ToBoolean(row["Bit_Autorizado"]);
            acceso.Bit_Rechazado = Convert.ToBoolean(row["Bit_Rechazado"]);
            acceso.Bit_CambioClave = Convert.ToBoolean(row["Bit_CambioClave"]);
            acceso.Bit_Usuario_Maestro = Convert.ToBoolean(row["Bit_Usuario_Maestro"]);
            acceso.Bit_Admin_Gral = Convert.ToBoolean(row["Bit_Admin_Gral"]);
            acceso.Bit_Admin_Col = Convert.ToBoolean(row["Bit_Admin_Col"]);
            acceso.Bit_Residente = Convert.ToBoolean(row["Bit_Residente"]);
            acceso.Bit_Caseta = Convert.ToBoolean(row["Bit_Caseta"]);
            return acceso;
        }
    }
}
