namespace velveRia.Models
{
    /// <summary>
    /// Elemento de una lista de seleccion: clave y descripcion.
    /// </summary>
    public class Combo
    {
        public string IdCombo { get; set; }
        public string DescCombo { get; set; }
    }
}
