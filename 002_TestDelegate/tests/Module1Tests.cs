/*
 * Checks that Module1.Work passes its seven messages, in order, to whichever logging delegate it
 * is given. It runs once with the console logger, whose output is captured, and once with the
 * message-box logger, whose boxes a timer reads and closes.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Reflection;
using System.Windows.Forms;
using Xunit;

namespace TestDelegate.Tests
{
    public class Module1Tests
    {
        static readonly string[] Messages = { "Start Work", "Step0", "Step1", "Step2", "Step3", "Step4", "End Work" };

        [Fact]
        public void WorkWithLogConsoleWritesEachMessageInOrder()
        {
            var output = new StringWriter();
            var console = Console.Out;
            // Console output goes to an in-memory writer so the test can read exactly what
            // LogConsole wrote, and the finally block restores the old writer even if Work throws.
            Console.SetOut(output);
            try
            {
                Module1.Work(Module1.LogConsole);
            }
            finally
            {
                Console.SetOut(console);
            }
            // Each message ends with a newline, so the expected text runs "Start Work", newline,
            // "Step0", newline and so on, ending with "End Work" and a final newline.
            Assert.Equal(string.Join(Environment.NewLine, Messages) + Environment.NewLine, output.ToString());
        }

        [Fact]
        public void WorkWithLogMsgBoxShowsEachMessageInItsOwnBox()
        {
            // Mono's message box is a form that keeps its text in this field.
            var text = typeof(MessageBox).GetNestedType("MessageBoxForm", BindingFlags.NonPublic)
                .GetField("msgbox_text", BindingFlags.NonPublic | BindingFlags.Instance);
            var shown = new List<string>();
            var openAtOnce = new List<int>();
            // The timer ticks inside each box's modal loop: it notes the open box and closes it.
            using (var closer = new Timer { Interval = 100 })
            {
                closer.Tick += delegate
                {
                    var boxes = new List<Form>();
                    foreach (Form form in Application.OpenForms)
                        if (text.DeclaringType.IsInstanceOfType(form))
                            boxes.Add(form);
                    if (boxes.Count == 0)
                        return;
                    // Counting the open boxes on each tick lets the last assertion show that each
                    // box closes before the next one opens.
                    openAtOnce.Add(boxes.Count);
                    shown.Add((string) text.GetValue(boxes[0]));
                    boxes[0].Close();
                };
                closer.Start();
                Module1.Work(Module1.LogMsgBox);
            }
            Assert.Equal(Messages, shown);
            Assert.All(openAtOnce, count => Assert.Equal(1, count));
        }
    }
}
