// The supporter-card app run as a device runs it, on the headless platform stand-in: the app starts
// against the supporters API, and a new user goes from the start page to the logged-out shell and the
// login; each screen is printed. With a card number and password it also logs in and shows the timeline.
//   dotnet run --project ASP/src/VelveRia/Example -- [API address] [card number] [password]
using System;
using VelveRia;
using VelveRia.Data;
using VelveRia.Views;
using Xamarin.Forms;
using Xamarin.Forms.Platform.Headless;

HeadlessPlatform.Init();
RESTClient.APIHost = args.Length > 0 ? args[0] : "http://127.0.0.1:8083/";
HeadlessPlatform.Run(new App());

var walkthrough = HeadlessPlatform.WaitForPage<WalkthroughPage>();
Print(walkthrough);
HeadlessPlatform.Tap(HeadlessPlatform.Find<Button>(walkthrough, "Login"));

var login = HeadlessPlatform.WaitForPage<LoginPage>();
Print(login);
if (args.Length >= 3)
{
    HeadlessPlatform.Find<Entry>(login, "txtUsername").Text = args[1];
    HeadlessPlatform.Find<Entry>(login, "txtPassword").Text = args[2];
    var submit = HeadlessPlatform.Find<Button>(login, "btnSubmit");
    HeadlessPlatform.Tap(submit);

    // The timeline, or the login page again when the card number and password were refused.
    HeadlessPlatform.WaitFor(() => HeadlessPlatform.CurrentPage is HomePage || submit.IsEnabled);
    if (HeadlessPlatform.CurrentPage is HomePage home)
    {
        var timeline = (VelveRia.ViewModels.HomePageViewModel)home.BindingContext;
        HeadlessPlatform.WaitFor(() => home.Title?.StartsWith("Hi ") == true && !timeline.IsBusy && timeline.NewsListItems.Count > 0, 10);
    }
    Print(HeadlessPlatform.CurrentPage);
}
while (HeadlessPlatform.Shown.TryDequeue(out string alert))
    Console.WriteLine("alert: " + alert);

static void Print(Page page) => Console.WriteLine($"{Application.Current.MainPage.GetType().Name} > {page.GetType().Name}: {HeadlessPlatform.Describe(page)}");
