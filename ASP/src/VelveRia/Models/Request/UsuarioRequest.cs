namespace velveRia.Models.Request
{
    /// <summary>
    /// Cuerpo de las llamadas de usuario, correo y listas (api/Usuario, api/Correo, api/Combo); Cve_Operacion dice que hacer.
    /// </summary>
    public class UsuarioRequest
    {
        public EntradaRequest oEntrada { get; set; }
        public int Id_Usuario { get; set; }
        public string Cve_Operacion { get; set; }
        public string Login_Usuario { get; set; }
        public string Clave_Usuario { get; set; }
        public string eMail { get; set; }
        public string Codigo { get; set; }
        public int Id_Cnsc_TipoCorreo { get; set; }
        public string Lista_Campos { get; set; }
    }
}
