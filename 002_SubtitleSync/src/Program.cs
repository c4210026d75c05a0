/*
 * Enables visual styles, then runs FormSync as the main window until it closes.
 */
using System;
using System.Windows.Forms;

namespace Subtitle.Sync
{
    static class Program
    {
        [STAThread]
        static void Main()
        {
            Application.EnableVisualStyles();
            Application.Run(new FormSync());
        }
    }
}
