/*
 * Holds the app's font family aliases and font sizes as static fields, so that views name one
 * shared value instead of repeating literals; each family string must equal the alias under which
 * the platform heads register that font.
 */
namespace VelveRia
{
    /// <summary>
    /// The app's font families (the aliases of the fonts the platform heads ship) and font sizes.
    /// </summary>
    public static class FontResources
    {
        /// <summary>
        /// These strings are only lookup keys, so changing one changes which registered font every
        /// user of the field asks for.
        /// </summary>
        public static readonly string GothamBook = "GothamBook";
        public static readonly string GothamMedium = "GothamMedium";
        public static readonly string GothamBold = "GothamBold";
        public static readonly string FontAwesome5FreeSolid = "FontAwesome5FreeSolid";
        public static readonly string FontAwesome5FreeRegular = "FontAwesome5FreeRegular";
        /// <summary>
        /// Code128 is the family that draws the output of Code128BarcodeEncoder as bars on a
        /// BarcodeLabel.
        /// </summary>
        public static readonly string Code128 = "Code128";

        public static readonly double sizeSmall = 12;
        public static readonly double sizeStandard = 14;
        public static readonly double sizeMedium = 16;
        public static readonly double sizeMediumLarge = 18;
        public static readonly double sizeLarge = 20;
        public static readonly double sizeExtraLarge = 24;
        /// <summary>
        /// At 48, sizeBarcode is twice the largest text size (24), because it sets how large the
        /// barcode glyphs are drawn.
        /// </summary>
        public static readonly double sizeBarcode = 48;
    }
}
