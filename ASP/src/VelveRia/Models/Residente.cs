namespace velveRia.Models
{
    /// <summary>
    /// Residente: sus datos, su usuario y sus archivos. Los campos _add y _mod son los de las formas de alta y
    /// de modificacion.
    /// </summary>
    public class Residente
    {
        public int Id_Residente { get; set; }
        public int Id_Residente_mod { get; set; }
        public int Id_Residencia { get; set; }
        public string Desc_Residencia { get; set; }
        public string cbResidenciaadd { get; set; }
        public string cbResidenciamod { get; set; }
        public string Nombre { get; set; }
        public string Ap_Paterno { get; set; }
        public string Ap_Materno { get; set; }
        public string eMail { get; set; }
        public string Telefono_Fijo { get; set; }
        public string Telefono_Celular { get; set; }
        public string Login_Usuario { get; set; }
        public string Clave_Usuario { get; set; }
        public string Archivos_add { get; set; }
        public string Archivos_mod { get; set; }
        public int Bit_Renta { get; set; }
        public int Bit_Datos { get; set; }
        public string Bit_Renta_add { get; set; }
        public string Bit_Renta_mod { get; set; }
        public string Bit_Datos_add { get; set; }
        public string Bit_Datos_mod { get; set; }
    }
}
