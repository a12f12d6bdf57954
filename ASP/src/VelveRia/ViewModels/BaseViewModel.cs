namespace VelveRia.ViewModels
{
    /// <summary>
    /// The base of the page view models: IsBusy drives the pages' refresh indicators.
    /// </summary>
    public class BaseViewModel : ObservableObject
    {
        bool isBusy;
        public bool IsBusy
        {
            get => isBusy;
            set => SetProperty(ref isBusy, value);
        }

        string title = string.Empty;
        public string Title
        {
            get => title;
            set => SetProperty(ref title, value);
        }
    }
}
