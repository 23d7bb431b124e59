using System;
using System.Windows.Forms;

namespace ConnectionDesign
{
    static class Program
    {
        /// <summary>
        /// The program's start: the splice design window.
        /// </summary>
        [STAThread]
        static void Main()
        {
            Application.EnableVisualStyles();
            Application.SetCompatibleTextRenderingDefault(false);
            Application.Run(new Form1());
        }
    }
}
