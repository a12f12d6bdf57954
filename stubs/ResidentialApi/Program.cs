// Stands in for the residential-access REST API that the MVC site calls at its appSetting Direccion_wa
// (ASP/src/VelveRia): api/Residente/Residente_pUP, api/Usuario/Usuario_pUP, api/Correo/Correo_pUP and
// api/Combo/Combo_pUP, each with the operation in Cve_Operacion. It keeps its records in memory, starting from
// seed.json (residences and the first users; passwords are stored as the site's cipher text), and answers as the
// site's callers parse it: a JSON string holding a serialized DataSet ({"Table":[rows],"Table1":[rows]}), or a
// string with "ERROR" in it. Mail is not sent: it is written to the console.
// Start: dotnet ResidentialApi.dll --urls http://127.0.0.1:8082
using System.Text.Encodings.Web;
using System.Text.Json;

var store = JsonSerializer.Deserialize<Store>(File.ReadAllText(Path.Combine(AppContext.BaseDirectory, "seed.json")));
var builder = WebApplication.CreateBuilder(args);
builder.Logging.AddFilter("Microsoft.AspNetCore", LogLevel.Warning);
var app = builder.Build();

app.MapPost("api/{modulo}/{procedimiento}", async (string modulo, string procedimiento, HttpRequest http) =>
{
    // The site sends "application/json;charset=utf-8'", so the body is read as it comes.
    string body = await new StreamReader(http.Body).ReadToEndAsync();
    Peticion p = JsonSerializer.Deserialize<Peticion>(body);
    object respuesta;
    try
    {
        lock (store)
            respuesta = (modulo + "/" + procedimiento) switch
            {
                "Usuario/Usuario_pUP" => store.Usuario(p),
                "Residente/Residente_pUP" => store.Residente(p),
                "Correo/Correo_pUP" => store.Correo(p),
                "Combo/Combo_pUP" => store.Combo(p),
                _ => throw new ErrorApi("No existe " + modulo + "/" + procedimiento)
            };
    }
    catch (ErrorApi e)
    {
        respuesta = "ERROR: " + e.Message;
    }
    var opciones = new JsonSerializerOptions { Encoder = JavaScriptEncoder.UnsafeRelaxedJsonEscaping };
    string texto = respuesta as string ?? JsonSerializer.Serialize(respuesta, opciones);
    return Results.Content(JsonSerializer.Serialize(texto, opciones), "application/json");
});

app.Run();

class ErrorApi(string mensaje) : Exception(mensaje);

class Entrada
{
    public string Usuario { get; set; }
    public string Clave { get; set; }
    public int Sesion { get; set; }
    public string Equipo { get; set; }
}

// The body of every call: ResidenteRequest and UsuarioRequest of the site.
class Peticion
{
    public Entrada oEntrada { get; set; }
    public string Cve_Operacion { get; set; }
    public int Id_Usuario { get; set; }
    public int Id_Residencia { get; set; }
    public int Id_Residente { get; set; }
    public string Login_Usuario { get; set; }
    public string Clave_Usuario { get; set; }
    public string Nombre { get; set; }
    public string Ap_Paterno { get; set; }
    public string Ap_Materno { get; set; }
    public string eMail { get; set; }
    public string Telefono_Fijo { get; set; }
    public string Telefono_Celular { get; set; }
    public string Archivos_IMG { get; set; }
    public int Bit_Renta { get; set; }
    public int Bit_Datos { get; set; }
    public string Codigo { get; set; }
    public int Id_Cnsc_TipoCorreo { get; set; }
    public string Lista_Campos { get; set; }
}

class Residencia
{
    public int Id_Residencia { get; set; }
    public string Desc_Residencia { get; set; }
    public int Codigo_Residencia { get; set; }
}

class Usuario
{
    public int Id_Usuario { get; set; }
    public string Login_Usuario { get; set; }
    public string Clave { get; set; }
    public int Id_Residencia { get; set; }
    public bool Bit_Activo { get; set; }
    public bool Bit_Autorizado { get; set; }
    public bool Bit_Rechazado { get; set; }
    public bool Bit_CambioClave { get; set; }
    public bool Bit_Usuario_Maestro { get; set; }
    public bool Bit_Admin_Gral { get; set; }
    public bool Bit_Admin_Col { get; set; }
    public bool Bit_Residente { get; set; }
    public bool Bit_Caseta { get; set; }
    public string Nombre { get; set; } = "";
    public string Ap_Paterno { get; set; } = "";
    public string Ap_Materno { get; set; } = "";
    public string eMail { get; set; } = "";
    public string Telefono_Fijo { get; set; } = "";
    public string Telefono_Celular { get; set; } = "";
    public int Bit_Renta { get; set; }
    public int Bit_Datos { get; set; }
    public string Codigo_Correo { get; set; } = "";
    public bool Bit_Correo_Verificado { get; set; }
    public List<string> Archivos { get; set; } = new();
}

class Sesion
{
    public int Id_Num_cnxSesion { get; set; }
    public int Id_Usuario { get; set; }
    public string Equipo { get; set; }
    public bool Bit_Activo { get; set; }
}

class Store
{
    public List<Residencia> Residencias { get; set; }
    public List<Usuario> Usuarios { get; set; }
    public List<Sesion> Sesiones { get; set; } = new();

    static object[] Tabla<T>(IEnumerable<T> filas, Func<T, object> fila) => filas.Select(fila).ToArray();
    static object DataSet(params object[][] tablas) =>
        tablas.Select((t, i) => (Nombre: i == 0 ? "Table" : "Table" + i, t)).ToDictionary(x => x.Nombre, x => x.t);
    static object Resultado(object valor) => DataSet(new object[] { new { Resultado = valor } });

    public object Usuario(Peticion p)
    {
        switch (p.Cve_Operacion)
        {
            case "V": // user (or e-mail) and cipher-text password
                var u = Usuarios.Find(x => (x.Login_Usuario == p.Login_Usuario || x.eMail == p.Login_Usuario && x.eMail != "") && x.Clave == p.Clave_Usuario);
                return DataSet(u == null ? new object[0] : new[] { Fila(u, 0) });
            case "VM": // master user: opens its session
                var m = Usuarios.Find(x => x.Login_Usuario == p.Login_Usuario && x.Clave == p.Clave_Usuario && x.Bit_Usuario_Maestro);
                return DataSet(m == null ? new object[0] : new[] { Fila(m, Abrir(m, p).Id_Num_cnxSesion) });
            case "DU": // data of the validated user: opens its session
                var d = Autentica(p, false);
                return DataSet(new[] { Fila(d, Abrir(d, p).Id_Num_cnxSesion) });
            case "DS":
                var s = Sesiones.Find(x => x.Id_Num_cnxSesion == p.oEntrada.Sesion && x.Bit_Activo);
                return DataSet(s == null ? new object[0] : new[] { Fila(Usuarios.Find(x => x.Id_Usuario == s.Id_Usuario), s.Id_Num_cnxSesion) });
            case "CC":
                Autentica(p, true).Clave = p.Clave_Usuario;
                return Resultado(1);
            case "S":
                Autentica(p, true);
                Sesiones.Find(x => x.Id_Num_cnxSesion == p.oEntrada.Sesion).Bit_Activo = false;
                return Resultado(1);
        }
        throw new ErrorApi("Operacion desconocida " + p.Cve_Operacion);
    }

    public object Correo(Peticion p)
    {
        switch (p.Cve_Operacion)
        {
            case "VC": // the code sent by mail to a new resident
                var u = Usuarios.Find(x => x.Codigo_Correo != "" && x.Codigo_Correo == p.Codigo);
                if (u != null) u.Bit_Correo_Verificado = true;
                return Resultado(u == null ? 0 : 1);
            case "E":
                Autentica(p, true);
                Enviar(p.eMail, "tipo " + p.Id_Cnsc_TipoCorreo + ": " + p.Lista_Campos);
                return Resultado("Correo enviado a " + p.eMail);
            case "L":
                var yo = Autentica(p, true);
                return DataSet(Tabla(Sesiones.Where(x => x.Id_Usuario == yo.Id_Usuario), s => new { s.Id_Num_cnxSesion, s.Equipo, s.Bit_Activo }));
        }
        throw new ErrorApi("Operacion desconocida " + p.Cve_Operacion);
    }

    public object Combo(Peticion p)
    {
        Autentica(p, true);
        if (p.Cve_Operacion != "RES") throw new ErrorApi("Operacion desconocida " + p.Cve_Operacion);
        return DataSet(Tabla(Residencias, r => new { IdCombo = r.Id_Residencia.ToString(), DescCombo = r.Desc_Residencia }));
    }

    public object Residente(Peticion p)
    {
        var yo = Autentica(p, true);
        if (p.Cve_Operacion == "PI") // first access: the master user registers the resident, who waits for authorization
        {
            if (!yo.Bit_Usuario_Maestro || yo.Bit_CambioClave) throw new ErrorApi("El usuario maestro ya realizo su 1er acceso");
            var nuevo = Nuevo(p, yo.Id_Residencia);
            nuevo.Codigo_Correo = Guid.NewGuid().ToString();
            Enviar(nuevo.eMail, "verifique su correo en Acceso/VerificarCorreo?Code=" + nuevo.Codigo_Correo);
            yo.Bit_CambioClave = true;
            return Resultado(nuevo.Id_Usuario);
        }
        if (!yo.Bit_Admin_Gral && !yo.Bit_Admin_Col) throw new ErrorApi("El usuario no es administrador");
        var mios = Usuarios.Where(x => x.Bit_Residente && (yo.Bit_Admin_Gral || x.Id_Residencia == yo.Id_Residencia)).ToList();
        var pendientes = mios.Where(x => !x.Bit_Autorizado && !x.Bit_Rechazado).ToList();
        Usuario residente = mios.Find(x => x.Id_Usuario == p.Id_Residente);
        if (residente == null && p.Cve_Operacion is "LP" or "U" or "D" or "AU" or "RA")
            throw new ErrorApi("No existe el residente " + p.Id_Residente);
        switch (p.Cve_Operacion)
        {
            case "LPAC":
                return DataSet(new object[] { new { Cantidad = pendientes.Count } });
            case "LPA":
                return DataSet(Tabla(pendientes, x => new { x.Id_Residencia, Residencias.Find(r => r.Id_Residencia == x.Id_Residencia)?.Desc_Residencia, Id_Residente = x.Id_Usuario, x.Nombre, x.Ap_Paterno, x.Ap_Materno, x.eMail, x.Telefono_Fijo, x.Telefono_Celular }));
            case "L":
                return Residentes(mios);
            case "LP":
                return Residentes(new List<Usuario> { residente });
            case "I": // registered by an administrator: authorized from the start
                var alta = Nuevo(p, p.Id_Residencia);
                alta.Bit_Activo = alta.Bit_Autorizado = true;
                return Resultado(alta.Id_Usuario);
            case "U":
                if (Usuarios.Any(x => x.Login_Usuario == p.Login_Usuario && x != residente)) throw new ErrorApi("El usuario " + p.Login_Usuario + " ya existe");
                Datos(residente, p);
                if (p.Id_Residencia != 0) residente.Id_Residencia = p.Id_Residencia;
                return Resultado(1);
            case "D":
                Usuarios.Remove(residente);
                return Resultado(1);
            case "AU":
                residente.Bit_Autorizado = residente.Bit_Activo = true;
                residente.Bit_Rechazado = false;
                return Resultado(1);
            case "RA":
                residente.Bit_Rechazado = true;
                residente.Bit_Activo = residente.Bit_Autorizado = false;
                return Resultado(1);
        }
        throw new ErrorApi("Operacion desconocida " + p.Cve_Operacion);
    }

    // The caller named in oEntrada, by user and cipher-text password, and (sesion) its open session.
    Usuario Autentica(Peticion p, bool sesion)
    {
        var u = Usuarios.Find(x => x.Login_Usuario == p.oEntrada?.Usuario && x.Clave == p.oEntrada.Clave);
        if (u == null) throw new ErrorApi("Usuario o clave no validos");
        if (sesion && !Sesiones.Any(x => x.Id_Num_cnxSesion == p.oEntrada.Sesion && x.Id_Usuario == u.Id_Usuario && x.Bit_Activo))
            throw new ErrorApi("La sesion no esta activa");
        return u;
    }

    Sesion Abrir(Usuario u, Peticion p)
    {
        var s = new Sesion { Id_Num_cnxSesion = Sesiones.Count + 1, Id_Usuario = u.Id_Usuario, Equipo = p.oEntrada?.Equipo, Bit_Activo = true };
        Sesiones.Add(s);
        return s;
    }

    Usuario Nuevo(Peticion p, int idResidencia)
    {
        if (Usuarios.Any(x => x.Login_Usuario == p.Login_Usuario)) throw new ErrorApi("El usuario " + p.Login_Usuario + " ya existe");
        var u = new Usuario { Id_Usuario = Usuarios.Max(x => x.Id_Usuario) + 1, Id_Residencia = idResidencia, Bit_Residente = true };
        Datos(u, p);
        Usuarios.Add(u);
        return u;
    }

    static void Datos(Usuario u, Peticion p)
    {
        if (string.IsNullOrEmpty(p.Login_Usuario) || string.IsNullOrEmpty(p.Clave_Usuario)) throw new ErrorApi("Faltan el usuario o la clave");
        u.Login_Usuario = p.Login_Usuario;
        u.Clave = p.Clave_Usuario;
        u.Nombre = p.Nombre ?? "";
        u.Ap_Paterno = p.Ap_Paterno ?? "";
        u.Ap_Materno = p.Ap_Materno ?? "";
        u.eMail = p.eMail ?? "";
        u.Telefono_Fijo = p.Telefono_Fijo ?? "";
        u.Telefono_Celular = p.Telefono_Celular ?? "";
        u.Bit_Renta = p.Bit_Renta;
        u.Bit_Datos = p.Bit_Datos;
        u.Archivos = (p.Archivos_IMG ?? "").Split('|', StringSplitOptions.RemoveEmptyEntries).ToList();
    }

    object Residentes(List<Usuario> lista) => DataSet(
        Tabla(lista, x => new { Id_Residente = x.Id_Usuario, x.Nombre, x.Ap_Paterno, x.Ap_Materno, x.eMail, x.Telefono_Fijo, x.Telefono_Celular, Residencias.Find(r => r.Id_Residencia == x.Id_Residencia)?.Desc_Residencia, x.Bit_Renta, x.Bit_Datos, x.Login_Usuario, Clave_Usuario = x.Clave }),
        lista.SelectMany(x => x.Archivos.Select(a => new { Id_Residente = x.Id_Usuario, Ruta_Archivo = a })).ToArray());

    object Fila(Usuario u, int sesion)
    {
        var r = Residencias.Find(x => x.Id_Residencia == u.Id_Residencia) ?? new Residencia { Desc_Residencia = "" };
        return new
        {
            u.Id_Usuario, Usuario = u.Login_Usuario, u.Clave, Id_Num_cnxSesion = sesion, u.Id_Residencia, r.Desc_Residencia, r.Codigo_Residencia,
            u.Bit_Activo, u.Bit_Autorizado, u.Bit_Rechazado, u.Bit_CambioClave, u.Bit_Usuario_Maestro, u.Bit_Admin_Gral, u.Bit_Admin_Col, u.Bit_Residente, u.Bit_Caseta
        };
    }

    static void Enviar(string correo, string texto) => Console.WriteLine("Correo para " + correo + ": " + texto);
}
