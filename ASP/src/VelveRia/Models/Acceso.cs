namespace velveRia.Models
{
    /// <summary>
    /// Datos de acceso del usuario: lo que regresa la validacion y lo que se guarda en la sesion.
    /// </summary>
    public class Acceso
    {
        public int Id_Usuario { get; set; }
        public string Usuario { get; set; }
        public string Clave { get; set; }
        public int Id_Num_cnxSesion { get; set; }
        public int Id_Residencia { get; set; }
        public string Desc_Residencia { get; set; }
        public int Codigo_Residencia { get; set; }
        public bool Existe { get; set; }
        public bool Bit_Activo { get; set; }
        public bool Bit_Autorizado { get; set; }
        public bool Bit_Rechazado { get; set; }
        public bool Bit_CambioClave { get; set; }
        public bool Bit_Usuario_Maestro { get; set; }
        public bool Bit_Admin_Gral { get; set; }
        public bool Bit_Admin_Col { get; set; }
        public bool Bit_Residente { get; set; }
        public bool Bit_Caseta { get; set; }
        public string Mensaje { get; set; }
    }
}
