// Stand-in for a VT Mobile analyzer on a serial line (no device here). Usage:
//   mono VTMobileDevice.exe [link] [recordings folder] [--garble-slot N]
// Opens a pseudo-terminal, links it as `link` (default /tmp/ttyVTM; VTPlusMaster.xml's DefaultPort
// names it), prints the line's path, and answers the download program from the recordings: each
// file NN.rec of the folder (default: recordings beside this program) is the save record in slot NN.
// The download program opens the link through Mono's SerialPort, which needs stubs/ptyioctl preloaded.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;

namespace VTMobileDevice
{
    internal static class Program
    {
        private static int Main(string[] args)
        {
            var plain = args.Where((a, i) => !a.StartsWith("--") && (i == 0 || args[i - 1] != "--garble-slot")).ToArray();
            int garble = Array.IndexOf(args, "--garble-slot");
            string link = plain.Length > 0 ? plain[0] : "/tmp/ttyVTM";
            string folder = plain.Length > 1 ? plain[1] : Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "recordings");

            var slots = new SortedDictionary<int, byte[]>();
            foreach (string file in Directory.GetFiles(folder, "*.rec"))
                if (int.TryParse(Path.GetFileNameWithoutExtension(file), out int slot) && slot >= 1 && slot <= VTMobile.SlotCount)
                    slots[slot] = File.ReadAllBytes(file);
            var device = new VTMobile(slots, garble >= 0 ? int.Parse(args[garble + 1]) : 0);

            var line = new PseudoTerminal();
            line.Link(link);
            Console.WriteLine("VT Mobile stand-in on " + line.SlavePath + " (" + link + "), slots: "
                              + string.Join(", ", slots.Select(s => s.Key + " " + VTMobile.Name(s.Value))));
            Console.Out.Flush();

            var buffer = new byte[512];
            while (true)
            {
                int count = line.Read(buffer);
                if (count <= 0) return 1;
                foreach (byte[] reply in device.Receive(buffer, count))
                    line.Write(reply);
            }
        }
    }
}
