/*
 * Markup extension that turns a resource name written in XAML into an image read from this
 * assembly's embedded resources.
 */
using System;
using System.Reflection;
using Xamarin.Forms;
using Xamarin.Forms.Xaml;

namespace VelveRia.Extensions
{
    /// <summary>
    /// {ext:ImageResource Source=VelveRia.Resources.drawable.x.png}: an image embedded in this
    /// assembly.
    /// </summary>
    [ContentProperty(nameof(Source))]
    public class ImageResourceExtension : IMarkupExtension<ImageSource>
    {
        public string Source { get; set; }

        public ImageSource ProvideValue(IServiceProvider serviceProvider)
        {
            // A missing Source gives a null image instead of an exception.
            if (Source == null)
                return null;
            // The assembly is taken from this type, so the name must be the full manifest name,
            // with the namespace and folders joined by dots.
            return ImageSource.FromResource(Source, typeof(ImageResourceExtension).GetTypeInfo().Assembly);
        }

        object IMarkupExtension.ProvideValue(IServiceProvider serviceProvider)
        {
            return ProvideValue(serviceProvider);
        }
    }
}
