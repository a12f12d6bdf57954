// Stand-in for a Xamarin.Forms platform head (the app's Android head can't run here): what a device
// does for the app, without a screen. It fills Device.PlatformServices (main thread, timers, sizes,
// storage), answers the alerts and prompts that pages show, tells pages when they appear, and lets the
// example program and the tests read the screen and tap on it as a user would.
using System;
using System.Collections.Concurrent;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net.Http;
using System.Reflection;
using System.Security.Cryptography;
using System.Text;
using System.Threading;
using System.Threading.Tasks;
using Xamarin.Forms.Internals;

namespace Xamarin.Forms.Platform.Headless
{
    public static class HeadlessPlatform
    {
        static Page shownPage;

        /// <summary>
        /// The alerts and prompts shown so far, as "title: message".
        /// </summary>
        public static ConcurrentQueue<string> Shown { get; } = new ConcurrentQueue<string>();

        /// <summary>
        /// The user's next answers to prompts (null: cancel); with none queued the user cancels.
        /// </summary>
        public static ConcurrentQueue<string> PromptAnswers { get; } = new ConcurrentQueue<string>();

        /// <summary>
        /// What Forms.Init does on a device: the platform services, the system resources, the
        /// idiom; then alerts and prompts are answered.
        /// </summary>
        public static void Init()
        {
            Device.PlatformServices = new PlatformServices();
            Device.SetIdiom(TargetIdiom.Phone);
            DependencyService.Register<ISystemResourcesProvider, SystemResourcesProvider>();

            MessagingCenter.Subscribe<Page, AlertArguments>(typeof(HeadlessPlatform), Page.AlertSignalName, (page, alert) =>
            {
                Shown.Enqueue($"{alert.Title}: {alert.Message}");
                // The user takes the accept button where there is one (an alert with one button is closed).
                alert.SetResult(alert.Accept != null);
            });
            MessagingCenter.Subscribe<Page, PromptArguments>(typeof(HeadlessPlatform), Page.PromptSignalName, (page, prompt) =>
            {
                Shown.Enqueue($"{prompt.Title}: {prompt.Message}");
                prompt.SetResult(PromptAnswers.TryDequeue(out string answer) ? answer : null);
            });
        }

        /// <summary>
        /// Shows the application's main page, and whatever page it puts in its place later.
        /// </summary>
        public static void Run(Application application)
        {
            application.PropertyChanged += (sender, e) =>
            {
                if (e.PropertyName == nameof(Application.MainPage))
                    Show(application.MainPage);
            };
            application.DescendantAdded += (sender, e) =>
            {
                if (e.Element is Page page)
                    page.IsPlatformEnabled = true;
            };
            application.SendStart();
            Show(application.MainPage);
        }

        static void Show(Page page)
        {
            if (shownPage is Shell oldShell)
                oldShell.PropertyChanged -= OnShellPropertyChanged;
            ((IPageController)shownPage)?.SendDisappearing();

            shownPage = page;
            page.IsPlatformEnabled = true;
            if (page is Shell shell)
            {
                shell.PropertyChanged += OnShellPropertyChanged;
                ShowContent(shell);
            }
            ((IPageController)page).SendAppearing();
        }

        /// <summary>
        /// A shell makes the page of its current content only when the platform shows it; the shell
        /// then tells the page that it appears (as it does for the pages it pushes).
        /// </summary>
        static void OnShellPropertyChanged(object sender, System.ComponentModel.PropertyChangedEventArgs e)
        {
            if (e.PropertyName == nameof(Shell.CurrentState))
                ShowContent((Shell)sender);
        }

        static void ShowContent(Shell shell)
        {
            var content = shell.CurrentItem?.CurrentItem?.CurrentItem;
            if (content != null)
                ((IShellContentController)content).GetOrCreateContent().IsPlatformEnabled = true;
        }

        /// <summary>
        /// The page on the screen.
        /// </summary>
        public static Page CurrentPage
        {
            get
            {
                Page page = Application.Current?.MainPage;
                if (page is Shell shell)
                    return shell.CurrentPage;
                return page;
            }
        }

        /// <summary>
        /// Waits, up to timeout seconds, until condition holds; false if it never did.
        /// </summary>
        public static bool WaitFor(Func<bool> condition, double timeout = 20)
        {
            var end = DateTime.Now.AddSeconds(timeout);
            while (DateTime.Now < end)
            {
                try
                {
                    if (condition())
                        return true;
                }
                catch (Exception)
                {
                }
                Thread.Sleep(50);
            }
            return false;
        }

        /// <summary>
        /// Waits until a page of type T is on the screen and returns it.
        /// </summary>
        public static T WaitForPage<T>(double timeout = 20) where T : Page
        {
            if (!WaitFor(() => CurrentPage is T, timeout))
                throw new TimeoutException($"{typeof(T).Name} did not show; the screen shows {CurrentPage?.GetType().Name}: {Describe(CurrentPage)}");
            return (T)CurrentPage;
        }

        /// <summary>
        /// A tap on an element: a button's click, a check box's or switch's toggle, or the element's
        /// tap gesture (or that of the nearest parent that has one).
        /// </summary>
        public static void Tap(Element element)
        {
            if (element is Button button)
            {
                if (button.IsEnabled)
                    ((IButtonController)button).SendClicked();
                return;
            }
            if (element is CheckBox checkBox)
            {
                checkBox.IsChecked = !checkBox.IsChecked;
                return;
            }
            if (element is Switch toggle)
            {
                toggle.IsToggled = !toggle.IsToggled;
                return;
            }
            for (Element e = element; e != null; e = e.Parent)
            {
                var tap = (e as View)?.GestureRecognizers.OfType<TapGestureRecognizer>().FirstOrDefault();
                if (tap != null)
                {
                    tap.SendTapped((View)e);
                    return;
                }
            }
            throw new ArgumentException($"Nothing to tap on {element}");
        }

        /// <summary>
        /// A tap on a list's row.
        /// </summary>
        public static void TapItem(ListView list, object item)
        {
            var items = list.ItemsSource.Cast<object>().ToList();
            list.NotifyRowTapped(items.IndexOf(item), null);
        }

        /// <summary>
        /// A tap on a toolbar item.
        /// </summary>
        public static void Tap(ToolbarItem item)
        {
            ((IMenuItemController)item).Activate();
        }

        /// <summary>
        /// The element that the page names (x:Name), or the first one in the page's tree whose text
        /// is text.
        /// </summary>
        public static T Find<T>(Element root, string nameOrText) where T : Element
        {
            var named = root.FindByName<T>(nameOrText);
            if (named != null)
                return named;
            return Elements(root).OfType<T>().FirstOrDefault(e => TextOf(e) == nameOrText)
                ?? throw new ArgumentException($"No {typeof(T).Name} '{nameOrText}' on {root?.GetType().Name}: {Describe(root)}");
        }

        /// <summary>
        /// The visible texts of the page, in order: titles, labels, entries, buttons.
        /// </summary>
        public static string Describe(Element root)
        {
            if (root == null)
                return "(nothing)";
            var texts = new List<string>();
            if (root is Page page && !string.IsNullOrEmpty(page.Title))
                texts.Add("[" + page.Title + "]");
            foreach (var e in Elements(root))
            {
                if (e is VisualElement v && !IsShown(v))
                    continue;
                string text = TextOf(e);
                if (!string.IsNullOrWhiteSpace(text) && text.All(c => c < '\uE000' || c > '\uF8FF'))
                    texts.Add(e is Button ? "<" + text + ">" : e is Entry ? "{" + text + "}" : text);
            }
            return string.Join(" | ", texts);
        }

        static bool IsShown(VisualElement element)
        {
            for (Element e = element; e != null; e = e.Parent)
            {
                if (e is VisualElement v && !v.IsVisible)
                    return false;
            }
            return true;
        }

        static string TextOf(Element element)
        {
            switch (element)
            {
                case Label label:
                    return label.FormattedText != null
                        ? string.Concat(label.FormattedText.Spans.Select(s => s.Text))
                        : label.Text;
                case Button button:
                    return button.Text;
                case InputView input:
                    return (input as Entry)?.Text ?? (input as Editor)?.Text ?? (input as SearchBar)?.Text;
                default:
                    return null;
            }
        }

        /// <summary>
        /// The elements under root, depth first, with the rows that lists and bindable layouts show
        /// for their items.
        /// </summary>
        public static IEnumerable<Element> Elements(Element root)
        {
            yield return root;
            List<Element> children = null;
            // The app fills its lists from other threads: a list that changes while it is read is read again.
            for (int tries = 0; children == null; tries++)
            {
                try
                {
                    if (root is ListView list)
                        children = new[] { list.HeaderElement }.Concat(list.TemplatedItems.Cast<Cell>().Select(c => c is ViewCell vc ? (Element)vc.View : c))
                            .Concat(new[] { list.FooterElement }).ToList();
                    else
                        children = ((IElementController)root).LogicalChildren.ToList();
                }
                catch (InvalidOperationException) when (tries < 10)
                {
                    Thread.Sleep(20);
                }
            }
            if (root is ContentView contentView && contentView.Content != null && !children.Contains(contentView.Content))
                children.Add(contentView.Content);
            foreach (var child in children)
            {
                if (child == null)
                    continue;
                foreach (var e in Elements(child))
                    yield return e;
            }
        }
    }

    class PlatformServices : IPlatformServices
    {
        public bool IsInvokeRequired => false;

        public string RuntimePlatform => Device.Android;

        public OSAppTheme RequestedTheme => OSAppTheme.Light;

        /// <summary>
        /// The headless platform has no UI thread of its own: work for the main thread runs at once.
        /// </summary>
        public void BeginInvokeOnMainThread(Action action) => action();

        public Ticker CreateTicker() => new HeadlessTicker();

        public Assembly[] GetAssemblies() => AppDomain.CurrentDomain.GetAssemblies();

        public string GetHash(string input) => GetMD5Hash(input);

        public string GetMD5Hash(string input)
        {
            using (var md5 = MD5.Create())
                return string.Concat(md5.ComputeHash(Encoding.UTF8.GetBytes(input)).Select(b => b.ToString("x2")));
        }

        public double GetNamedSize(NamedSize size, Type targetElementType, bool useOldSizes)
        {
            switch (size)
            {
                case NamedSize.Micro: return 10;
                case NamedSize.Small: return 12;
                case NamedSize.Medium: return 16;
                case NamedSize.Large: return 20;
                case NamedSize.Title: return 24;
                case NamedSize.Subtitle: return 18;
                default: return 14;
            }
        }

        public Color GetNamedColor(string name) => Color.Default;

        public async Task<Stream> GetStreamAsync(Uri uri, CancellationToken cancellationToken)
        {
            using (var client = new HttpClient())
                return new MemoryStream(await client.GetByteArrayAsync(uri));
        }

        public IIsolatedStorageFile GetUserStoreForApplication() => new FolderStorage();

        public void OpenUriAction(Uri uri) => Console.WriteLine($"[open] {uri}");

        public void StartTimer(TimeSpan interval, Func<bool> callback)
        {
            Timer timer = null;
            timer = new Timer(_ =>
            {
                if (!callback())
                    timer.Dispose();
            }, null, interval, interval);
        }

        public void QuitApplication()
        {
        }

        /// <summary>
        /// Nothing is measured without a screen.
        /// </summary>
        public SizeRequest GetNativeSize(VisualElement view, double widthConstraint, double heightConstraint) => new SizeRequest(Size.Zero);
    }

    /// <summary>
    /// Drives the animations with a 16 ms timer.
    /// </summary>
    class HeadlessTicker : Ticker
    {
        Timer timer;

        protected override void EnableTimer()
        {
            timer = new Timer(_ => SendSignals(), null, 0, 16);
        }

        protected override void DisableTimer()
        {
            timer?.Dispose();
            timer = null;
        }
    }

    /// <summary>
    /// The application's store (Forms caches downloaded images there): a folder under the temporary
    /// folder.
    /// </summary>
    class FolderStorage : IIsolatedStorageFile
    {
        static readonly string root = Path.Combine(Path.GetTempPath(), "xamarin-forms-headless");

        string PathOf(string path) => Path.Combine(root, path);

        public Task CreateDirectoryAsync(string path)
        {
            Directory.CreateDirectory(PathOf(path));
            return Task.CompletedTask;
        }

        public Task<bool> GetDirectoryExistsAsync(string path) => Task.FromResult(Directory.Exists(PathOf(path)));

        public Task<bool> GetFileExistsAsync(string path) => Task.FromResult(File.Exists(PathOf(path)));

        public Task<DateTimeOffset> GetLastWriteTimeAsync(string path) => Task.FromResult(new DateTimeOffset(File.GetLastWriteTimeUtc(PathOf(path))));

        public Task<Stream> OpenFileAsync(string path, FileMode mode, FileAccess access) => OpenFileAsync(path, mode, access, FileShare.Read);

        public Task<Stream> OpenFileAsync(string path, FileMode mode, FileAccess access, FileShare share)
        {
            Directory.CreateDirectory(Path.GetDirectoryName(PathOf(path)));
            return Task.FromResult<Stream>(new FileStream(PathOf(path), mode, access, share));
        }
    }

    public class SystemResourcesProvider : ISystemResourcesProvider
    {
        public IResourceDictionary GetSystemResources() => new ResourceDictionary();
    }
}
