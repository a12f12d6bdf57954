using System;
using System.Runtime.CompilerServices;
using System.Threading.Tasks;
using Android.App;
using Android.Content;
using Android.Util;
using VelveRia;
using VelveRia.Services;
using Xamarin.Essentials;
using Xamarin.Forms;
using Xamarin.Forms.Internals;
using Xamarin.Forms.Platform.Android;
using Xunit;

namespace Supporters.Tests
{
    /// <summary>
    /// The Android head on the stand-in device: Forms starts as the app's activity starts it, with the
    /// head's assembly loaded (its Resource class set up), and a page's label gets its renderer.
    /// The other tests' platform is put back afterwards.
    /// </summary>
    public class DroidTests : IDisposable
    {
        readonly Context context = new Context();
        readonly IPlatformServices otherPlatform;

        public DroidTests()
        {
            try { otherPlatform = Device.PlatformServices; } catch (InvalidOperationException) { }
            RuntimeHelpers.RunClassConstructor(typeof(VelveRia.Droid.Resource).TypeHandle);
            Forms.Init(context, null);
        }

        public void Dispose() => Device.PlatformServices = otherPlatform;

        [Fact]
        public void BarcodeLabelIsDrawnInTheBarcodeFont()
        {
            var label = new BarcodeLabel { Text = "Ë5900011234567890Î", FontSize = 48 };

            var renderer = (LabelRenderer)Platform.CreateRendererWithContext(label, context);

            Assert.Equal("BarcodeLabelRenderer", renderer.GetType().Name);
            Assert.Equal(label.Text, renderer.Control.Text);
            Assert.Equal("code128.ttf", renderer.Control.Typeface.Source);
            Assert.Equal(200, renderer.Control.Typeface.Weight);
            Assert.False(renderer.Control.Typeface.IsItalic);
            Assert.Equal(ComplexUnitType.Dip, renderer.Control.TextSizeUnit);
            Assert.Equal(48f, renderer.Control.TextSize);
        }

        [Fact]
        public void DetachedRendererKeepsItsView()
        {
            var renderer = (LabelRenderer)Platform.CreateRendererWithContext(new BarcodeLabel { Text = "Ë1Î", FontSize = 30 }, context);

            renderer.SetElement(null);

            Assert.Null(renderer.Element);
            Assert.Equal("code128.ttf", renderer.Control.Typeface.Source);
        }
    }

    /// <summary>
    /// The app as the Droid head runs it: the head's activity starts Forms, so the head's services are those the
    /// app's code gets. The other tests' platform is put back afterwards.
    /// </summary>
    public class DroidAppTests : AppTest, IDisposable
    {
        readonly Activity activity = new Activity();
        readonly IPlatformServices otherPlatform = Device.PlatformServices;

        public DroidAppTests(SupportersApi api) : base(api)
        {
            Forms.Init(activity, null);
        }

        public void Dispose() => Device.PlatformServices = otherPlatform;

        [Fact]
        public async Task RefusedTokenSignsOutAndClosesTheApp()
        {
            var s = await api.NewSupporter();
            Assert.True(await IdentityService.Login(s.CardNumber, s.Password));
            // A change of password elsewhere ends the app's session.
            await api.Post(s, "supporters/auth/password", new { password = "new secret", confirm = "new secret" });

            await IdentityService.RefreshCurrentUser(true);

            Assert.Equal(string.Empty, Preferences.Get("AuthenticationToken", "kept"));
            Assert.Equal(string.Empty, Preferences.Get("CurrentSupporterId", "kept"));
            Assert.True(activity.IsFinishing);
        }
    }
}
