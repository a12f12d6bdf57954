/*
 * Backs a two-tab page: the tab command picks which of two prebuilt views ViewContent exposes,
 * refreshes it via OnAppearing, and notifies bindings.
 */
using VelveRia.ViewModels;
using System.Windows.Input;
using Xamarin.Forms;
using Xamarin.Forms.Xaml;

namespace VelveRia.Views
{
	public class TestCardsPageViewModel : ObservableObject 
	{
        // below Property and field for Tab Button
        ContentView contentA, contentB;
		public  ContentView ViewContent { get; set; }
        /// <summary>
        /// 0 for the first tab, 1 for the second.
        /// </summary>
        public int SelectedColumnIndex { get; set; } = 0;

		
        public TestCardsPageViewModel()
		{
			contentA = new VelveRiaCardsContentView();
            contentB = new LinkedCardsContentView();
			
			ViewContent = contentA;
        }

		// command for the tab button press
        public ICommand TabButtonPressed =>
            new Command(componenttIdentifier => onTabPressed(componenttIdentifier));

		// Function that handle tabbutton press
        public void onTabPressed(object componentIdentifier)
        {
            // A non-string parameter, including null, is ignored with no notification.
            if (componentIdentifier is string)
            {
                switch (componentIdentifier as string)
                {
                    case "1":
						((VelveRiaCardsContentView)contentA)?.OnAppearing ();
                        ViewContent = contentA;
                        SelectedColumnIndex = 0;
                        break;

                    case "2":
						((LinkedCardsContentView)contentB)?.OnAppearing ();
						ViewContent = contentB;
                        SelectedColumnIndex = 1;
						break;
					// Any other string, such as "3", falls back to the first tab.
					default:
						((VelveRiaCardsContentView)contentA)?.OnAppearing();
						ViewContent = contentA;
						SelectedColumnIndex = 0;
						break;
				}

                // These auto-properties raise no change events themselves, so bindings update only
                // through these calls.
                this.OnPropertyChanged("ViewContent");
                this.OnPropertyChanged("SelectedColumnIndex");
            }
        }

        /// <summary>
        /// Refreshes both views, not only the visible one.
        /// </summary>
        public void onAppearing ()
		{
			((VelveRiaCardsContentView)contentA)?.OnAppearing();
			((LinkedCardsContentView)contentB)?.OnAppearing();
        }
    }
}
