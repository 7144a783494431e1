using System;
using System.Windows.Forms;

namespace CQIControlExample
{
    static class Program
    {
        // Opens the circuit dialog the way its owning program would; label1 closes it with DialogResult.OK.
        [STAThread]
        static void Main()
        {
            Application.EnableVisualStyles();
            using (CQIControl.fmMain dialog = new CQIControl.fmMain())
                Console.WriteLine(dialog.ShowDialog());
        }
    }
}
