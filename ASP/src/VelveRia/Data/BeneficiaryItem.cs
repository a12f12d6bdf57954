/*
 * Holds one beneficiary for display. It combines stored values with computed text, remote image
 * addresses, and fallback bundled images chosen by beneficiary type. Every computed property is
 * re-evaluated on each read from the stored properties alone.
 */
using Newtonsoft.Json;

namespace VelveRia.Data
{
    public class BeneficiaryItem
    {
        public string BeneficiaryID { get; set; }
        public string Name { get; set; }
        public int Supporters { get; set; }
        public string BeneficiaryType { get; set; }
        /// <summary>
        /// Plain format with no singular form: Supporters = 1 gives "1 supporters", and 12 gives
        /// "12 supporters".
        /// </summary>
        public string SupporterCount { get { return string.Format("{0} supporters", Supporters); } }
        /// <summary>
        /// The banner and thumbnail addresses differ only in the file name appended after the
        /// beneficiary id.
        /// </summary>
        public string ImageUrl { get { return "http://cdn.photos.example/image/beneficiary/id/" + BeneficiaryID + "/banner.jpg"; } }
        public string ThumbnailUrl { get { return "http://cdn.photos.example/image/beneficiary/id/" + BeneficiaryID + "/thumbnail.jpg"; } }
        public string Description { get; set; }
        public string Region { get; set; }
        /// <summary>
        /// Maps BeneficiaryType to a bundled image used as the thumbnail fallback. The comparison
        /// is case-sensitive, and any unmatched type gets the same school image as the first
        /// branch. BeneficiaryType must be set before reading, since Equals is called on it.
        /// </summary>
        public string DefaultThumbnailImage
        {
            get
            {
                if (BeneficiaryType.Equals("VelveRia"))
                {
                    return "resource://VelveRia.Resources.drawable.school.png";                   
                }
                else if (BeneficiaryType.Equals("MyVillage"))
                {
                    return "resource://VelveRia.Resources.drawable.village.png";
                }
                else if (BeneficiaryType.Equals("MyPlanet"))
                {
                    return "resource://VelveRia.Resources.drawable.planet.png";
                }
                else
                {
                    return "resource://VelveRia.Resources.drawable.school.png";
                }
            }
        }
        /// <summary>
        /// Same mapping as DefaultThumbnailImage, using the header variant of each image.
        /// </summary>
        public string DefaultBannerImage
        {
            get
            {
                if (BeneficiaryType.Equals("VelveRia"))
                {
                    return "resource://VelveRia.Resources.drawable.school-header.png";
                }
                else if (BeneficiaryType.Equals("MyVillage"))
                {
                    return "resource://VelveRia.Resources.drawable.village-header.png";
                }
                else if (BeneficiaryType.Equals("MyPlanet"))
                {
                    return "resource://VelveRia.Resources.drawable.planet-header.png";
                }
                else
                {
                    return "resource://VelveRia.Resources.drawable.school-header.png";
                }
            }
        }
        /// <summary>
        /// A settable flag. Nothing in this class computes it.
        /// </summary>
        public bool IsSupporting { get; set; }

        public BeneficiaryItem()
        {
        }
    }
}
