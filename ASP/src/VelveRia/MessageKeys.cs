/*
 * Collects the message key strings as constants so senders and subscribers share one value. Each
 * string equals its member name, but renaming a member does not change its key.
 */
namespace VelveRia
{
    //
    // Abstract the strings for MessageSource.
    //
    public static class MessageKeys
    {
        public const string DisplayAlert = "DisplayAlert";
        public const string DisplaySingleAlert = "DisplaySingleAlert";
        public const string DisplayAlertEx = "DisplayAlertEx";
        public const string DisplayQuestion = "DisplayQuestion";
        public const string DisplayQuestionEx = "DisplayQuestionEx";
        public const string DisplayAlertAndLogout = "DisplayAlertAndLogout";
        public const string NotificationReceived = "NotificationReceived";
        public const string MarkerTapped = "MarkerTapped";
    }
}
