// Part of the VT Plus device stand-in: the analyzer's settings and its answers to the plug-in's
// serial commands. Every frame, both ways, is  3A cmd len [payload] cs 0D : len counts the whole
// frame, cs is the low byte of the sum of the bytes before it.
//   ping 'G'                 -> 06 + 'g' packet 3A 67 05 A6 0D: its third byte, 5, below 9, marks a VT Plus
//   serial number 'E' 00 s   -> 'e' packet, bytes 5-6 the high (s = 54) or low (s = 55) half
//   version 'J'              -> 'j' packet, the version text at bytes 3-12
//   status 'R'               -> 'r' packet of 32 bytes: the settings below, two-byte values high first
//   settings F T V W H C B D K Z -> 06, the setting kept (and reported by the next status packet)
//   serial mode 'M' c        -> 06; c '1'/'2'/'3' streams signal/parameter/both packets, 'X' stops
// A frame with a wrong checksum or an unknown command gets NACK (15).
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;

namespace VTPlusDevice
{
    internal sealed class VTPlus
    {
        public const byte Start = 0x3A, End = 0x0D, Ack = 0x06, Nack = 0x15;
        private const string Version = "1.05.20";
        private const long SerialNumber = 100123;

        // Status packet fields (offsets in the 'r' packet).
        private int flowPort, zeroMode = 1, correctionMode = 1, breathMode = 1, threshold = 100, gasType;
        private readonly Dictionary<string, int> gas = new Dictionary<string, int>
        {
            ["TA"] = 293, ["TI"] = 310, ["TE"] = 310,        // temperatures in kelvin (20, 37, 37 °C)
            ["VI"] = 182, ["VE"] = 182, ["WI"] = 2896, ["WE"] = 2896, ["HI"] = 0, ["HE"] = 100,
        };
        private readonly List<byte> pending = new List<byte>();
        private readonly Breathing breathing;

        public VTPlus(Breathing breathing) => this.breathing = breathing;

        /// <summary>Ambient temperature in °C, for the parameter packets.</summary>
        public int AmbientCelsius => gas["TA"] - 273;

        /// <summary>Takes bytes from the line; returns the frames it completes with their replies.</summary>
        public IEnumerable<(byte[] command, byte[] reply)> Receive(byte[] data, int count)
        {
            pending.AddRange(data.Take(count));
            while (true)
            {
                int startAt = pending.IndexOf(Start);
                if (startAt < 0) { pending.Clear(); yield break; }
                pending.RemoveRange(0, startAt);
                if (pending.Count < 3) yield break;
                int length = Math.Max((int)pending[2], 5);
                if (pending.Count < length) yield break;
                byte[] command = pending.Take(length).ToArray();
                pending.RemoveRange(0, length);
                yield return (command, Answer(command));
            }
        }

        private byte[] Answer(byte[] c)
        {
            int n = c.Length;
            if (c[n - 1] != End || Checksum(c, n - 2) != c[n - 2])
                return new[] { Nack };
            byte[] p = c.Skip(3).Take(n - 5).ToArray();
            switch ((char)c[1])
            {
                case 'G': return new[] { Ack }.Concat(Packet('g')).ToArray();
                case 'E': return Packet('e', 0, p.Length > 1 ? p[1] : (byte)0, Half(p.Length > 1 && p[1] == 0x54 ? SerialNumber >> 16 : SerialNumber));
                case 'J': return Packet('j', Encoding.ASCII.GetBytes(Version.PadRight(10)));
                case 'R': return Status();
                case 'M':
                    if (p.Length == 0) return new[] { Nack };
                    breathing.Stream(p[0] == 'X' ? '0' : (char)p[0]);
                    return new[] { Ack };
            }
            if (p.Length == 0) return new[] { Nack };
            switch ((char)c[1])
            {
                case 'F': flowPort = p[0] - '1'; break;
                case 'C': correctionMode = Array.IndexOf(new byte[] { 0x41, 0x53, 0x42, 0x54 }, p[0]); break;
                case 'B': breathMode = p[0] - '0'; break;
                case 'K': gasType = p[0] - '0'; break;
                case 'Z': zeroMode = p[0] - '0'; break;
                case 'D': threshold = p.Length > 1 ? p[0] << 8 | p[1] : p[0]; break;
                case 'T': case 'V': case 'W': case 'H':
                    string key = (char)c[1] + ((char)p[0]).ToString();
                    if (p.Length < 3 || !gas.ContainsKey(key)) return new[] { Nack };
                    gas[key] = p[1] << 8 | p[2];
                    break;
                default: return new[] { Nack };
            }
            return new[] { Ack };
        }

        private byte[] Status()
        {
            var body = new List<byte> { (byte)flowPort, (byte)zeroMode, 0, (byte)correctionMode, (byte)breathMode };
            body.AddRange(Half(threshold));
            foreach (string key in new[] { "TA", "TI", "VI", "WI", "HI", "TE", "VE", "WE", "HE" })
                body.AddRange(Half(gas[key]));
            body.Add((byte)gasType);
            body.Add(0);                         // filtering mode
            return Packet('r', body.ToArray());
        }

        private static byte[] Half(long value) => new[] { (byte)(value >> 8), (byte)value };

        /// <summary>3A type len payload cs 0D, the payload given as bytes or byte arrays.</summary>
        public static byte[] Packet(char type, params object[] payload)
        {
            var frame = new List<byte> { Start, (byte)type, 0 };
            foreach (object part in payload)
                if (part is byte[] bytes) frame.AddRange(bytes); else frame.Add(Convert.ToByte(part));
            frame[2] = (byte)(frame.Count + 2);
            frame.Add(Checksum(frame, frame.Count));
            frame.Add(End);
            return frame.ToArray();
        }

        public static byte Checksum(IList<byte> bytes, int count) => (byte)bytes.Take(count).Sum(b => b);
    }
}
