using System;

namespace VelveRia.ViewModels
{
    /// <summary>
    /// The article that NewsItemPage shows, from the "Link" query parameter.
    /// </summary>
    [Xamarin.Forms.QueryProperty(nameof(Link), nameof(Link))]
    public class NewsItemPageViewModel : BaseViewModel
    {
        string _link;
        public string Link
        {
            get => _link;
            set => SetProperty(ref _link, Uri.UnescapeDataString(value));
        }
    }
}
