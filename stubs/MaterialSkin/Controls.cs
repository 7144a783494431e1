// Stand-in for the MaterialSkin controls (namespace MaterialSkin.Controls). Each derives from the
// WinForms control it looks like, so the members the designers set on the base control work and
// a MaterialCheckBox is a CheckBox. Painting is managed only: the form draws the Material title
// band (the designers place content below its 64 pixels), the buttons draw themselves in the
// manager's colour scheme; labels, check boxes and text fields paint as their base controls.
using System.Drawing;
using System.Windows.Forms;

namespace MaterialSkin.Controls
{
    public class MaterialForm : Form
    {
        private const int StatusBarHeight = 24, ActionBarHeight = 40;

        public MaterialForm()
        {
            SetStyle(ControlStyles.ResizeRedraw, true);
        }

        // Whether the user may resize the window.
        public bool Sizable
        {
            get { return FormBorderStyle == FormBorderStyle.Sizable; }
            set { FormBorderStyle = value ? FormBorderStyle.Sizable : FormBorderStyle.FixedSingle; }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var scheme = MaterialSkinManager.Instance.ColorScheme;
            using (var dark = new SolidBrush(scheme.DarkPrimaryColor))
            using (var primary = new SolidBrush(scheme.PrimaryColor))
            {
                e.Graphics.FillRectangle(dark, 0, 0, ClientSize.Width, StatusBarHeight);
                e.Graphics.FillRectangle(primary, 0, StatusBarHeight, ClientSize.Width, ActionBarHeight);
            }
            var title = new Rectangle(14, StatusBarHeight, ClientSize.Width - 14, ActionBarHeight);
            TextRenderer.DrawText(e.Graphics, Text, Font, title, scheme.TextColor, TextFormatFlags.Left | TextFormatFlags.VerticalCenter);
        }

        protected override void OnTextChanged(System.EventArgs e)
        {
            base.OnTextChanged(e);
            Invalidate();
        }
    }

    public class MaterialRaisedButton : Button
    {
        public int Depth { get; set; }
        public MouseState MouseState { get; set; }
        // A primary button is filled with the scheme's primary colour.
        public bool Primary { get; set; }

        protected override void OnPaint(PaintEventArgs e)
        {
            var scheme = MaterialSkinManager.Instance.ColorScheme;
            ButtonPainter.Paint(this, e.Graphics, Primary ? scheme.PrimaryColor : BackColor, Primary ? scheme.TextColor : ForeColor);
        }
    }

    public class MaterialFlatButton : Button
    {
        public int Depth { get; set; }
        public MouseState MouseState { get; set; }
        // A primary flat button writes its text in the scheme's primary colour.
        public bool Primary { get; set; }

        protected override void OnPaint(PaintEventArgs e)
        {
            // Flat: no fill of its own, the container's background shows.
            ButtonPainter.Paint(this, e.Graphics, Parent != null ? Parent.BackColor : BackColor, Primary ? MaterialSkinManager.Instance.ColorScheme.PrimaryColor : ForeColor);
        }
    }

    internal static class ButtonPainter
    {
        internal static void Paint(ButtonBase button, Graphics g, Color back, Color fore)
        {
            g.Clear(back);
            if (!button.Enabled) fore = SystemColors.GrayText;
            TextRenderer.DrawText(g, button.Text, button.Font, button.ClientRectangle, fore,
                TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter | TextFormatFlags.WordBreak);
            if (button.Focused)
                ControlPaint.DrawFocusRectangle(g, Rectangle.Inflate(button.ClientRectangle, -2, -2));
        }
    }

    public class MaterialLabel : Label
    {
        public int Depth { get; set; }
        public MouseState MouseState { get; set; }
    }

    public class MaterialCheckBox : CheckBox
    {
        public MouseState MouseState { get; set; }
        // The press animation; there is none here.
        public bool Ripple { get; set; }
    }

    public class MaterialSingleLineTextField : TextBox
    {
        public int Depth { get; set; }
        public MouseState MouseState { get; set; }
        // The cue text of an empty field: kept only, as Mono's TextBox draws no cue text.
        public string Hint { get; set; }
    }
}
