// Stand-in: iTextSharp 4.x's iTextSharp.text.Color, which the served iTextSharp.LGPLv2.Core
// renamed BaseColor. Only the constants and constructors the code calls.
namespace iTextSharp.text
{
    public class Color : BaseColor
    {
        public static readonly Color BLACK = new Color(0, 0, 0);
        public static readonly Color WHITE = new Color(255, 255, 255);
        public static readonly Color BLUE = new Color(0, 0, 255);
        public static readonly Color RED = new Color(255, 0, 0);
        public static readonly Color DARK_GRAY = new Color(64, 64, 64);
        public static readonly Color LIGHT_GRAY = new Color(192, 192, 192);

        public Color(int red, int green, int blue) : base(red, green, blue) { }
        public Color(System.Drawing.Color color) : base(color.R, color.G, color.B) { }
    }
}
