/*
 * Identifies popup sections, with NotSet as the zero default value.
 */
using System;

namespace VelveRia
{
    [Flags]
    public enum PopupSectionType
    {
        NotSet = 0x0000,
        Border = 0x0001,
        Backdrop = 0x0002,
        Header = 0x0003,
        Body = 0x0004,
        Footer = 0x0005,
    }
}
