/*
 * Startup only constructs the order SOAP client and invokes none of its operations.
 */
using System;

namespace ConsoleApplication1
{
    class Program
    {
        [STAThread]
        static void Main(string[] args)
        {
            localhost.InstantOrder instantOrder = new localhost.InstantOrder();
        }

    }
}
