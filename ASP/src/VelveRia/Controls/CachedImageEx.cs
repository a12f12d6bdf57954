using FFImageLoading.Forms;

namespace VelveRia
{
    /// <summary>
    /// The card image of the card pages.
    /// </summary>
    public class CachedImageEx : CachedImage
    {
    }
}
