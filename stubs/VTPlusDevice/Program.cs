// Stand-in for a VT Plus gas-flow analyzer on a serial line (no device here). Usage:
//   mono VTPlusDevice.exe [link] [--trace] [--garble N]
// Opens a pseudo-terminal, links it as `link` (default /tmp/ttyVTPlus; the master file's DefaultPort
// names it), prints the line's path, and answers the plug-in's commands (VTPlus.cs); in serial mode it
// streams a breathing waveform (Breathing.cs). With --trace it prints each command it receives and each
// signal packet it sends. The plug-in opens the link through Mono's SerialPort, which needs
// stubs/ptyioctl preloaded (LD_PRELOAD).
using System;
using System.Linq;

namespace VTPlusDevice
{
    internal static class Program
    {
        private static int Main(string[] args)
        {
            int garbleAt = Array.IndexOf(args, "--garble");
            bool trace = args.Contains("--trace");
            string link = args.Where((a, i) => !a.StartsWith("--") && (i == 0 || args[i - 1] != "--garble")).FirstOrDefault() ?? "/tmp/ttyVTPlus";

            var line = new PseudoTerminal(lineRoom: 3000);
            line.Link(link);
            var breathing = new Breathing(line, garbleAt >= 0 ? int.Parse(args[garbleAt + 1]) : 0, trace);
            var device = new VTPlus(breathing);
            breathing.AmbientCelsius = () => device.AmbientCelsius;
            Console.WriteLine("VT Plus stand-in on " + line.SlavePath + " (" + link + ")");

            var buffer = new byte[512];
            while (true)
            {
                int count = line.Read(buffer);
                if (count <= 0) return 1;
                foreach (var (command, reply) in device.Receive(buffer, count))
                {
                    if (trace)
                        Console.WriteLine("< " + (char)command[1] + " " + BitConverter.ToString(command) + " > " + BitConverter.ToString(reply));
                    line.Write(reply);
                }
            }
        }
    }
}
