using System;
using System.Diagnostics;
using Microsoft.VisualStudio.TestTools.UnitTesting;

namespace WindowsFormsDemo.Tests
{
    /// <summary>
    /// Windows Forms under Mono needs an X display: where DISPLAY is unset, the tests start their
    /// own Xvfb (it picks a free display number) and stop it at the end.
    /// </summary>
    [TestClass]
    public static class Display
    {
        private static Process xvfb;

        [AssemblyInitialize]
        public static void Start(TestContext context)
        {
            if (!string.IsNullOrEmpty(Environment.GetEnvironmentVariable("DISPLAY"))) return;
            var info = new ProcessStartInfo("Xvfb", "-displayfd 1 -screen 0 1024x768x24 -nolisten tcp")
            {
                UseShellExecute = false,
                RedirectStandardOutput = true
            };
            xvfb = Process.Start(info);
            var number = xvfb.StandardOutput.ReadLine();
            Assert.IsFalse(string.IsNullOrEmpty(number), "Xvfb gave no display number");
            Environment.SetEnvironmentVariable("DISPLAY", ":" + number.Trim());
        }

        [AssemblyCleanup]
        public static void Stop()
        {
            if (xvfb == null) return;
            xvfb.Kill();
            xvfb.WaitForExit();
            xvfb.Dispose();
        }
    }
}
