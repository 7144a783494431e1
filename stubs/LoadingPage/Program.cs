// Stand-in for LoadingPage.exe, the installation's splash program that CalneNix starts beside its
// exe while it loads and ends by name (KillLoadPage). A plain window saying "Loading..."; it closes
// itself after 15 s (Mono names the process mono-sgen, so KillLoadPage cannot find it), so one left behind (the program ended before killing it) goes too.
using System.Drawing;
using System.Windows.Forms;

static class Program
{
    static void Main()
    {
        var timer = new Timer { Interval = 15000, Enabled = true };
        timer.Tick += (s, e) => Application.Exit();
        Application.Run(new Form
        {
            FormBorderStyle = FormBorderStyle.None,
            StartPosition = FormStartPosition.CenterScreen,
            Size = new Size(240, 60),
            ShowInTaskbar = false,
            Controls = { new Label { Text = "Loading...", Dock = DockStyle.Fill, TextAlign = ContentAlignment.MiddleCenter } }
        });
    }
}
