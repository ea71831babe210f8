/*
 * Runs built console programs under mono and compares their standard output and exit codes; these
 * tests need no server.
 */
using System.Diagnostics;
using Xunit;

namespace CSharpTests
{
    public class Programs
    {
        /// <summary>
        /// Reads all of stdout before waiting, so a program writing more than the pipe buffer
        /// cannot block on a full pipe and never exit.
        /// </summary>
        private static string Run(string exe, out int exitCode)
        {
            Process process = Process.Start(new ProcessStartInfo("mono", exe) { UseShellExecute = false, RedirectStandardOutput = true });
            string output = process.StandardOutput.ReadToEnd();
            process.WaitForExit();
            exitCode = process.ExitCode;
            return output;
        }

        [Fact]
        public void RowStateDemo_prints_each_state_in_order()
        {
            int exitCode;
            // TrimEnd drops the final newline so no empty last element appears; a carriage return
            // before each newline would stay in the lines and fail the match.
            string[] lines = Run("conn.exe", out exitCode).TrimEnd().Split('\n');
            Assert.Equal(new[] {
                "New Row:myrow.state Detached",
                "AddRow:myRow.RowState Unchanged",
                "Modified Modified",
                "AcceptChanges: myRow.RowState Unchanged",
                "Deleted Deleted",
                "AcceptChanges: myRow.RowState Detached",
                "AcceptChanges: myRow.RowState Detached",
                "AcceptChanges: myRow.RowState Detached" }, lines);
            Assert.Equal(0, exitCode);
        }

        [Fact]
        public void ConsoleApplication1_sends_no_request_and_prints_nothing()
        {
            int exitCode;
            Assert.Equal("", Run("ConsoleApplication1.exe", out exitCode));
            Assert.Equal(0, exitCode);
        }
    }
}
