// Part of the VT Plus and the VT Mobile device stand-ins (VTMobileDevice.csproj compiles this file
// too): a pseudo-terminal from the C library. The stand-in keeps the master end; the slave end is the
// "serial port" the plug-in or the download program opens, reached through a symbolic link. The
// stand-in holds one slave descriptor open itself, so the line stays up between the program's opens
// and closes; through it, a stand-in that gives the line a room (the VT Plus one) also sees how many
// bytes wait unread, and drops what it would send into a full line (a UART overrun) instead of blocking.
using System;
using System.Runtime.InteropServices;

namespace VTPlusDevice
{
    internal sealed class PseudoTerminal
    {
        private const int O_RDWR = 2, O_NOCTTY = 0x100, TCSANOW = 0, FIONREAD = 0x541B;

        [DllImport("libc", SetLastError = true)] private static extern int posix_openpt(int flags);
        [DllImport("libc", SetLastError = true)] private static extern int grantpt(int fd);
        [DllImport("libc", SetLastError = true)] private static extern int unlockpt(int fd);
        [DllImport("libc", SetLastError = true)] private static extern IntPtr ptsname(int fd);
        [DllImport("libc", SetLastError = true)] private static extern int open(string path, int flags);
        [DllImport("libc", SetLastError = true)] private static extern IntPtr read(int fd, byte[] buffer, IntPtr count);
        [DllImport("libc", SetLastError = true)] private static extern IntPtr write(int fd, byte[] buffer, IntPtr count);
        [DllImport("libc", SetLastError = true)] private static extern int ioctl(int fd, ulong request, out int value);
        [DllImport("libc", SetLastError = true)] private static extern int tcgetattr(int fd, byte[] termios);
        [DllImport("libc", SetLastError = true)] private static extern int tcsetattr(int fd, int when, byte[] termios);
        [DllImport("libc")] private static extern void cfmakeraw(byte[] termios);
        [DllImport("libc", SetLastError = true)] private static extern int symlink(string target, string link);
        [DllImport("libc", SetLastError = true)] private static extern int unlink(string path);

        private readonly int master;
        private readonly int slave;
        private readonly int lineRoom;
        private readonly object writing = new object();

        public string SlavePath { get; }

        /// <param name="lineRoom">How many unread bytes the line holds before Write drops data; 0 never drops.</param>
        public PseudoTerminal(int lineRoom = 0)
        {
            this.lineRoom = lineRoom;
            master = posix_openpt(O_RDWR | O_NOCTTY);
            if (master < 0 || grantpt(master) != 0 || unlockpt(master) != 0)
                throw new InvalidOperationException("no pseudo-terminal: errno " + Marshal.GetLastWin32Error());
            SlavePath = Marshal.PtrToStringAnsi(ptsname(master));
            slave = open(SlavePath, O_RDWR | O_NOCTTY);
            // Raw line, as a serial port: no echo, no line editing, no CR/LF translation.
            var termios = new byte[256];
            tcgetattr(slave, termios);
            cfmakeraw(termios);
            tcsetattr(slave, TCSANOW, termios);
        }

        /// <summary>Points <paramref name="link"/> at the slave end, replacing an older link.</summary>
        public void Link(string link)
        {
            unlink(link);
            if (symlink(SlavePath, link) != 0)
                throw new InvalidOperationException("cannot link " + link + ": errno " + Marshal.GetLastWin32Error());
        }

        /// <summary>Waits for bytes from the program; returns how many were read.</summary>
        public int Read(byte[] buffer) => (int)read(master, buffer, (IntPtr)buffer.Length);

        /// <summary>Sends <paramref name="data"/> whole, or drops it when the program leaves more than the line's room unread.</summary>
        public bool Write(byte[] data)
        {
            lock (writing)
            {
                if (lineRoom > 0 && ioctl(slave, FIONREAD, out int waiting) == 0 && waiting + data.Length > lineRoom)
                    return false;
                write(master, data, (IntPtr)data.Length);
                return true;
            }
        }
    }
}
