/*
 * Holds the fields of one news list item and derives a display image from hero. The image is
 * rebuilt on each read of heroImageSource.
 */
using System;
using Xamarin.Forms;

namespace VelveRia.Data
{
    public class JSONNewsListItem
    {
        public string title { get; set; }
        public string description { get; set; }
        public string link { get; set; }
        public string thumbnail { get; set; }
        public string category { get; set; }
        public DateTime published { get; set; }
        public string hero { get; set; }
        public ImageSource heroImageSource
        {
            get
            {
                // Null, empty or whitespace hero falls back to an embedded resource image.
                if (!string.IsNullOrWhiteSpace(hero))
                {
                    if (hero.StartsWith("/"))
                        return Xamarin.Forms.ImageSource.FromUri(new System.Uri("http://www.newsportal.example" + hero));
                    else
                        return Xamarin.Forms.ImageSource.FromUri(new System.Uri(hero));
                }
                else
                    return Xamarin.Forms.ImageSource.FromResource("VelveRia.Resources.drawable.ms_circle.png", (System.Reflection.Assembly)null);
            }
        }
    }
}
