namespace VelveRia
{
    //
    // Possible actions for the Return key.
    //
    public enum ReturnType
    {
        Go,
        Next,
        Done,
        Send,
        Search,
    }

    //
    // iOS BorderStyle mapping 
    //
    public enum iOSBorderType
    {
        None,
        Line,
        Rounded,
        Bezel
    }

    public enum AutoCorrectType
    {
        Default,
        Yes,
        No
    }

    //
    // Android input types for Entry.
    // Note these values may need adjusting which would be Xamarin's problem, not ours.
    // Essentially we don't expect these to change.
    // They are taken from View.IME and View.IME_Variation enums.
    //
    public enum EntryExInputTypes : int
    {
        /// <summary>
        /// Several names share one value because a variation only has meaning together with its
        /// class. Read stored values through the masks below.
        /// </summary>
        Null = 0,
        DatetimeVariationNormal = 0,
        NumberVariationNormal = 0,
        TextVariationNormal = 0,
        ClassText = 1,
        ClassNumber = 2,
        ClassPhone = 3,
        ClassDatetime = 4,
        NumberVariationPassword = 16,
        TextVariationUri = 16,
        DatetimeVariationDate = 16,
        DatetimeVariationTime = 32,
        TextVariationEmailAddress = 32,
        TextVariationEmailSubject = 48,
        TextVariationShortMessage = 64,
        TextVariationLongMessage = 80,
        TextVariationPersonName = 96,
        TextVariationPostalAddress = 112,
        TextVariationPassword = 128,
        TextVariationVisiblePassword = 144,
        TextVariationWebEditText = 160,
        TextVariationFilter = 176,
        TextVariationPhonetic = 192,
        TextVariationWebEmailAddress = 208,
        TextVariationWebPassword = 224,
        TextFlagCapCharacters = 4096,
        TextFlagCapWords = 8192,
        TextFlagCapSentences = 16384,
        TextFlagAutoCorrect = 32768,
        TextFlagAutoComplete = 65536,
        TextFlagMultiLine = 131072,
        TextFlagImeMultiLine = 262144,
        TextFlagNoSuggestions = 524288,
        /// <summary>
        /// These reuse the 4096 and 8192 bits of the text flags. They only apply together with
        /// ClassNumber.
        /// </summary>
        NumberFlagSigned = 4096,
        NumberFlagDecimal = 8192,
        /// <summary>
        /// MaskClass keeps bits 0-3, MaskVariation bits 4-11 and MaskFlags bits 12-23. Example:
        /// ClassText | TextVariationEmailAddress = 1 | 32 = 33, and 33 &amp; MaskClass = 1.
        /// </summary>
        MaskClass = 15,
        MaskVariation = 4080,
        MaskFlags = 16773120
    }

    public enum AspectEx
    {
        AspectFit,
        AspectFill,
        Fill,
        Uniform,
        None
    }
}
