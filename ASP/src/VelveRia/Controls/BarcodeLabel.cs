using Xamarin.Forms;

namespace VelveRia
{
    /// <summary>
    /// A label whose text is drawn in the Code 128 barcode font; each platform head renders it with
    /// that font (see Code128BarcodeEncoder for the text it shows).
    /// </summary>
    public class BarcodeLabel : Label
    {
    }
}
