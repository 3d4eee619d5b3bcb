/*
 * The tests start the built program as its own process and check the lines it prints. Run collects
 * standard output until a marker line appears. CopyOfProgramWithout builds a temporary folder
 * lacking one file so that a failure can be provoked. Count tallies lines by their opening text.
 * One test runs the build folder as it is, and the other two use copies that lack the compiler or
 * the C source.
 */
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Threading;
using Xunit;

namespace KFlopTCCTester.Tests
{
    // Application.ExecutablePath in a test host is the host's, so the built program runs as a
    // process, under mono with MONO_IOMAP=all and the display of the test run.
    public class ProgramTests
    {
        private static readonly string ProgramFolder = AppDomain.CurrentDomain.BaseDirectory;

        // Reads what the program prints until a line holds lastLine, then ends it: the window
        // stays open after the Load handler.
        private static List<string> Run(string folder, string lastLine)
        {
            var start = new ProcessStartInfo("mono", "KFlopTCCTester.exe")
            {
                WorkingDirectory = folder,
                UseShellExecute = false,
                RedirectStandardOutput = true
            };
            start.EnvironmentVariables["MONO_IOMAP"] = "all";
            var lines = new List<string>();
            using (Process program = Process.Start(start))
            using (new Timer(_ => { try { program.Kill(); } catch { } }, null, 60000, Timeout.Infinite))
            {
                string line;
                while ((line = program.StandardOutput.ReadLine()) != null)
                {
                    lines.Add(line);
                    if (line.Contains(lastLine))
                    {
                        program.Kill();
                        break;
                    }
                }
            }
            // When the marker was found, it is the last line in the list.
            return lines;
        }

        private static string CopyOfProgramWithout(string left)
        {
            string copy = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());
            // The C_Code subfolder is made first so that copying C_Code/SomethingSimple.c has a
            // folder to land in.
            Directory.CreateDirectory(Path.Combine(copy, "C_Code"));
            foreach (string file in new[] { "KFlopTCCTester.exe", "KMotion_dotNet.dll", "tcc67.exe", "C_Code/SomethingSimple.c" })
            {
                // The comparison is exact, so passing "tcc67.exe" leaves out only the compiler,
                // and a name not in the list leaves nothing out.
                if (file != left)
                {
                    File.Copy(Path.Combine(ProgramFolder, file), Path.Combine(copy, file));
                }
            }
            return copy;
        }

        private static int Count(List<string> lines, string start)
        {
            return lines.Count(line => line.StartsWith(start));
        }

        [Fact]
        public void ReportsTheBoardAndCompilesFiveHundredTimes()
        {
            // Reading stops on the 500th success line; the trailing space keeps the marker from
            // matching a longer number that merely begins with 500.
            List<string> lines = Run(ProgramFolder, "Successful compilation/download #500 ");
            // The first line is skipped unchecked, and the fourth line is also not checked.
            Assert.Equal(new[] { "  Boards total: 1", "  Board ID: 1" }, lines.Skip(1).Take(2));
            Assert.Equal("  Board is connected: True", lines[4]);
            Assert.Equal("  Board is ready: 1", lines[5]);
            Assert.Equal(500, Count(lines, "Successful compilation/download #"));
            Assert.Equal(500, Count(lines, "Controller Message received: "));
            // The last line is the marker line, which ends with the .out path returned for the
            // source in C_Code.
            Assert.EndsWith(@"\C_Code\SomethingSimple.out>", lines.Last());
        }

        [Fact]
        public void StopsAtOnceWhenTheCompilerIsMissing()
        {
            // The first line containing "missing" ends the run, so it must be the stop message and
            // come before any success.
            List<string> lines = Run(CopyOfProgramWithout("tcc67.exe"), "missing");
            Assert.Equal("ERROR: TCC67.exe is missing on attempt #1. Stop attempting compiles.", lines.Last());
            Assert.Equal(0, Count(lines, "Successful"));
        }

        [Fact]
        public void TrapsEveryFailedAttemptAndGoesOn()
        {
            // Every one of the 500 attempts must fail and be trapped, because the C source is
            // absent from this copy.
            List<string> lines = Run(CopyOfProgramWithout("C_Code/SomethingSimple.c"), "EXECUTION #500");
            Assert.Equal(500, Count(lines, "ERROR TRAPPED ATTEMPTING EXECUTION #"));
            Assert.Equal(0, Count(lines, "Successful"));
        }
    }
}
