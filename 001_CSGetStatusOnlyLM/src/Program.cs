/*
 * Starts the WinForms message loop with CSGetStatusOnlyForm as the main window.
 */
using System;
using System.Windows.Forms;

namespace CSGetStatusOnlyLM
{
    static class Program
    {
        [STAThread]
        static void Main()
        {
            Application.Run(new CSGetStatusOnlyForm());
        }
    }
}
