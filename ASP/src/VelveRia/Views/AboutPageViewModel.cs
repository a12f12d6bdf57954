/*
 * Exposes Statics.BuildInfo as a read-only Version property, read again on each access.
 */
using System;
using VelveRia.ViewModels;
using Xamarin.Essentials;

namespace VelveRia.Views
{
    public class AboutPageViewModel : BaseViewModel
    {
        public string Version => Statics.BuildInfo;
    }
}
