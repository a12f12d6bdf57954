using System.Collections.Generic;
using System.Linq;
using System.Text;
using Xamarin.Forms;

namespace VelveRia.Extensions
{
    /// <summary>
    /// Formats an entry's text by Mask as it is typed: each X takes the next typed character, any
    /// other mask character is put in as it stands. With "XXX XXX XXXX", typing 0821234567 shows
    /// "082 123 4567"; text past the mask is dropped.
    /// </summary>
    public class MaskedEntryBehavior : Behavior<Entry>
    {
        public string Mask { get; set; }

        protected override void OnAttachedTo(Entry entry)
        {
            entry.TextChanged += OnEntryTextChanged;
            base.OnAttachedTo(entry);
        }

        protected override void OnDetachingFrom(Entry entry)
        {
            entry.TextChanged -= OnEntryTextChanged;
            base.OnDetachingFrom(entry);
        }

        void OnEntryTextChanged(object sender, TextChangedEventArgs e)
        {
            if (string.IsNullOrEmpty(e.NewTextValue) || string.IsNullOrEmpty(Mask))
                return;

            var typed = new Queue<char>(e.NewTextValue.Where(c => !Mask.Replace("X", "").Contains(c)));
            var text = new StringBuilder();
            foreach (char m in Mask)
            {
                if (typed.Count == 0)
                    break;
                text.Append(m == 'X' ? typed.Dequeue() : m);
            }

            var entry = (Entry)sender;
            if (entry.Text != text.ToString())
                entry.Text = text.ToString();
        }
    }

    /// <summary>
    /// Keeps an entry's text in capitals.
    /// </summary>
    public class UppercaseEntryBehaviour : Behavior<Entry>
    {
        protected override void OnAttachedTo(Entry entry)
        {
            entry.TextChanged += OnEntryTextChanged;
            base.OnAttachedTo(entry);
        }

        protected override void OnDetachingFrom(Entry entry)
        {
            entry.TextChanged -= OnEntryTextChanged;
            base.OnDetachingFrom(entry);
        }

        void OnEntryTextChanged(object sender, TextChangedEventArgs e)
        {
            var entry = (Entry)sender;
            if (e.NewTextValue != null && entry.Text != e.NewTextValue.ToUpper())
                entry.Text = e.NewTextValue.ToUpper();
        }
    }
}
