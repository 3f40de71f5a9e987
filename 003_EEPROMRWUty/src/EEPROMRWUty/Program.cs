/*
 * Runs an EEPROMRWUty form in an STA thread's message loop.
 */
using System;
using System.Windows.Forms;

namespace EEPROMRWUty
{
    static class Program
    {
        [STAThread]
        static void Main()
        {
            Application.Run(new EEPROMRWUty());
        }
    }
}
