/*
 * Builds the fixed pages of the first-run walkthrough once, in the constructor. It exposes them
 * through an ObservableCollection so a bound view can list them. Each page pairs its own
 * illustration with the shared circle image and two lines of text.
 */
using VelveRia.Models;
using System.Collections.ObjectModel;
using Xamarin.Forms;

namespace VelveRia.ViewModels
{
    class WalkthroughViewModel : BaseViewModel
    {
        public ObservableCollection<WalkthroughItem> WalkthroughItems { get; set; }

        public WalkthroughViewModel()
        {
            // The collection holds exactly two pages, in display order. The \r\n inside each
            // Content string forces the line break that the text is shown with.
            WalkthroughItems =
                new ObservableCollection<WalkthroughItem>
                {
                    new WalkthroughItem()
                    {
                        Image = ImageSource.FromResource("VelveRia.Resources.drawable.wt_01.png"),
                        MS_Circle_Image = ImageSource.FromResource("VelveRia.Resources.drawable.ms_circle.png"),
                        Title = "Shop & Give Back",
                        Content = "to schools and charities of your\r\nchoice at no cost to you"
                    },

                     new WalkthroughItem()
                    {
                        Image = ImageSource.FromResource("VelveRia.Resources.drawable.wt_02.png"),
                        MS_Circle_Image = ImageSource.FromResource("VelveRia.Resources.drawable.ms_circle.png"),
                        Title = "See The Impact",
                        Content = "you're making and\r\nenjoy the rewards"
                    },
                };
        }
    }
}
