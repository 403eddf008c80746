/*
 * Runs one work routine twice, passing a different method through the Log delegate, so its
 * messages go first to the console, then to message boxes.
 */
using System;
using System.Windows.Forms;

namespace TestDelegate {
    internal static class Module1 {
        public delegate void Log(string Message);

        [STAThread()]
        public static void Main()
        {
            Console.WriteLine("Start Work 1");
            Work(LogConsole);
            Console.WriteLine("Work end Press Key");
            Console.ReadLine();
            Console.WriteLine("Start Work 2");
            // Each of the seven messages opens a modal box, so the work waits until each one is
            // closed.
            Work(LogMsgBox);
            Console.WriteLine("Work end Press Key");
            Console.ReadLine();
        }
        public static void Work(Log LogC)
        {
            LogC("Start Work");
            // The inclusive bound gives five steps, logged as Step0 to Step4.
            for (int a = 0; a <= 4; a++)
            {
                LogC("Step" + a);
            }
            LogC("End Work");
        }
        public static void LogConsole(string Message)
        {
            Console.WriteLine(Message);
        }
        public static void LogMsgBox(string Message)
        {
            MessageBox.Show(Message);
        }
    }
}
