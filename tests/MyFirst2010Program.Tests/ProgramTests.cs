/*
 * Runs the built MyFirst2010Program.exe under mono as a child process and passes only if the
 * program ends by itself within 20 seconds, returns exit code 0 and writes nothing to standard
 * error.
 */
using System;
using System.Diagnostics;
using System.IO;
using Microsoft.VisualStudio.TestTools.UnitTesting;

namespace MyFirst2010Program.Tests
{
    [TestClass]
    public class ProgramTests
    {
        [TestMethod]
        public void StartsMakesItsClassesAndEnds()
        {
            var exe = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "MyFirst2010Program.exe");
            var psi = new ProcessStartInfo("mono", "\"" + exe + "\"")
            {
                UseShellExecute = false,
                RedirectStandardOutput = true,
                RedirectStandardError = true
            };
            using (var p = Process.Start(psi))
            {
                // ReadToEnd returns once the child closes its error stream; the text read becomes
                // the failure message if the exit code is not 0.
                var errors = p.StandardError.ReadToEnd();
                Assert.IsTrue(p.WaitForExit(20000), "the program should end by itself");
                Assert.AreEqual(0, p.ExitCode, errors);
                Assert.AreEqual("", errors);
            }
        }
    }
}
