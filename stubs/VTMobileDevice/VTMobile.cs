// Part of the VT Mobile device stand-in: the analyzer's record memory (18 slots, numbered 1 to 18)
// and its answers to the serial commands of the download program.
//   ping      3A 'G' 05 cs 0D          -> 06 3A 67 09
//   list      3A 'M' 01 'L' cs 0D       -> 06 + one 42-byte frame per slot
//   download  3A 'M' 02 'D' slot cs 0D  -> 06 + 36-byte frames carrying the record 25 bytes at a time
//   delete    3A 'M' 03 'X' slot cs 0D  -> 06 (slot 255: every slot); the slot is empty from then on
// cs is the low byte of the sum of the bytes before it; a command whose cs is wrong, or that names an
// empty slot, gets NACK (15). Records are the analyzer's save records (the layout that
// VTMobileDataParser reads): in use at 0, sensor type at 5, name at 10, time and date at 40 to 45.
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;

namespace VTMobileDevice
{
    internal sealed class VTMobile
    {
        private const byte Start = 0x3A, End = 0x0D, Ack = 0x06, Nack = 0x15;
        public const int SlotCount = 18;

        private readonly SortedDictionary<int, byte[]> slots;
        private readonly int garbledSlot;
        private readonly List<byte> pending = new List<byte>();

        /// <param name="garbledSlot">A slot whose list frame goes out with a wrong checksum, as line noise would leave it (0: none).</param>
        public VTMobile(SortedDictionary<int, byte[]> slots, int garbledSlot)
        {
            this.slots = slots;
            this.garbledSlot = garbledSlot;
        }

        /// <summary>Takes bytes from the line; returns the replies to the commands they complete.</summary>
        public IEnumerable<byte[]> Receive(byte[] data, int count)
        {
            pending.AddRange(data.Take(count));
            while (true)
            {
                int startAt = pending.IndexOf(Start);
                if (startAt < 0) { pending.Clear(); yield break; }
                pending.RemoveRange(0, startAt);
                if (pending.Count < 5) yield break;
                int length = pending[1] == 'G' ? 5 : pending[3] == 'L' ? 6 : 7;
                if (pending.Count < length) yield break;
                byte[] command = pending.Take(length).ToArray();
                pending.RemoveRange(0, length);
                yield return Answer(command);
            }
        }

        private byte[] Answer(byte[] command)
        {
            int n = command.Length;
            if (command[n - 1] != End || Checksum(command, n - 2) != command[n - 2])
                return new[] { Nack };
            if (command[1] == 'G')
                return new byte[] { Ack, Start, 0x67, 0x09 };
            switch ((char)command[3])
            {
                case 'L':
                    var list = new List<byte> { Ack };
                    for (int slot = 1; slot <= SlotCount; slot++)
                        list.AddRange(ListFrame(slot));
                    return list.ToArray();
                case 'D':
                    return slots.TryGetValue(command[4], out byte[] record) ? Download(command[4], record) : new[] { Nack };
                case 'X':
                    if (command[4] == 255) { slots.Clear(); return new[] { Ack }; }
                    return slots.Remove(command[4]) ? new[] { Ack } : new[] { Nack };
                default:
                    return new[] { Nack };
            }
        }

        private byte[] ListFrame(int slot)
        {
            var frame = new byte[42];
            frame[0] = Start; frame[1] = (byte)'L'; frame[2] = (byte)frame.Length;
            frame[5] = (byte)slot;
            if (slots.TryGetValue(slot, out byte[] record))
            {
                frame[4] = record[0];
                frame[6] = (byte)record.Length; frame[7] = (byte)(record.Length >> 8);
                byte[] name = Encoding.ASCII.GetBytes(Name(record));
                Array.Copy(name, 0, frame, 8, Math.Min(name.Length, 24));
                Array.Copy(record, 40, frame, 33, 6);   // hour, minute, second, day, month, year - 2000
                frame[39] = record[5];
            }
            frame[40] = (byte)(Checksum(frame, 40) + (slot == garbledSlot ? 1 : 0));
            frame[41] = End;
            return frame;
        }

        private static byte[] Download(int slot, byte[] record)
        {
            int blocks = (record.Length + 24) / 25;
            var reply = new List<byte> { Ack };
            for (int block = 0; block < blocks; block++)
            {
                var frame = new byte[36];
                frame[0] = Start; frame[1] = (byte)'D'; frame[2] = (byte)frame.Length; frame[3] = (byte)slot;
                frame[4] = (byte)block; frame[5] = (byte)(block >> 8);
                frame[6] = (byte)blocks; frame[7] = (byte)(blocks >> 8);
                Array.Copy(record, block * 25, frame, 9, Math.Min(25, record.Length - block * 25));
                frame[34] = Checksum(frame, 34);
                frame[35] = End;
                reply.AddRange(frame);
            }
            return reply.ToArray();
        }

        public static string Name(byte[] record)
        {
            int end = Array.IndexOf(record, (byte)0, 10, 30);
            return Encoding.ASCII.GetString(record, 10, (end < 0 ? 40 : end) - 10);
        }

        private static byte Checksum(byte[] bytes, int count) => (byte)bytes.Take(count).Sum(b => b);
    }
}
