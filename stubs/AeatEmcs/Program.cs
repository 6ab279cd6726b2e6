// Starts the stand-in of the agency's EMCS services (ServidorEmcs) on its own, on the port the
// seeded settings point at (18815) or the one given, until the process is stopped.
using System;
using System.Threading;

namespace AeatEmcs
{
    static class Program
    {
        static int Main(string[] args)
        {
            int puerto = args.Length > 0 ? int.Parse(args[0]) : 18815;
            using (var servidor = new ServidorEmcs(puerto))
            {
                servidor.Start();
                Console.WriteLine("Servicios EMCS (stand-in) en " + servidor.Url);
                new ManualResetEvent(false).WaitOne();
            }
            return 0;
        }
    }
}
