/*
 * Chooses one of three templates for each timeline item by the item's runtime type.
 */
using VelveRia.Services;
using Xamarin.Forms;

namespace VelveRia
{
    /// <summary>
    /// Picks the timeline template by the item's type, as HomePageViewModel builds the items.
    /// </summary>
    public class TimelineDataTemplateSelector : DataTemplateSelector
    {
        public DataTemplate BeneficiaryPostItemDataTemplate { get; set; }
        public DataTemplate NewsArticleItemDataTemplate { get; set; }
        public DataTemplate BeneficiaryStripDataTemplate { get; set; }

        protected override DataTemplate OnSelectTemplate(object item, BindableObject container)
        {
            // Strip items are tested before post items, so an item that passes both checks gets
            // the strip template; any other object, including null, falls through to the news
            // article template.
            if (item is BeneficiaryStripTimelineItem)
                return BeneficiaryStripDataTemplate;
            if (item is BeneficiaryPostTimelineItem)
                return BeneficiaryPostItemDataTemplate;
            return NewsArticleItemDataTemplate;
        }
    }
}
