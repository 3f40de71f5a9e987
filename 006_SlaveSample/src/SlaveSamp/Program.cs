/*
 * Runs a SlaveSamp form in an STA thread's message loop.
 */
using System;
using System.Windows.Forms;

namespace SlaveSample
{
    static class Program
    {
        [STAThread]
        static void Main()
        {
            Application.Run(new SlaveSamp());
        }
    }
}
