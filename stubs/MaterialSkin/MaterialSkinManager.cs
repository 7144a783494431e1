// Stand-in for the MaterialSkin theme library (namespace MaterialSkin): the skin manager, its
// colour scheme and the enums the program names. The library itself needs gdi32/user32 calls and
// private fonts that Mono lacks; this one keeps the theme and colours and leaves the painting to
// managed code in the controls (Controls.cs). Enum values are the Material palette colours (RGB).
using System;
using System.Collections.Generic;
using System.Drawing;
using MaterialSkin.Controls;

namespace MaterialSkin
{
    public enum Primary { BlueGrey500 = 0x607D8B, BlueGrey800 = 0x37474F, BlueGrey900 = 0x263238 }

    public enum Accent { LightBlue200 = 0x81D4FA }

    public enum TextShade { WHITE = 0xFFFFFF }

    public enum MouseState { HOVER }

    public class ColorScheme
    {
        internal readonly Color PrimaryColor, DarkPrimaryColor, LightPrimaryColor, AccentColor, TextColor;

        public ColorScheme(Primary primary, Primary darkPrimary, Primary lightPrimary, Accent accent, TextShade textShade)
        {
            PrimaryColor = Rgb((int)primary);
            DarkPrimaryColor = Rgb((int)darkPrimary);
            LightPrimaryColor = Rgb((int)lightPrimary);
            AccentColor = Rgb((int)accent);
            TextColor = Rgb((int)textShade);
        }

        private static Color Rgb(int rgb) { return Color.FromArgb(unchecked((int)0xFF000000) | rgb); }
    }

    public class MaterialSkinManager
    {
        public enum Themes { LIGHT }

        private static readonly MaterialSkinManager instance = new MaterialSkinManager();
        private readonly List<MaterialForm> forms = new List<MaterialForm>();
        private Themes theme = Themes.LIGHT;
        private ColorScheme colorScheme = new ColorScheme(Primary.BlueGrey800, Primary.BlueGrey900, Primary.BlueGrey500, Accent.LightBlue200, TextShade.WHITE);

        public static MaterialSkinManager Instance { get { return instance; } }

        public Themes Theme
        {
            get { return theme; }
            set { theme = value; ApplyAll(); }
        }

        public ColorScheme ColorScheme
        {
            get { return colorScheme; }
            set { colorScheme = value; ApplyAll(); }
        }

        // The light theme's window background (Material grey 50).
        internal Color BackgroundColor { get { return Color.FromArgb(0xFA, 0xFA, 0xFA); } }

        public void AddFormToManage(MaterialForm form)
        {
            forms.Add(form);
            form.Disposed += (s, e) => forms.Remove(form);
            Apply(form);
        }

        private void ApplyAll()
        {
            foreach (var form in forms) Apply(form);
        }

        private void Apply(MaterialForm form)
        {
            form.BackColor = BackgroundColor;
            form.Invalidate(true);
        }
    }
}
