/*
 * Shows BarcodeLabel on Android as a native label drawn in a bundled barcode font, so its text
 * appears as barcode symbols at the element's font size.
 */
using Android.Content;
using Android.Graphics;
using VelveRia.Droid.CustomRenderers;
using VelveRia;
using Xamarin.Forms;
using Xamarin.Forms.Platform.Android;

[assembly: ExportRenderer(typeof(BarcodeLabel), typeof(BarcodeLabelRenderer))]
namespace VelveRia.Droid.CustomRenderers

{
    class BarcodeLabelRenderer : LabelRenderer
    {
        public BarcodeLabelRenderer(Context context) : base(context)
        {
        }

        protected override void OnElementChanged(ElementChangedEventArgs<Label> e)
        {
            base.OnElementChanged(e);

            // A null NewElement means the renderer is being detached, so no styling is applied.
            if (e.NewElement == null) return;

            Control.SetTextSize(Android.Util.ComplexUnitType.Dip, (float)e.NewElement.FontSize);

            // Loads code128.ttf from the app assets and derives a weight-200, non-italic typeface
            // from it.
            Typeface typeface = Typeface.Create(Typeface.CreateFromAsset(Control.Context.Assets, "code128.ttf"), 200, false);

            Control.SetTypeface(typeface,  TypefaceStyle.Normal);
            

        }
    }
}
