/*
 * Names a scroll direction, with None as the zero default.
 */
namespace VelveRia
{
    public enum ScrollDirection
    {
        None,
        Up,
        Down,
        Left,
        Right
    }
}
