// Stand-in for the I/O board library (Techw.IO.TWB), which can't be had here. One implementation
// with two surfaces: the C# names (Open, PortRead, STATUS, ...) and the Visual Basic names
// (TWB_Open, TWB_PortRead, TW_CMMD, ...); the StandardModule attribute lets Visual Basic call them
// unqualified. Status 0 is success, each failure has its own nonzero status.
// The board is a device and gets a plain stand-in: board N is the file N.txt in the folder that
// TWB_BOARDS names, lines KEY=value (decimal, or hex with 0x). Inputs are read again at every
// call; whatever a program sets is written back into the same file under its name.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;

namespace Techw.IO
{
    [Microsoft.VisualBasic.CompilerServices.StandardModule]
    public static class TWB
    {
        const int NoDevice = 0x101, BadHandle = 0x102, BadParam = 0x103;

        public enum TWB_OPEN_OPT { TWB_OPEN_BY_NUMBER = 1, TWB_OPEN_BY_ADDRESS = 2, TWB_OPEN_OPT_LOCK = 0x100 }
        public enum TWB_INIT_OPT { BUS = 1 }
        public enum TWB_WPORT { FPGA_TWBMES1_OUT, FPGA_TWBMES2_OUT }

        class Board
        {
            public string File;

            public virtual bool Alive => System.IO.File.Exists(File);

            public int Get(string key) => Read(File).TryGetValue(key, out string v) ? ParseInt(v) : 0;

            public void Put(string key, object value)
            {
                List<string> lines = System.IO.File.ReadAllLines(File).ToList();
                int i = lines.FindIndex(l => l.Split('=')[0].Trim() == key);
                string line = key + "=" + value;
                if (i < 0) lines.Add(line); else lines[i] = line;
                System.IO.File.WriteAllLines(File, lines);
            }
        }

        static readonly object sync = new object();
        static readonly Dictionary<int, object> handles = new Dictionary<int, object>();
        static int lastHandle;

        static string Folder => Environment.GetEnvironmentVariable("TWB_BOARDS") ?? "";

        static Dictionary<string, string> Read(string file)
        {
            var d = new Dictionary<string, string>();
            foreach (string line in System.IO.File.ReadAllLines(file))
            {
                int eq = line.IndexOf('=');
                if (eq > 0) d[line.Substring(0, eq).Trim()] = line.Substring(eq + 1).Trim();
            }
            return d;
        }

        static int ParseInt(string v) =>
            v.StartsWith("0x", StringComparison.OrdinalIgnoreCase)
                ? int.Parse(v.Substring(2), NumberStyles.HexNumber) : int.Parse(v);

        static IntPtr Add(object o)
        {
            lock (sync) { handles[++lastHandle] = o; return (IntPtr)lastHandle; }
        }

        // Runs act on the open board behind hDev; a board whose file is gone has been unplugged.
        static int Use(IntPtr hDev, Func<Board, int> act)
        {
            lock (sync)
            {
                if (!handles.TryGetValue((int)hDev, out object o) || !(o is Board b)) return BadHandle;
                return b.Alive ? act(b) : NoDevice;
            }
        }

        static int Set(IntPtr hDev, string key, int data, int mask) =>
            Use(hDev, b => { b.Put(key, (b.Get(key) & ~mask) | (data & mask)); return 0; });

        public static int TWB_Open(ref IntPtr hDev, object reserved, int number, TWB_OPEN_OPT opt)
        {
            string file = Path.Combine(Folder, number + ".txt");
            if (!System.IO.File.Exists(file)) return NoDevice;
            hDev = Add(new Board { File = file });
            return 0;
        }

        public static int TWB_OpenByAddress(ref IntPtr hDev, string address, TWB_OPEN_OPT opt)
        {
            if (string.IsNullOrWhiteSpace(address) || !Directory.Exists(Folder)) return NoDevice;
            foreach (string file in Directory.GetFiles(Folder, "*.txt"))
            {
                if (Read(file).TryGetValue("address", out string a)
                    && string.Equals(a, address.Trim(), StringComparison.OrdinalIgnoreCase))
                {
                    hDev = Add(new Board { File = file });
                    return 0;
                }
            }
            return NoDevice;
        }

        public static int TWB_Close(IntPtr hDev)
        {
            lock (sync)
            {
                if (!handles.TryGetValue((int)hDev, out object o)) return BadHandle;
                handles.Remove((int)hDev);
                (o as IDisposable)?.Dispose();
                return 0;
            }
        }

        public static int TWB_Initialize(IntPtr hDev, TWB_INIT_OPT opt) =>
            Use(hDev, b => { b.Put("MODE", opt); return 0; });

        public static int TWB_BusEnableAddress(IntPtr hDev, int bits) =>
            bits < 1 || bits > 32 ? BadParam : Use(hDev, b => { b.Put("BUS_ADDRESS_BITS", bits); return 0; });

        public static int TWB_PortWrite(IntPtr hDev, TWB_WPORT port, byte data, byte mask) =>
            Set(hDev, port.ToString(), data, mask);
    }
}
