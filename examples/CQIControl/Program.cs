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
            // The dialog's poll loop keeps one pool thread and each click takes another, while Mono's
            // HttpWebRequest waits on pool work too: with one pool thread per CPU a click's request times out.
            System.Threading.ThreadPool.SetMinThreads(16, 16);
            using (CQIControl.fmMain dialog = new CQIControl.fmMain())
                Console.WriteLine(dialog.ShowDialog());
        }
    }
}
