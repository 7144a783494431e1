using System.Windows.Forms;
using System.Drawing;
public class CustomLabel : Label
{
    /// <summary>
    /// UserPaint makes OnPaint do the drawing, so the disabled branch below controls how the text
    /// looks.
    /// </summary>
    public CustomLabel() { SetStyle(ControlStyles.UserPaint, true); }
    protected override void OnPaint(PaintEventArgs e)
    {
        if (!Enabled)
        {
            StringFormat format = new StringFormat();
            format.Alignment = StringAlignment.Center;
            // The text's vertical centre sits 30 px above the bottom edge. For example, with
            // Height 100 and a text height of 20, the top is 100 - 30 - 10 = 60.
            SizeF strSize = e.Graphics.MeasureString(Text, Font);
            // Vertically centre within 60 px
            Rectangle targetHeader = new Rectangle(0, (int)(Height - 30 - strSize.Height / 2), Width, (int)strSize.Height);

            e.Graphics.DrawString(Text, Font, Brushes.Orange, targetHeader, format);
            format.Dispose();
        }
        else
        {
            base.OnPaint(e);
            // The value line sits along the bottom edge, under the button's name.
            TextRenderer.DrawText(e.Graphics, CustomNameAndValue, Font, new Rectangle(0, Height - Font.Height, Width, Font.Height), ForeColor, TextFormatFlags.HorizontalCenter);
        }
    }

    string customNameAndValue = "";
    /// <summary>
    /// The value text that sensors and triggers put on the button, e.g. "26,55.5".
    /// </summary>
    public string CustomNameAndValue
    {
        get { return customNameAndValue; }
        set { customNameAndValue = value ?? ""; Invalidate(); }
    }

    private Font FindBestFitFont(Graphics g, string text, Font font, Size proposedSize)
    {
        while (true)
        {
            // Compute actual size, shrink if needed
            SizeF size = g.MeasureString(text, font);
            if (size.Height <= proposedSize.Height && size.Width <= proposedSize.Width) return font;

            // Try a smaller font (90% of old size)
            var oldFont = font;
            font = new Font(font.Name, (float)(font.Size * 0.9), font.Style);
            // Each replaced font is disposed, including the caller's own font once the first
            // shrink happens.
            oldFont.Dispose();
        }
    }
}
