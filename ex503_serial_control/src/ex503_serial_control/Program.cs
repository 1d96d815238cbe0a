/*
 * Runs the Windows Forms message loop on an STA thread with Form1 as main window.
 */
using System;
using System.Windows.Forms;

namespace ex503_serial_control
{
    static class Program
    {
        [STAThread]
        static void Main()
        {
            Application.EnableVisualStyles();
            Application.Run(new Form1());
        }
    }
}
