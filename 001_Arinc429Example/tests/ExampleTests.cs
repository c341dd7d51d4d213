/*
 * Runs the built example program as a child process and checks what it prints. Run can set
 * CDEV_API_BOARDS, requires exit code zero and returns the non-empty output lines for each test to
 * match.
 */
using System;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;
using Xunit;

namespace Arinc429Example.Tests
{
    public class ExampleTests
    {
        // Runs the built example program as its users run it and returns the lines it printed.
        static string[] Run(string boards)
        {
            // Dropping the extension from the assembly's path gives the path of the executable
            // that is started.
            var start = new ProcessStartInfo(Path.ChangeExtension(typeof(ceix30_example).Assembly.Location, null))
            {
                RedirectStandardOutput = true
            };
            // With null, the child inherits the variable from the test process. A value such as
            // "0" overrides it for the child only.
            if (boards != null)
                start.Environment["CDEV_API_BOARDS"] = boards;
            using var process = Process.Start(start);
            // Reading all output before WaitForExit keeps a full output pipe from stalling the
            // child.
            string output = process.StandardOutput.ReadToEnd();
            process.WaitForExit();
            Assert.Equal(0, process.ExitCode);
            return output.Split('\n', StringSplitOptions.RemoveEmptyEntries);
        }

        [Fact]
        public void LoadsBoardZeroAndPrintsTheScheduledWordThenTheSentWordInTimeOrder()
        {
            string[] lines = Run(null);

            Assert.Equal("CEI-x30 Board 0 initialization was successful.", lines[0]);
            var received = lines.Skip(1)
                .Select(line => Regex.Match(line, @"^Channel 0 received message: \$([0-9A-F]{8}) time-stamp: (\d+)$"))
                .ToList();
            Assert.All(received, match => Assert.True(match.Success));
            var words = received.Select(match => match.Groups[1].Value).ToList();
            var timeTags = received.Select(match => long.Parse(match.Groups[2].Value)).ToList();
            // Distinct keeps first-seen order, so the scheduled word must appear before the sent
            // one.
            Assert.Equal(new[] { "01110101", "09990905" }, words.Distinct());
            Assert.Single(words, "09990905");
            // The time-tags must already be in ascending order.
            Assert.Equal(timeTags.OrderBy(timeTag => timeTag), timeTags);
        }

        [Fact]
        public void ReportsTheFailedLoadAndReceivesNothingWhenThereIsNoBoardZero()
        {
            Assert.Equal(new[] { "CEI-x30 Board 0 initialization failed with status code: 1005" }, Run("0"));
        }
    }
}
