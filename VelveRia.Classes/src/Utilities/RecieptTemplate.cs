/*
 * Finds the file path of the receipt template chosen for the signed-in user's school, either for
 * fee receipts or for other payments, and keeps preview images with their content types in static
 * fields.
 */
using VelveRia.Classes.Data.School;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.IO;

namespace VelveRia.Classes.Utilities
{
    public class RecieptTemplate
    {
        /// <summary>
        /// These static fields are shared by every caller in the application domain, not per
        /// instance or per request.
        /// </summary>
        public static byte[] _previewPic, _itemizePreviewdPic;
        public static string _contentType, _itemizedContentType;

        public static byte[] PreviewPic { get { return _previewPic; } set { _previewPic = value; } }
        public static byte[] ItemizePreviewdPic { get { return _itemizePreviewdPic; } set { _itemizePreviewdPic = value; } }

        public static string ContentType { get { return _contentType; } set { _contentType = value; } }
        public static string ItemizedContentType { get { return _itemizedContentType; } set { _itemizedContentType = value; } }

        public string getTemplatePath(bool isItemized)
        {
            // GetUser is created outside the try, so a failure there reaches the caller; failures
            // after it are swallowed.
            string schoolID = new GetUser().SchoolID;
            string template = "";

            try
            {
                // Any exception from the two lookups, such as a missing school or template, makes
                // the method return an empty string.
                School school = School.Get(schoolID);
                RecieptTemplates temp = RecieptTemplates.Get(school.FeesReceiptTempID);
                if (isItemized)
                    template = temp.ItemizedPath;
                else
                    template = temp.Path;
            }
            catch 
            {
                template = "";
            }
            return template;
        }

        public string getOthPmtTemplatePath(bool isItemized)
        {
            string schoolID = new GetUser().SchoolID;
            string template = "";

            try
            {
                School school = School.Get(schoolID);
                // Same lookup as getTemplatePath, but it uses the school's other-payment template
                // ID.
                RecieptTemplates temp = RecieptTemplates.Get(school.OtherPmtReceiptTempID);
                if (isItemized)
                    template = temp.ItemizedPath;
                else
                    template = temp.Path;
            }
            catch
            {
                template = "";
            }
            return template;
        }
    }
}
