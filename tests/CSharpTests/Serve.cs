/*
 * Starts the serve script once for all test classes in the "serve" collection, waits until its
 * port accepts connections, and stops it after they finish.
 */
using System;
using System.Diagnostics;
using System.IO;
using System.Net.Sockets;
using System.Threading;
using Xunit;

namespace CSharpTests
{
    /// <summary>Runs ./serve on a port of this project's own for the tests of the served parts.</summary>
    public class Serve : IDisposable
    {
        public const int Port = 18080;
        public static readonly string Url = "http://localhost:" + Port + "/";
        private readonly Process process;

        public Serve()
        {
            string root = AppDomain.CurrentDomain.BaseDirectory;
            while (!File.Exists(Path.Combine(root, "serve")))
                root = Path.GetDirectoryName(root);
            process = Process.Start(new ProcessStartInfo(Path.Combine(root, "serve"), Port.ToString()) { UseShellExecute = false });
            // Connection refusals are retried 200 times, 300 ms apart (about a minute); after that
            // the filter lets the SocketException escape and the fixture fails.
            for (int tries = 0; ; tries++)
            {
                try { new TcpClient("127.0.0.1", Port).Close(); break; }
                catch (SocketException) when (tries < 200) { Thread.Sleep(300); }
            }
        }

        public void Dispose()
        {
            // Sends kill by process id, then waits for the serve process itself to exit.
            Process.Start("kill", process.Id.ToString()).WaitForExit();
            process.WaitForExit();
        }
    }

    [CollectionDefinition("serve")]
    public class ServeCollection : ICollectionFixture<Serve> { }
}
