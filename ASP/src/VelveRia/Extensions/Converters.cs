using System;
using System.Globalization;
using System.Linq;
using System.Text;
using Xamarin.Forms;

namespace VelveRia.Extensions
{
    /// <summary>
    /// true gives false and false gives true, both ways.
    /// </summary>
    public class BooleanInverter : IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, CultureInfo culture)
        {
            return !(value is bool b && b);
        }

        public object ConvertBack(object value, Type targetType, object parameter, CultureInfo culture)
        {
            return !(value is bool b && b);
        }
    }

    /// <summary>
    /// A whole number with thousands separators: 12345 gives "12,345". Text that is not a number is
    /// shown as it is.
    /// </summary>
    public class ThousandSeperator : IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, CultureInfo culture)
        {
            if (value != null && long.TryParse(value.ToString(), out long number))
                return number.ToString("N0", culture);
            return value;
        }

        public object ConvertBack(object value, Type targetType, object parameter, CultureInfo culture)
        {
            throw new NotSupportedException();
        }
    }

    /// <summary>
    /// Turns a card number into the characters that the Code 128 font draws as its barcode: start
    /// code, data, check symbol (modulo 103) and stop code. A number of an even count of digits uses
    /// code set C (two digits a symbol); anything else uses code set B. Symbol values 0 to 94 are
    /// the characters 32 to 126, values 95 to 106 the characters 195 to 206.
    /// </summary>
    public class Code128BarcodeEncoder : IValueConverter
    {
        const int StartB = 104, StartC = 105, Stop = 106;

        public object Convert(object value, Type targetType, object parameter, CultureInfo culture)
        {
            string text = value as string;
            if (string.IsNullOrEmpty(text))
                return string.Empty;

            bool setC = text.Length % 2 == 0 && text.All(c => c >= '0' && c <= '9');
            var values = new System.Collections.Generic.List<int> { setC ? StartC : StartB };
            if (setC)
            {
                for (int i = 0; i < text.Length; i += 2)
                    values.Add((text[i] - '0') * 10 + (text[i + 1] - '0'));
            }
            else
            {
                values.AddRange(text.Select(c => c - 32));
            }

            int check = values[0];
            for (int i = 1; i < values.Count; i++)
                check += values[i] * i;
            values.Add(check % 103);
            values.Add(Stop);

            var barcode = new StringBuilder();
            foreach (int v in values)
                barcode.Append((char)(v < 95 ? v + 32 : v + 100));
            return barcode.ToString();
        }

        public object ConvertBack(object value, Type targetType, object parameter, CultureInfo culture)
        {
            throw new NotSupportedException();
        }
    }

    /// <summary>
    /// A card number in groups of four: "5900011234567890" gives "5900 0112 3456 7890".
    /// </summary>
    public class CardNumberFormatter : IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, CultureInfo culture)
        {
            string number = (value as string ?? string.Empty).Replace(" ", "");
            var formatted = new StringBuilder();
            for (int i = 0; i < number.Length; i++)
            {
                if (i > 0 && i % 4 == 0)
                    formatted.Append(' ');
                formatted.Append(number[i]);
            }
            return formatted.ToString();
        }

        public object ConvertBack(object value, Type targetType, object parameter, CultureInfo culture)
        {
            return (value as string ?? string.Empty).Replace(" ", "");
        }
    }

    /// <summary>
    /// The colour of a card's status: an active card in green, any other status in the danger
    /// colour.
    /// </summary>
    public class CardStatusColorConverter : IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, CultureInfo culture)
        {
            return string.Equals(value as string, "active", StringComparison.OrdinalIgnoreCase)
                ? Color.FromHex("#4CAF50")
                : ColourResources.CopyDanger;
        }

        public object ConvertBack(object value, Type targetType, object parameter, CultureInfo culture)
        {
            throw new NotSupportedException();
        }
    }
}
