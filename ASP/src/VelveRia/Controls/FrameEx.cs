using Xamarin.Forms;

namespace VelveRia
{
    /// <summary>
    /// The frame around each timeline item.
    /// </summary>
    public class FrameEx : Frame
    {
    }
}
