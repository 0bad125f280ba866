using System;
using System.Windows.Forms;

namespace WindowsFormsDemo
{
    /// <summary>
    /// Entry point. The main thread is marked STAThread because Windows Forms controls and the
    /// clipboard need a single-threaded apartment.
    /// </summary>
    static class Program
    {
        /// <summary>
        /// The main entry point for the application.
        /// </summary>
        [STAThread]
        static void Main()
        {
            Application.EnableVisualStyles();
            // Must run before any window is created, or the call throws.
            Application.SetCompatibleTextRenderingDefault(false);
            Application.Run(new Form1());
        }
    }
}
