using System;
using System.Runtime.CompilerServices;
using Android.Content;
using Android.Util;
using VelveRia;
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
}
