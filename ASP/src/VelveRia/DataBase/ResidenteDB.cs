/*
 * Turns requests from the resident screens into calls to a single Web API action,
 * api/Residente/Residente_pUP, and turns the replies back into Residente models or a success flag.
 * Every method fills an EntradaRequest with the caller's credentials and session from Acceso. It
 * wraps that in a ResidenteRequest whose Cve_Operacion picks the action, blanks or zeroes the
 * fields that action does not use, and POSTs it through RequestWebApi. A reply must pass two
 * checks, a zero result and an ERROR marker in the payload, and failing either throws; read
 * operations then parse the payload as a DataSet whose first table holds residents and, for full
 * reads, whose second table holds their file paths. Registrar and Actualizar first resolve the
 * residence description to an id through ComboDB, and Actualizar reads the stored password back
 * through Consulta_Residente when none was typed.
 */
using System;
using System.Collections.Generic;
using System.Configuration;
using System.Data;
using velveRia.Models;
using Newtonsoft.Json;
using System.Linq;


namespace velveRia.DataBase
{
    /// <summary>
    /// It has no fields, and each method builds its own request and reply objects, so one instance
    /// may serve any number of calls in any order.
    /// </summary>
    public class ResidenteDB
    {
        /// <summary>
        /// Asks the API with operation LPAC for a single number and returns it. Apart from the user
        /// and the envelope, every request field is blank or zero.
        /// </summary>
        public int Cantidad_Pendientes(Acceso entrada)
        {
            Clases.RequestWebApi oRequestWA = new Clases.RequestWebApi();
            Clases.Reply olReply = new Clases.Reply();
            Models.Request.EntradaRequest oEntradaRequest = new Models.Request.EntradaRequest();

            Models.Request.ResidenteRequest oResidenteRequest = new Models.Request.ResidenteRequest();

            try
            {
                // The configured base address is joined to the route with no separator, so it must
                // end with a slash. If the key is absent the indexer yields null and ToString
                // throws, which the catch below rewraps.
                var url = ConfigurationManager.AppSettings["Direccion_wa"].ToString();

                // Envelope sent with every call in this class: environment and application are
                // fixed at 1 and the device at WEB, while user, password and session come from the
                // caller's Acceso. Pantalla is a screen label that nothing in this class reads
                // back.
                oEntradaRequest.Id_Ambiente = 1;
                oEntradaRequest.Usuario = entrada.Usuario;
                oEntradaRequest.Clave = entrada.Clave;
                oEntradaRequest.Aplicacion = 1;
                oEntradaRequest.Equipo = "WEB";
                oEntradaRequest.Sesion = entrada.Id_Num_cnxSesion;
                oEntradaRequest.Pantalla = "ResidenteDB.Listar_Pendientes";

                oResidenteRequest.oEntrada = oEntradaRequest;
                oResidenteRequest.Id_Usuario = entrada.Id_Usuario;
                oResidenteRequest.Cve_Operacion = "LPAC";
                oResidenteRequest.Desc_Residencia = "";
                oResidenteRequest.Codigo_Residencia = "";
                oResidenteRequest.Id_Residencia = 0;
                oResidenteRequest.Id_Residente = 0;
                oResidenteRequest.Login_Usuario = "";
                oResidenteRequest.Clave_Usuario = "";
                oResidenteRequest.Nombre = "";
                oResidenteRequest.Ap_Paterno = "";
                oResidenteRequest.Ap_Materno = "";
                oResidenteRequest.eMail = "";
                oResidenteRequest.Telefono_Fijo = "";
                oResidenteRequest.Telefono_Celular = "";
                oResidenteRequest.Archivos_IMG = "";
                oResidenteRequest.Bit_Renta = 0;
                oResidenteRequest.Bit_Datos = 0;

                // Send returns the Reply itself rather than a task, so the method waits here for
                // the answer; the same route serves every operation in this class, and only
                // Cve_Operacion tells them apart.
                olReply = oRequestWA.Send<Models.Request.ResidenteRequest>(url + "api/Residente/Residente_pUP", oResidenteRequest, "POST"); // GET/POST

                // A result of 0 marks a failed call and its message becomes the exception text;
                // any other value is taken as success.
                if (olReply.result == 0)
                {
                    throw new Exception(olReply.message);
                }

                // data holds the raw JSON text of the payload; if it is null, ToString throws and
                // the catch rewraps that.
                var results = olReply.data.ToString();

                // A case-sensitive substring test over the whole payload, so an error text
                // returned inside an otherwise successful reply also throws, and so does any
                // occurrence of the uppercase text ERROR inside a returned field value.
                if (results.Contains("ERROR"))
                {
                    throw new Exception(results);
                }

                // Json.NET reads the payload as an object whose properties are named tables, each
                // an array of row objects; Tables are then indexed in the order they appear.
                DataSet dtSet = JsonConvert.DeserializeObject<DataSet>(results);

                // Reads the first cell of the first row of the first table. If that table has no
                // rows, the index throws, and a value that is not a number makes Convert.ToInt32
                // throw; the catch rewraps both.
                int resultado = Convert.ToInt32(dtSet.Tables[0].Rows[0][0]);

                return resultado;
            }
            catch (Exception ex)
            {
                // Every failure leaves as a base Exception carrying only the original message, so
                // callers can match on the text but not on the original exception type or stack.
                throw new Exception(ex.Message);
            }
        }


        /// <summary>
        /// Lists all residents visible to the user with operation L, one Residente per row of the
        /// first table, and attaches each resident's file paths from the second table.
        /// Clave_Usuario is left empty on every item, and Actualizar treats an empty password as
        /// keeping the stored one.
        /// </summary>
        public List<Residente> Listar(Acceso entrada)
        {
            List<Residente> lista = new List<Residente>();
            Clases.RequestWebApi oRequestWA = new Clases.RequestWebApi();
            Clases.Reply olReply = new Clases.Reply();
            Models.Request.EntradaRequest oEntradaRequest = new Models.Request.EntradaRequest();

            Models.Request.ResidenteRequest oResidenteRequest = new Models.Request.ResidenteRequest();

            try
            {
                var url = ConfigurationManager.AppSettings["Direccion_wa"].ToString();

                oEntradaRequest.Id_Ambiente = 1;
                oEntradaRequest.Usuario = entrada.Usuario;
                oEntradaRequest.Clave = entrada.Clave;
                oEntradaRequest.Aplicacion = 1;
                oEntradaRequest.Equipo = "WEB";
                oEntradaRequest.Sesion = entrada.Id_Num_cnxSesion;
                oEntradaRequest.Pantalla = "ResidenteDB.Listar";

                oResidenteRequest.oEntrada = oEntradaRequest;
                oResidenteRequest.Id_Usuario = entrada.Id_Usuario;
                oResidenteRequest.Cve_Operacion = "L";
                oResidenteRequest.Desc_Residencia = "";
                oResidenteRequest.Codigo_Residencia = "";
                oResidenteRequest.Id_Residencia = 0;
                oResidenteRequest.Id_Residente = 0;
                oResidenteRequest.Login_Usuario = "";
                oResidenteRequest.Clave_Usuario = "";
                oResidenteRequest.Nombre = "";
                oResidenteRequest.Ap_Paterno = "";
                oResidenteRequest.Ap_Materno = "";
                oResidenteRequest.eMail = "";
                oResidenteRequest.Telefono_Fijo = "";
                oResidenteRequest.Telefono_Celular = "";
                oResidenteRequest.Archivos_IMG = "";
                oResidenteRequest.Bit_Renta = 0;
                oResidenteRequest.Bit_Datos = 0;

                olReply = oRequestWA.Send<Models.Request.ResidenteRequest>(url + "api/Residente/Residente_pUP", oResidenteRequest, "POST"); // GET/POST

                if (olReply.result == 0)
                {
                    throw new Exception(olReply.message);
                }

                var results = olReply.data.ToString();

                if (results.Contains("ERROR"))
                {
                    throw new Exception(results);
                }

                DataSet dtSet = JsonConvert.DeserializeObject<DataSet>(results);

                // For each resident row the whole second table is scanned, so the work grows as
                // residents times files.
                foreach (DataRow row in dtSet.Tables[0].Rows)
                {
                    int idRes = Convert.ToInt32(row["Id_Residente"]);
                    // Paths are appended with a leading bar: files a.jpg and b.jpg give
                    // |a.jpg|b.jpg, and no files give an empty string, so splitting on the bar
                    // yields an empty first element.
                    string resArchivo = string.Empty;

                    // Tables[1] must exist even when no resident has files; if the payload carries
                    // only one table, this index throws and the whole listing fails.
                    foreach (DataRow r in dtSet.Tables[1].Rows)
                    {
                        if (idRes == Convert.ToInt32(r["Id_Residente"]))
                        {
                            resArchivo = resArchivo + "|" + r["Ruta_Archivo"].ToString();
                        }
                    }

                    // The residence description fills both the add and the edit combo values, and
                    // the joined paths fill both file fields, so either form starts from the same
                    // data. A Bit_Renta or Bit_Datos value that is not a number makes
                    // Convert.ToInt32 throw.
                    Residente resi = new Residente()
                    {
                        Id_Residente = Convert.ToInt32(row["Id_Residente"]),
                        Nombre = row["Nombre"].ToString(),
                        Ap_Paterno = row["Ap_Paterno"].ToString(),
                        Ap_Materno = row["Ap_Materno"].ToString(),
                        eMail = row["eMail"].ToString(),
                        Telefono_Fijo = row["Telefono_Fijo"].ToString(),
                        Telefono_Celular = row["Telefono_Celular"].ToString(),
                        cbResidenciaadd = row["Desc_Residencia"].ToString(),
                        cbResidenciamod = row["Desc_Residencia"].ToString(),
                        Archivos_add = resArchivo,
                        Archivos_mod = resArchivo,
                        Bit_Renta = Convert.ToInt32(row["Bit_Renta"]),
                        Bit_Datos = Convert.ToInt32(row["Bit_Datos"]),
                        Login_Usuario = row["Login_Usuario"].ToString(),
                        Clave_Usuario = string.Empty
                    };

                    lista.Add(resi);
                }
                

                // An empty first table yields an empty list rather than an exception.
                return lista;
            }
            catch (Exception ex)
            {
                throw new Exception(ex.Message);
            }
        }

        /// <summary>
        /// Lists with operation LPA and reads only the first table. Unlike Listar, it fills
        /// Id_Residencia and Desc_Residencia directly and sets no files, combo values, flags, login
        /// or password, so those keep the model's defaults.
        /// </summary>
        public List<Residente> Listar_Pendientes(Acceso entrada)
        {
            List<Residente> lista = new List<Residente>();
            Clases.RequestWebApi oRequestWA = new Clases.RequestWebApi();
            Clases.Reply olReply = new Clases.Reply();
            Models.Request.EntradaRequest oEntradaRequest = new Models.Request.EntradaRequest();

            Models.Request.ResidenteRequest oResidenteRequest = new Models.Request.ResidenteRequest();

            try
            {
                var url = ConfigurationManager.AppSettings["Direccion_wa"].ToString();

                oEntradaRequest.Id_Ambiente = 1;
                oEntradaRequest.Usuario = entrada.Usuario;
                oEntradaRequest.Clave = entrada.Clave;
                oEntradaRequest.Aplicacion = 1;
                oEntradaRequest.Equipo = "WEB";
                oEntradaRequest.Sesion = entrada.Id_Num_cnxSesion;
                oEntradaRequest.Pantalla = "ResidenteDB.Listar_Pendientes";

                oResidenteRequest.oEntrada = oEntradaRequest;
                oResidenteRequest.Id_Usuario = entrada.Id_Usuario;
                oResidenteRequest.Cve_Operacion = "LPA";
                oResidenteRequest.Desc_Residencia = "";
                oResidenteRequest.Codigo_Residencia = "";
                oResidenteRequest.Id_Residencia = 0;
                oResidenteRequest.Id_Residente = 0;
                oResidenteRequest.Login_Usuario = "";
                oResidenteRequest.Clave_Usuario = "";
                oResidenteRequest.Nombre = "";
                oResidenteRequest.Ap_Paterno = "";
                oResidenteRequest.Ap_Materno = "";
                oResidenteRequest.eMail = "";
                oResidenteRequest.Telefono_Fijo = "";
                oResidenteRequest.Telefono_Celular = "";
                oResidenteRequest.Archivos_IMG = "";
                oResidenteRequest.Bit_Renta = 0;
                oResidenteRequest.Bit_Datos = 0;

                olReply = oRequestWA.Send<Models.Request.ResidenteRequest>(url + "api/Residente/Residente_pUP", oResidenteRequest, "POST"); // GET/POST

                if (olReply.result == 0)
                {
                    throw new Exception(olReply.message);
                }

                var results = olReply.data.ToString();

                if (results.Contains("ERROR"))
                {
                    throw new Exception(results);
                }

                DataSet dtSet = JsonConvert.DeserializeObject<DataSet>(results);

                // Every column named below must be present in each row; a missing one makes the
                // row indexer throw, and the catch rewraps it.
                foreach (DataRow row in dtSet.Tables[0].Rows)
                {
                    Residente resi = new Residente()
                    {
                        Id_Residencia = Convert.ToInt32(row["Id_Residencia"]),
                        Desc_Residencia = row["Desc_Residencia"].ToString(),
                        Id_Residente = Convert.ToInt32(row["Id_Residente"]),
                        Nombre = row["Nombre"].ToString(),
                        Ap_Paterno = row["Ap_Paterno"].ToString(),
                        Ap_Materno = row["Ap_Materno"].ToString(),
                        eMail = row["eMail"].ToString(),
                        Telefono_Fijo = row["Telefono_Fijo"].ToString(),
                        Telefono_Celular = row["Telefono_Celular"].ToString()
                    };

                    lista.Add(resi);
                }

                return lista;
            }
            catch (Exception ex)
            {
                throw new Exception(ex.Message);
            }
        }

        /// <summary>
        /// Loads one resident by id through Consulta_Residente and maps it the same way as Listar,
        /// with the file paths joined by a leading bar. It still returns a list: empty if the API
        /// sends no row, and one entry per row if it sends several.
        /// </summary>
        public List<Residente> Dato_Residente(Acceso entrada, int pId)
        {
            List<Residente> lista = new List<Residente>();
            try
            {
                DataSet dtSet = Consulta_Residente(entrada, pId);

                foreach (DataRow row in dtSet.Tables[0].Rows)
                {
                    int idRes = Convert.ToInt32(row["Id_Residente"]);
                    string resArchivo = string.Empty;

                    foreach (DataRow r in dtSet.Tables[1].Rows)
                    {
                        if (idRes == Convert.ToInt32(r["Id_Residente"]))
                        {
                            resArchivo = resArchivo + "|" + r["Ruta_Archivo"].ToString();
                        }
                    }

                    // Id_Residente_mod carries the id into the edit form, and Actualizar sends
                    // that field as the target, so an update goes to this same resident.
                    Residente resi = new Residente()
                    {
                        Id_Residente = Convert.ToInt32(row["Id_Residente"]),
                        Id_Residente_mod = Convert.ToInt32(row["Id_Residente"]),
                        Nombre = row["Nombre"].ToString(),
                        Ap_Paterno = row["Ap_Paterno"].ToString(),
                        Ap_Materno = row["Ap_Materno"].ToString(),
                        eMail = row["eMail"].ToString(),
                        Telefono_Fijo = row["Telefono_Fijo"].ToString(),
                        Telefono_Celular = row["Telefono_Celular"].ToString(),
                        cbResidenciaadd = row["Desc_Residencia"].ToString(),
                        cbResidenciamod = row["Desc_Residencia"].ToString(),
                        Archivos_add = resArchivo,
                        Archivos_mod = resArchivo,
                        Bit_Renta = Convert.ToInt32(row["Bit_Renta"]),
                        Bit_Datos = Convert.ToInt32(row["Bit_Datos"]),
                        Login_Usuario = row["Login_Usuario"].ToString(),
                        Clave_Usuario = string.Empty
                    };

                    lista.Add(resi);
                }

                return lista;
            }
            catch (Exception ex)
            {
                throw new Exception(ex.Message);
            }
        }

        /// <summary>
        /// Maps a residence description to its id by loading the full residence list from ComboDB
        /// on every call and taking the first entry whose DescCombo equals the text exactly, case
        /// included. When nothing matches it returns 0, and that 0 is then sent as Id_Residencia.
        /// </summary>
        private int GetIdResidencia(Acceso entrada,string Desc_Residencia)
        {
            var comboDB = new ComboDB();

            var lista = comboDB.Listar_Residencia(entrada);

            var oFilter = lista.Find(x => x.DescCombo == Desc_Residencia);

            if (oFilter != null)
            {
                return Convert.ToInt32(oFilter.IdCombo);
            }
            else
                return 0;
        }

        /// <summary>
        /// The API's read of one resident (operation LP): his row, then his files.
        /// </summary>
        private DataSet Consulta_Residente(Acceso entrada, int pId)
        {
            Clases.RequestWebApi oRequestWA = new Clases.RequestWebApi();
            Clases.Reply olReply = new Clases.Reply();
            Models.Request.EntradaRequest oEntradaRequest = new Models.Request.EntradaRequest();

            Models.Request.ResidenteRequest oResidenteRequest = new Models.Request.ResidenteRequest();

            // This method has no try block, so its failures pass up to Dato_Residente or, through
            // GetClaveResidente, to Actualizar, whose catch blocks rewrap them.
            var url = ConfigurationManager.AppSettings["Direccion_wa"].ToString();

            oEntradaRequest.Id_Ambiente = 1;
            oEntradaRequest.Usuario = entrada.Usuario;
            oEntradaRequest.Clave = entrada.Clave;
            oEntradaRequest.Aplicacion = 1;
            oEntradaRequest.Equipo = "WEB";
            oEntradaRequest.Sesion = entrada.Id_Num_cnxSesion;
            oEntradaRequest.Pantalla = "ResidenteDB.Dato_Residente";

            oResidenteRequest.oEntrada = oEntradaRequest;
            oResidenteRequest.Id_Usuario = entrada.Id_Usuario;
            oResidenteRequest.Cve_Operacion = "LP";
            oResidenteRequest.Desc_Residencia = "";
            oResidenteRequest.Codigo_Residencia = "";
            oResidenteRequest.Id_Residencia = 0;
            // Only the target id and the envelope matter for this read; every other field is blank
            // or zero.
            oResidenteRequest.Id_Residente = pId;
            oResidenteRequest.Login_Usuario = "";
            oResidenteRequest.Clave_Usuario = "";
            oResidenteRequest.Nombre = "";
            oResidenteRequest.Ap_Paterno = "";
            oResidenteRequest.Ap_Materno = "";
            oResidenteRequest.eMail = "";
            oResidenteRequest.Telefono_Fijo = "";
            oResidenteRequest.Telefono_Celular = "";
            oResidenteRequest.Archivos_IMG = "";
            oResidenteRequest.Bit_Renta = 0;
            oResidenteRequest.Bit_Datos = 0;

            olReply = oRequestWA.Send<Models.Request.ResidenteRequest>(url + "api/Residente/Residente_pUP", oResidenteRequest, "POST"); // GET/POST

            if (olReply.result == 0)
            {
                throw new Exception(olReply.message);
            }

            var results = olReply.data.ToString();

            if (results.Contains("ERROR"))
            {
                throw new Exception(results);
            }

            // The DataSet is returned unmapped so that Dato_Residente can map every column while
            // GetClaveResidente picks out only the stored password.
            return JsonConvert.DeserializeObject<DataSet>(results);
        }

        /// <summary>
        /// Returns the Clave_Usuario column of the first resident row exactly as the API holds it,
        /// without decrypting, or an empty string when no row comes back. Actualizar sends this
        /// value back unchanged when the password field was left blank.
        /// </summary>
        private string GetClaveResidente(Acceso entrada, int pId)
        {
            DataSet dtSet = Consulta_Residente(entrada, pId);

            return dtSet.Tables[0].Rows.Count > 0 ? dtSet.Tables[0].Rows[0]["Clave_Usuario"].ToString() : string.Empty;
        }

        /// <summary>
        /// Registers a resident with operation PI, taking the residence from the caller's Acceso
        /// (description, code and id) rather than from a combo lookup. Unlike Registrar it copies
        /// Bit_Renta and Bit_Datos as the integers already on the model. It returns true on success
        /// and otherwise throws, never returning false.
        /// </summary>
        public bool Registra_1er_Ingreso(Acceso entrada, Residente residente)
        {
            Clases.RequestWebApi oRequestWA = new Clases.RequestWebApi();
            Clases.Reply olReply = new Clases.Reply();

            Models.Request.EntradaRequest oEntradaRequest = new Models.Request.EntradaRequest();

            Models.Request.ResidenteRequest oResidenteRequest = new Models.Request.ResidenteRequest();
            Encriptar_DesEncriptar.CCryptorEngine oCrypto = new Encriptar_DesEncriptar.CCryptorEngine();

            try
            {
                var vArchivos_add = string.Empty;

                // A null file list is sent as an empty string; any other value is passed on as
                // given.
                if (residente.Archivos_add != null)
                    vArchivos_add = residente.Archivos_add;

                // The typed password is encrypted with CCryptorEngine before the request is built,
                // so the request never carries the plain text.
                var vClave = oCrypto.Encriptar(residente.Clave_Usuario);

                var url = ConfigurationManager.AppSettings["Direccion_wa"].ToString();

                oEntradaRequest.Id_Ambiente = 1;
                oEntradaRequest.Usuario = entrada.Usuario;
                oEntradaRequest.Clave = entrada.Clave;
                oEntradaRequest.Aplicacion = 1;
                oEntradaRequest.Equipo = "WEB";
                oEntradaRequest.Sesion = entrada.Id_Num_cnxSesion;
                oEntradaRequest.Pantalla = "ResidenteDB.Registrar";

                oResidenteRequest.oEntrada = oEntradaRequest;
                oResidenteRequest.Id_Usuario = entrada.Id_Usuario;
                oResidenteRequest.Cve_Operacion = "PI";
                oResidenteRequest.Desc_Residencia = entrada.Desc_Residencia;
                // Codigo_Residencia is turned into text because the request field is a string, as
                // its blank value in the other operations shows.
                oResidenteRequest.Codigo_Residencia = entrada.Codigo_Residencia.ToString();
                oResidenteRequest.Id_Residencia = entrada.Id_Residencia;
                oResidenteRequest.Id_Residente = 0;
                oResidenteRequest.Login_Usuario = residente.Login_Usuario;
                oResidenteRequest.Clave_Usuario = vClave;
                oResidenteRequest.Nombre = residente.Nombre;
                oResidenteRequest.Ap_Paterno = residente.Ap_Paterno;
                oResidenteRequest.Ap_Materno = residente.Ap_Materno;
                oResidenteRequest.eMail = residente.eMail;
                oResidenteRequest.Telefono_Fijo = residente.Telefono_Fijo;
                oResidenteRequest.Telefono_Celular = residente.Telefono_Celular;
                oResidenteRequest.Archivos_IMG = vArchivos_add;
                oResidenteRequest.Bit_Renta = residente.Bit_Renta;
                oResidenteRequest.Bit_Datos = residente.Bit_Datos;

                olReply = oRequestWA.Send<Models.Request.ResidenteRequest>(url + "api/Residente/Residente_pUP", oResidenteRequest, "POST"); // GET/POST

                if (olReply.result == 0)
                {
                    throw new Exception(olReply.message);
                }

                var results = olReply.data.ToString();

                if (results.Contains("ERROR"))
                {
                    throw new Exception(results);
                }

                // Reaching this line means both reply checks passed; the payload itself is not
                // parsed.
                return true;
            }
            catch (Exception ex)
            {
                throw new Exception(ex.Message);
            }
        }

        /// <summary>
        /// Registers a resident from the add form with operation I. The checkbox strings become 0
        /// or 1, the chosen residence description becomes an id through GetIdResidencia, and the
        /// password is encrypted. It returns true on success and otherwise throws.
        /// </summary>
        public bool Registrar(Acceso entrada, Residente residente)
        {
            Encriptar_DesEncriptar.CCryptorEngine oCrypto = new Encriptar_DesEncriptar.CCryptorEngine();

            Clases.RequestWebApi oRequestWA = new Clases.RequestWebApi();
            Clases.Reply olReply = new Clases.Reply();

            Models.Request.EntradaRequest oEntradaRequest = new Models.Request.EntradaRequest();

            Models.Request.ResidenteRequest oResidenteRequest = new Models.Request.ResidenteRequest();

            try
            {
                var vArchivos_add = string.Empty;
                var vBit_Renta_add = 0;
                var vBit_Datos_add = 0;

                if (residente.Archivos_add != null)
                    vArchivos_add = residente.Archivos_add;

                // Only the exact string 1 sets a flag; null, empty or any other text leaves 0. For
                // example, Bit_Renta_add of "1" sends 1, while "true" sends 0.
                if (residente.Bit_Renta_add != null)
                {
                    if (residente.Bit_Renta_add == "1")
                        vBit_Renta_add = 1;
                }

                if (residente.Bit_Datos_add != null)
                {
                    if (residente.Bit_Datos_add == "1")
                        vBit_Datos_add = 1;
                }

                // This costs an extra request for the residence list before the main call, and an
                // unknown description gives 0.
                var idResidencia = GetIdResidencia(entrada, residente.cbResidenciaadd); 

                var url = ConfigurationManager.AppSettings["Direccion_wa"].ToString();

                oEntradaRequest.Id_Ambiente = 1;
                oEntradaRequest.Usuario = entrada.Usuario;
                oEntradaRequest.Clave = entrada.Clave;
                oEntradaRequest.Aplicacion = 1;
                oEntradaRequest.Equipo = "WEB";
                oEntradaRequest.Sesion = entrada.Id_Num_cnxSesion;
                oEntradaRequest.Pantalla = "ResidenteDB.Registrar";

                oResidenteRequest.oEntrada = oEntradaRequest;
                oResidenteRequest.Id_Usuario = entrada.Id_Usuario;
                oResidenteRequest.Cve_Operacion = "I";  // No hay Desc_Residencia porque solo la conoce el Administrador
                oResidenteRequest.Desc_Residencia = "";
                oResidenteRequest.Codigo_Residencia = "";
                oResidenteRequest.Id_Residencia = idResidencia;
                oResidenteRequest.Id_Residente = 0;
                oResidenteRequest.Login_Usuario = residente.Login_Usuario; 
                // The request stores only the encrypted form of the typed password.
                oResidenteRequest.Clave_Usuario = oCrypto.Encriptar(residente.Clave_Usuario);
                oResidenteRequest.Nombre = residente.Nombre;
                oResidenteRequest.Ap_Paterno = residente.Ap_Paterno;
                oResidenteRequest.Ap_Materno = residente.Ap_Materno;
                oResidenteRequest.eMail = residente.eMail;
                oResidenteRequest.Telefono_Fijo = residente.Telefono_Fijo;
                oResidenteRequest.Telefono_Celular = residente.Telefono_Celular;
                oResidenteRequest.Archivos_IMG = vArchivos_add;
                oResidenteRequest.Bit_Renta = vBit_Renta_add;
                oResidenteRequest.Bit_Datos = vBit_Datos_add;

                olReply = oRequestWA.Send<Models.Request.ResidenteRequest>(url + "api/Residente/Residente_pUP", oResidenteRequest, "POST"); // GET/POST

                if (olReply.result == 0)
                {
                    throw new Exception(olReply.message);
                }

                var results = olReply.data.ToString();

                if (results.Contains("ERROR"))
                {
                    throw new Exception(results);
                }

                // True means only that neither reply check failed; no new id is read from the
                // payload.
                return true;
            }
            catch (Exception ex)
            {
                throw new Exception(ex.Message);
            }
        }

        /// <summary>
        /// Updates the resident named by Id_Residente_mod with operation U from the edit form. It
        /// reads only the _mod fields of the model; the flag, file and residence rules are the same
        /// as in Registrar.
        /// </summary>
        public bool Actualizar(Acceso entrada, Residente residente)
        {
            Encriptar_DesEncriptar.CCryptorEngine oCrypto = new Encriptar_DesEncriptar.CCryptorEngine();
            Clases.RequestWebApi oRequestWA = new Clases.RequestWebApi();
            Clases.Reply olReply = new Clases.Reply();

            Models.Request.EntradaRequest oEntradaRequest = new Models.Request.EntradaRequest();
            Models.Request.ResidenteRequest oResidenteRequest = new Models.Request.ResidenteRequest();

            try
            {
                var vArchivos_mod = string.Empty;
                var vBit_Renta_mod = 0;
                var vBit_Datos_mod = 0;

                if (residente.Archivos_mod != null)
                    vArchivos_mod = residente.Archivos_mod;

                if (residente.Bit_Renta_mod != null)
                {
                    if (residente.Bit_Renta_mod == "1")
                        vBit_Renta_mod = 1;
                }

                if (residente.Bit_Datos_mod != null)
                {
                    if (residente.Bit_Datos_mod == "1")
                        vBit_Datos_mod = 1;
                }

                // Uses the edit combo value, which Listar and Dato_Residente fill from
                // Desc_Residencia, so an unchanged form maps back to the same residence when the
                // description matches exactly.
                var idResidencia = GetIdResidencia(entrada, residente.cbResidenciamod);

                var url = ConfigurationManager.AppSettings["Direccion_wa"].ToString();

                oEntradaRequest.Id_Ambiente = 1;
                oEntradaRequest.Usuario = entrada.Usuario;
                oEntradaRequest.Clave = entrada.Clave;
                oEntradaRequest.Aplicacion = 1;
                oEntradaRequest.Equipo = "WEB";
                oEntradaRequest.Sesion = entrada.Id_Num_cnxSesion;
                oEntradaRequest.Pantalla = "ResidenteDB.Actualizar";

                oResidenteRequest.oEntrada = oEntradaRequest;
                oResidenteRequest.Id_Usuario = entrada.Id_Usuario;
                oResidenteRequest.Cve_Operacion = "U"; // No hay Desc_Residencia porque solo la conoce el Administrador
                oResidenteRequest.Desc_Residencia = "";
                oResidenteRequest.Codigo_Residencia = "";
                oResidenteRequest.Id_Residencia = idResidencia;
                oResidenteRequest.Id_Residente = residente.Id_Residente_mod;
                oResidenteRequest.Login_Usuario = residente.Login_Usuario;
                // An empty or null password means keep the current one. It is read back through an
                // LP request, already in stored form, and sent unchanged, so this path makes a
                // second request before the update. If that read finds no row, an empty string is
                // sent. A typed password is encrypted instead.
                oResidenteRequest.Clave_Usuario = string.IsNullOrEmpty(residente.Clave_Usuario) ? GetClaveResidente(entrada, residente.Id_Residente_mod) : oCrypto.Encriptar(residente.Clave_Usuario);
                oResidenteRequest.Nombre = residente.Nombre;
                oResidenteRequest.Ap_Paterno = residente.Ap_Paterno;
                oResidenteRequest.Ap_Materno = residente.Ap_Materno;
                oResidenteRequest.eMail = residente.eMail;
                oResidenteRequest.Telefono_Fijo = residente.Telefono_Fijo;
                oResidenteRequest.Telefono_Celular = residente.Telefono_Celular;
                oResidenteRequest.Archivos_IMG = vArchivos_mod;
                oResidenteRequest.Bit_Renta = vBit_Renta_mod;
                oResidenteRequest.Bit_Datos = vBit_Datos_mod;


                olReply = oRequestWA.Send<Models.Request.ResidenteRequest>(url + "api/Residente/Residente_pUP", oResidenteRequest, "POST"); // GET/POST

                if (olReply.result == 0)
                {
                    throw new Exception(olReply.message);
                }

                var results = olReply.data.ToString();

                if (results.Contains("ERROR"))
                {
                    throw new Exception(results);
                }

                return true;
            }
            catch (Exception ex)
            {
                throw new Exception(ex.Message);
            }
        }

        /// <summary>
        /// Deletes the resident pId with operation D; only the id and the envelope carry meaning.
        /// It returns true on success and otherwise throws.
        /// </summary>
        public bool Eliminar(Acceso entrada, int pId)
        {
            Clases.RequestWebApi oRequestWA = new Clases.RequestWebApi();
            Clases.Reply olReply = new Clases.Reply();
            Models.Request.EntradaRequest oEntradaRequest = new Models.Request.EntradaRequest();

            Models.Request.ResidenteRequest oResidenteRequest = new Models.Request.ResidenteRequest();

            try
            {
                var url = ConfigurationManager.AppSettings["Direccion_wa"].ToString();

                oEntradaRequest.Id_Ambiente = 1;
                oEntradaRequest.Usuario = entrada.Usuario;
                oEntradaRequest.Clave = entrada.Clave;
                oEntradaRequest.Aplicacion = 1;
                oEntradaRequest.Equipo = "WEB";
                oEntradaRequest.Sesion = entrada.Id_Num_cnxSesion;
                oEntradaRequest.Pantalla = "ResidenteDB.Eliminar";

                oResidenteRequest.oEntrada = oEntradaRequest;
                oResidenteRequest.Id_Usuario = entrada.Id_Usuario;
                oResidenteRequest.Cve_Operacion = "D";
                oResidenteRequest.Desc_Residencia = "";
                oResidenteRequest.Codigo_Residencia = "";
                oResidenteRequest.Id_Residencia = 0;
                oResidenteRequest.Id_Residente = pId;
                oResidenteRequest.Login_Usuario = "";
                oResidenteRequest.Clave_Usuario = "";
                oResidenteRequest.Nombre = "";
                oResidenteRequest.Ap_Paterno = "";
                oResidenteRequest.Ap_Materno = "";
                oResidenteRequest.eMail = "";
                oResidenteRequest.Telefono_Fijo = "";
                oResidenteRequest.Telefono_Celular = "";
                oResidenteRequest.Archivos_IMG = "";
                oResidenteRequest.Bit_Renta = 0;
                oResidenteRequest.Bit_Datos = 0;

                olReply = oRequestWA.Send<Models.Request.ResidenteRequest>(url + "api/Residente/Residente_pUP", oResidenteRequest, "POST"); // GET/POST

                if (olReply.result == 0)
                {
                    throw new Exception(olReply.message);
                }

                var results = olReply.data.ToString();

                if (results.Contains("ERROR"))
                {
                    throw new Exception(results);
                }

                return true;
            }
            catch (Exception ex)
            {
                throw new Exception(ex.Message);
            }
        }

        /// <summary>
        /// Sends operation AU for resident pId; apart from the code, the request is built and
        /// checked exactly as in Eliminar.
        /// </summary>
        public bool Autorizar(Acceso entrada, int pId)
        {
            Clases.RequestWebApi oRequestWA = new Clases.RequestWebApi();
            Clases.Reply olReply = new Clases.Reply();
            Models.Request.EntradaRequest oEntradaRequest = new Models.Request.EntradaRequest();

            Models.Request.ResidenteRequest oResidenteRequest = new Models.Request.ResidenteRequest();

            try
            {
                var url = ConfigurationManager.AppSettings["Direccion_wa"].ToString();

                oEntradaRequest.Id_Ambiente = 1;
                oEntradaRequest.Usuario = entrada.Usuario;
                oEntradaRequest.Clave = entrada.Clave;
                oEntradaRequest.Aplicacion = 1;
                oEntradaRequest.Equipo = "WEB";
                oEntradaRequest.Sesion = entrada.Id_Num_cnxSesion;
                oEntradaRequest.Pantalla = "ResidenteDB.Autorizar";

                oResidenteRequest.oEntrada = oEntradaRequest;
                oResidenteRequest.Id_Usuario = entrada.Id_Usuario;
                oResidenteRequest.Cve_Operacion = "AU";
                oResidenteRequest.Desc_Residencia = "";
                oResidenteRequest.Codigo_Residencia = "";
                oResidenteRequest.Id_Residencia = 0;
                // The target resident is the only data field; an id the API does not know is
                // reported only through result or the ERROR marker.
                oResidenteRequest.Id_Residente = pId;
                oResidenteRequest.Login_Usuario = "";
                oResidenteRequest.Clave_Usuario = "";
                oResidenteRequest.Nombre = "";
                oResidenteRequest.Ap_Paterno = "";
                oResidenteRequest.Ap_Materno = "";
                oResidenteRequest.eMail = "";
                oResidenteRequest.Telefono_Fijo = "";
                oResidenteRequest.Telefono_Celular = "";
                oResidenteRequest.Archivos_IMG = "";
                oResidenteRequest.Bit_Renta = 0;
                oResidenteRequest.Bit_Datos = 0;

                olReply = oRequestWA.Send<Models.Request.ResidenteRequest>(url + "api/Residente/Residente_pUP", oResidenteRequest, "POST"); // GET/POST

                if (olReply.result == 0)
                {
                    throw new Exception(olReply.message);
                }

                var results = olReply.data.ToString();

                if (results.Contains("ERROR"))
                {
                    throw new Exception(results);
                }

                return true;
            }
            catch (Exception ex)
            {
                throw new Exception(ex.Message);
            }
        }

        /// <summary>
        /// Sends operation RA for resident pId; apart from the code, the request is built and
        /// checked exactly as in Eliminar and Autorizar.
        /// </summary>
        public bool Rechazar(Acceso entrada, int pId)
        {
            Clases.RequestWebApi oRequestWA = new Clases.RequestWebApi();
            Clases.Reply olReply = new Clases.Reply();
            Models.Request.EntradaRequest oEntradaRequest = new Models.Request.EntradaRequest();

            Models.Request.ResidenteRequest oResidenteRequest = new Models.Request.ResidenteRequest();
            
            try
            {
                var url = ConfigurationManager.AppSettings["Direccion_wa"].ToString();

                oEntradaRequest.Id_Ambiente = 1;
                oEntradaRequest.Usuario = entrada.Usuario;
                oEntradaRequest.Clave = entrada.Clave;
                oEntradaRequest.Aplicacion = 1;
                oEntradaRequest.Equipo = "WEB";
                oEntradaRequest.Sesion = entrada.Id_Num_cnxSesion;
                oEntradaRequest.Pantalla = "ResidenteDB.Rechazar";

                oResidenteRequest.oEntrada = oEntradaRequest;
                oResidenteRequest.Id_Usuario = entrada.Id_Usuario;
                oResidenteRequest.Cve_Operacion = "RA";
                oResidenteRequest.Desc_Residencia = "";
                oResidenteRequest.Codigo_Residencia = "";
                oResidenteRequest.Id_Residencia = 0;
                oResidenteRequest.Id_Residente = pId;
                oResidenteRequest.Login_Usuario = "";
                oResidenteRequest.Clave_Usuario = "";
                oResidenteRequest.Nombre = "";
                oResidenteRequest.Ap_Paterno = "";
                oResidenteRequest.Ap_Materno = "";
                oResidenteRequest.eMail = "";
                oResidenteRequest.Telefono_Fijo = "";
                oResidenteRequest.Telefono_Celular = "";
                oResidenteRequest.Archivos_IMG = "";
                oResidenteRequest.Bit_Renta = 0;
                oResidenteRequest.Bit_Datos = 0;

                olReply = oRequestWA.Send<Models.Request.ResidenteRequest>(url + "api/Residente/Residente_pUP", oResidenteRequest, "POST"); // GET/POST

                if (olReply.result == 0)
                {
                    throw new Exception(olReply.message);
                }

                var results = olReply.data.ToString();

                if (results.Contains("ERROR"))
                {
                    throw new Exception(results);
                }

                return true;
            }
            catch (Exception ex)
            {
                // As in every public method here, the failure leaves as a base Exception with only
                // the original message.
                throw new Exception(ex.Message);
            }
        }
    }
}
