// Stand-in: Microsoft.VisualBasic.Compatibility.VB6.Support, the VB6 compatibility library, which
// is not part of Mono. Only Format and TwipsToPixelsX, with VB6's rules: in a date format "m"
// and "mm" are the month unless they follow an hour ("n" is the minute), and the named formats
// such as "Medium Date" (dd-MMM-yy). Other formats go to Microsoft.VisualBasic.Strings.Format.
using System;
using System.Globalization;
using System.Text;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace Microsoft.VisualBasic.Compatibility.VB6
{
    [StandardModule]
    public static class Support
    {
        const double TwipsPerPixel = 15; // 1440 twips an inch on a 96-dpi screen

        /// <summary>
        /// The ratio is fixed at 15 twips a pixel in this stub, so 1440 twips always give 96
        /// pixels; the VB6 compatibility library takes the ratio from the display's resolution.
        /// </summary>
        public static double TwipsToPixelsX(double X) => X / TwipsPerPixel;

        /// <summary>
        /// DayOfWeek and WeekOfYear are ignored in this stub, so week-based formats do not follow
        /// them as they do in the VB6 compatibility library.
        /// </summary>
        public static string Format(object Expression, string Style = "",
            FirstDayOfWeek DayOfWeek = FirstDayOfWeek.Sunday, FirstWeekOfYear WeekOfYear = FirstWeekOfYear.Jan1)
        {
            if (Expression == null || Expression is DBNull) return "";
            var culture = CultureInfo.CurrentCulture.DateTimeFormat;
            string pattern = null;
            switch ((Style ?? "").Trim().ToLowerInvariant())
            {
                case "medium date": pattern = "dd-MMM-yy"; break;
                case "long date": pattern = culture.LongDatePattern; break;
                case "short date": pattern = culture.ShortDatePattern; break;
                case "long time": pattern = culture.LongTimePattern; break;
                case "medium time": pattern = "hh:mm tt"; break;
                case "short time": pattern = "HH:mm"; break;
                case "general date": pattern = ""; break;
                default:
                    if (Expression is DateTime || (Style.IndexOfAny("dmyhnsDMYHNS".ToCharArray()) >= 0 && Style.IndexOfAny("0#".ToCharArray()) < 0))
                        pattern = DatePattern(Style);
                    break;
            }
            if (pattern == null || !Information.IsDate(Expression)) return Strings.Format(Expression, Style);
            var date = Conversions.ToDate(Expression);
            if (pattern == "") return date.TimeOfDay == TimeSpan.Zero ? date.ToString("d") : date.ToString("G");
            return date.ToString(pattern, CultureInfo.CurrentCulture);
        }

        /// <summary>A VB6 date format as a .NET custom date pattern.</summary>
        static string DatePattern(string style)
        {
            var sb = new StringBuilder();
            bool ampm = style.IndexOf("AM/PM", StringComparison.OrdinalIgnoreCase) >= 0;
            bool afterHour = false;
            for (int i = 0; i < style.Length;)
            {
                char c = style[i];
                if (string.Compare(style, i, "AM/PM", 0, 5, StringComparison.OrdinalIgnoreCase) == 0) { sb.Append("tt"); i += 5; continue; }
                if (c == '"' || c == '\'')
                {
                    int end = style.IndexOf(c, i + 1);
                    if (end < 0) end = style.Length;
                    sb.Append('\'').Append(style, i + 1, end - i - 1).Append('\'');
                    i = end + 1;
                    continue;
                }
                int n = 1;
                while (i + n < style.Length && char.ToLowerInvariant(style[i + n]) == char.ToLowerInvariant(c)) n++;
                switch (char.ToLowerInvariant(c))
                {
                    case 'd': sb.Append(n >= 5 ? "d" : new string('d', n)); afterHour = false; break;
                    case 'y': sb.Append(n >= 3 ? "yyyy" : "yy"); afterHour = false; break;
                    case 'h': sb.Append(new string(ampm ? 'h' : 'H', Math.Min(n, 2))); afterHour = true; break;
                    case 'n': sb.Append(new string('m', Math.Min(n, 2))); afterHour = false; break;
                    case 's': sb.Append(new string('s', Math.Min(n, 2))); afterHour = false; break;
                    case 'm':
                        sb.Append(afterHour && n <= 2 ? new string('m', n) : new string('M', Math.Min(n, 4)));
                        afterHour = false;
                        break;
                    case '/': case ':': case '-': case '.': case ' ': case ',':
                        sb.Append(c, n); // the culture's separators, in VB6 as in .NET
                        break;
                    default: sb.Append('\\').Append(c); if (n > 1) sb.Append(new string(c, n - 1)); break;
                }
                i += n;
            }
            return sb.ToString();
        }
    }
}
