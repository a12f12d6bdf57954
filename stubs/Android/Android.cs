// Stands in for Mono.Android, the Android device and its API, which can't be had here: only the members that
// VelveRia.Droid calls. A plain stand-in: a view keeps what it is told to show (text, size, typeface) so that
// a caller can see what the device would draw, and an activity keeps whether it was asked to finish.
namespace Android.Content
{
    public class Context
    {
        public Res.AssetManager Assets { get; } = new Res.AssetManager();
    }
}

namespace Android.App
{
    /// <summary>A screen of the app.</summary>
    public class Activity : Content.Context
    {
        public bool IsFinishing { get; private set; }

        /// <summary>Finishes this activity and those below it in its task that share its affinity.</summary>
        public void FinishAffinity()
        {
            IsFinishing = true;
        }
    }
}

namespace Android.Content.Res
{
    /// <summary>The files an app ships in its Assets folder, opened by name.</summary>
    public class AssetManager
    {
    }
}

namespace Android.OS
{
    public class Bundle
    {
    }
}

namespace Android.Graphics
{
    public enum TypefaceStyle
    {
        Normal = 0,
        Bold = 1,
        Italic = 2,
        BoldItalic = 3
    }

    public class Typeface
    {
        Typeface(string source, int weight, bool italic, TypefaceStyle style)
        {
            Source = source;
            Weight = weight;
            IsItalic = italic;
            Style = style;
        }

        /// <summary>The stand-in's record of the font file the typeface was made from.</summary>
        public string Source { get; }
        public int Weight { get; }
        public bool IsItalic { get; }
        public TypefaceStyle Style { get; }

        public static Typeface CreateFromAsset(Content.Res.AssetManager mgr, string path) => new Typeface(path, 400, false, TypefaceStyle.Normal);

        /// <summary>API level 28: the family of another typeface at a weight (1 to 1000) and slant.</summary>
        public static Typeface Create(Typeface family, int weight, bool italic) =>
            new Typeface(family.Source, weight, italic, (weight >= 600 ? TypefaceStyle.Bold : TypefaceStyle.Normal) | (italic ? TypefaceStyle.Italic : TypefaceStyle.Normal));
    }
}

namespace Android.Util
{
    public enum ComplexUnitType
    {
        Px = 0,
        Dip = 1,
        Sp = 2,
        Pt = 3,
        In = 4,
        Mm = 5
    }
}

namespace Android.Runtime
{
    public static class ResourceIdManager
    {
        /// <summary>
        /// Copies the app's final resource ids into the Resource classes of its libraries. The Droid head is the only
        /// assembly with a Resource class here, and its ids are already final, so there is nothing to copy.
        /// </summary>
        public static void UpdateIdValues()
        {
        }
    }
}

namespace Android.Widget
{
    public class TextView
    {
        public TextView(Content.Context context)
        {
            Context = context;
        }

        public Content.Context Context { get; }
        public string Text { get; set; }
        public float TextSize { get; private set; }
        /// <summary>The stand-in's record of the unit given with the last text size.</summary>
        public Util.ComplexUnitType TextSizeUnit { get; private set; }
        public Graphics.Typeface Typeface { get; private set; }

        public void SetTextSize(Util.ComplexUnitType unit, float size)
        {
            TextSizeUnit = unit;
            TextSize = size;
        }

        public void SetTypeface(Graphics.Typeface tf, Graphics.TypefaceStyle style)
        {
            Typeface = style == Graphics.TypefaceStyle.Normal ? tf : Graphics.Typeface.Create(tf, (style & Graphics.TypefaceStyle.Bold) != 0 ? 700 : tf.Weight, (style & Graphics.TypefaceStyle.Italic) != 0);
        }
    }
}
