/*
 * Shows the walkthrough carousel, advances it automatically while the page is visible, and sends
 * login and signup taps to their Shell routes. OnAppearing starts a one-second timer whose
 * callback counts ticks, and the position-change handler zeroes that count. OnDisappearing clears
 * isDisplayed, so the next tick ends that timer.
 */
using VelveRia.ViewModels;
using System;
using System.ComponentModel;
using Xamarin.CommunityToolkit.Behaviors;
using Xamarin.Forms;
using Xamarin.Forms.GoogleMaps;
using Xamarin.Forms.Maps;
using Xamarin.Forms.Xaml;
namespace VelveRia.Views
{
    [XamlCompilation(XamlCompilationOptions.Compile)]
    public partial class WalkthroughPage : ContentPage
    {
        WalkthroughViewModel _viewModel;
        /// <summary>
        /// Seconds counted since the carousel position last changed.
        /// </summary>
        int ticks;
        bool isDisplayed;
        public WalkthroughPage()
        {
            InitializeComponent();
            ticks = 0;
            BindingContext = _viewModel = new WalkthroughViewModel();
        }
        protected override void OnAppearing()
        {
            base.OnAppearing();
            isDisplayed = true;
            Device.StartTimer(new TimeSpan(0, 0, 1), CarouselTimer_Tick);
        }
        protected override void OnDisappearing()
        {
            base.OnDisappearing();
            isDisplayed = false;
        }
        private void wtSignUp_Tapped(object sender, EventArgs e)
        {
            
            
        }
        private void wtLogin_Tapped(object sender, EventArgs e)
        {
           Shell.Current.GoToAsync("LoginPage");
        }
        private void oCarouselViewControl_PropertyChanged(object sender, PropertyChangedEventArgs e)
        {
            if (e.PropertyName == "Position")
            {
                ticks = 0;
            }
        }
        bool CarouselTimer_Tick()
        {
            ticks++;
            // This checks for exactly 8, so a later advance depends on the position-change handler
            // resetting ticks. With 3 items, position 2 fails 2 < 2, so the carousel wraps to 0.
            if (ticks == 8 && isDisplayed)
            {
                if (oCarouselViewControl.Position < _viewModel.WalkthroughItems.Count - 1)
                {
                    oCarouselViewControl.Position = oCarouselViewControl.Position + 1;
                }
                else
                {
                    oCarouselViewControl.Position = 0;
                }
            }
            // Returning false stops Device.StartTimer from scheduling this callback again.
            return isDisplayed;
        }

        private void btnSignUp_Clicked(object sender, EventArgs e)
        {
            Shell.Current.GoToAsync("SignupPage");
        }
    }
}
