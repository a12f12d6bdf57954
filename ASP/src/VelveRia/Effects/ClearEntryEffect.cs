using Xamarin.Forms;

namespace VelveRia.Effects
{
    /// <summary>
    /// Adds a clear button to an entry; the platform heads supply the effect "VelveRia.ClearEntryEffect".
    /// </summary>
    public class ClearEntryEffect : RoutingEffect
    {
        public ClearEntryEffect() : base("VelveRia.ClearEntryEffect")
        {
        }
    }
}
