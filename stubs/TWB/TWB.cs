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
using System.Reflection;
using System.Windows.Forms;

namespace Techw.IO
{
    [Microsoft.VisualBasic.CompilerServices.StandardModule]
    public static class TWB
    {
        const int NoDevice = 0x101, BadHandle = 0x102, BadParam = 0x103;
        const int NoConnection = 0x104, NoProductInfo = 0x105, ListenFailed = 0x106;

        public enum TWB_OPEN_OPT { TWB_OPEN_BY_NUMBER = 1, TWB_OPEN_BY_ADDRESS = 2, TWB_OPEN_OPT_LOCK = 0x100 }
        public enum TWB_INIT_OPT { BUS = 1 }
        public enum TW_CMMD { TW_CMMD_NORMAL = 0 }
        public enum TWB_WPORT { FPGA_TWBMES1_OUT, FPGA_TWBMES2_OUT, DA0, DA1, P4, PA, POUT, USER_STATUS }
        public enum TWB_RPORT { P1, P2, P4, P5, PA, POUT, USER_STATUS, DA0, DA1 }
        public enum TWB_RWPORT { P4, PA }
        public enum TWB_ACCEPT_OPT { TWB_ACCEPT_NOOPT = 0 }
        public struct TWB_PRODUCT_INFO { public int Number; }
        [Flags] public enum TWB_PC_BITS { PC_ALL = 0xF }
        public enum TWB_PC_MODE { COUNT_SINGLE = 1 }
        [Flags]
        public enum TWB_HW_EVENT_BITS
        {
            PCCmp0 = 0x01, PCCmp1 = 0x02, PCCmp2 = 0x04, PCCmp3 = 0x08,
            ADCmp0 = 0x10, ADCmp1 = 0x20, ADCmp2 = 0x40, ADCmp3 = 0x80
        }

        /// <summary>What SetHwEvent registers: which events, their conditions, and the window message.</summary>
        public struct TWB_HW_EVENT
        {
            public TWB_HW_EVENT_BITS EventBits;
            public IntPtr hRecvWindow;
            public int Message;
            public int[] ADVal, ADCmp, PCCnt, PCCmp;

            public void Initialize()
            {
                ADVal = new int[4]; ADCmp = new int[4]; PCCnt = new int[4]; PCCmp = new int[4];
            }
        }

        class Board : IDisposable
        {
            public string File;
            System.Threading.Timer watch;

            public virtual bool Alive => System.IO.File.Exists(File);

            public int Get(string key) => Value(Read(File), key);

            static int Value(Dictionary<string, string> values, string key) =>
                values.TryGetValue(key, out string v) ? ParseInt(v) : 0;

            // A value already there is not written again. A new one goes to a file of its own that
            // then replaces the board file in one step, so a reader never finds it missing or part
            // written; when the board file was edited in the meantime, the edit is read in again.
            public void Put(string key, object value)
            {
                string line = key + "=" + value;
                for (;;)
                {
                    List<string> was = ReadLines(File), lines = new List<string>(was);
                    int i = lines.FindIndex(l => l.Split('=')[0].Trim() == key);
                    if (i >= 0 && lines[i] == line) return;
                    if (i < 0) lines.Add(line); else lines[i] = line;
                    string tmp = File + "." + System.Diagnostics.Process.GetCurrentProcess().Id + ".tmp";
                    System.IO.File.WriteAllLines(tmp, lines);
                    if (!ReadLines(File).SequenceEqual(was)) continue;
                    System.IO.File.Replace(tmp, File, null);
                    return;
                }
            }

            // Hardware events: about every 100 ms the board file is looked at, and the event's
            // window message goes to hRecvWindow, wParam = the event bit: for a pulse counter when
            // its count changes (lParam = the count), for an AD comparator when the input reaches
            // ADVal from the side ADCmp's sign names (lParam = the input), once per crossing.
            public void Watch(TWB_HW_EVENT ev)
            {
                watch?.Dispose();
                int[] last = null;
                watch = new System.Threading.Timer(_ =>
                {
                    int[] now, was;
                    lock (sync)
                    {
                        try
                        {
                            if (!Alive) return;
                            Dictionary<string, string> values = Read(File);
                            now = Enumerable.Range(0, 8).Select(i => Value(values, (i < 4 ? "PC" : "AD") + i % 4)).ToArray();
                        }
                        catch (IOException)
                        {
                            return; // being written just now: the next look sees it
                        }
                        was = last ?? now;
                        last = now;
                    }
                    for (int i = 0; i < 8; i++)
                    {
                        if (((int)ev.EventBits & (1 << i)) == 0) continue;
                        bool fire = i < 4 ? now[i] != was[i] : Met(ev, i - 4, now[i]) && !Met(ev, i - 4, was[i]);
                        if (fire) Post(ev.hRecvWindow, ev.Message, 1 << i, now[i]);
                    }
                }, null, 0, 100);
            }

            static bool Met(TWB_HW_EVENT ev, int ch, int value) =>
                ev.ADCmp[ch] < 0 ? value <= ev.ADVal[ch] : value >= ev.ADVal[ch];

            public virtual void Dispose() => watch?.Dispose();
        }

        // A board in client mode: it connected over TCP, its first line was its number.
        class ClientBoard : Board
        {
            public System.Net.Sockets.Socket Socket;
            public int? Number;

            public override bool Alive =>
                base.Alive && !(Socket.Poll(0, System.Net.Sockets.SelectMode.SelectRead) && Socket.Available == 0);

            public override void Dispose()
            {
                base.Dispose();
                Socket.Close();
            }
        }

        // There is no PostMessage under Mono: the message goes to the window's WndProc on its thread.
        static void Post(IntPtr hWnd, int msg, int wParam, int lParam)
        {
            Control c = Control.FromHandle(hWnd);
            if (c == null || c.IsDisposed) return;
            c.BeginInvoke((Action)(() => typeof(Control)
                .GetMethod("WndProc", BindingFlags.NonPublic | BindingFlags.Instance)
                .Invoke(c, new object[] { Message.Create(hWnd, msg, (IntPtr)wParam, (IntPtr)lParam) })));
        }

        static readonly object sync = new object();
        static readonly Dictionary<int, object> handles = new Dictionary<int, object>();
        static int lastHandle;

        static string Folder => Environment.GetEnvironmentVariable("TWB_BOARDS") ?? "";

        // Board files are read shared with whoever edits or replaces them while a program runs.
        static List<string> ReadLines(string file)
        {
            var lines = new List<string>();
            using (var r = new StreamReader(new FileStream(file, FileMode.Open, FileAccess.Read, FileShare.ReadWrite | FileShare.Delete)))
                for (string l; (l = r.ReadLine()) != null;) lines.Add(l);
            return lines;
        }

        static Dictionary<string, string> Read(string file)
        {
            var d = new Dictionary<string, string>();
            foreach (string line in ReadLines(file))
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

        public static int TWB_Listen(ref IntPtr hListen, string address, int port)
        {
            try
            {
                var l = new System.Net.Sockets.TcpListener(
                    string.IsNullOrEmpty(address) ? System.Net.IPAddress.Any : System.Net.IPAddress.Parse(address), port);
                l.Start();
                hListen = Add(l);
                return 0;
            }
            catch (Exception)
            {
                return ListenFailed;
            }
        }

        public static int TWB_CloseListenSocket(IntPtr hListen)
        {
            lock (sync)
            {
                if (!handles.TryGetValue((int)hListen, out object o) || !(o is System.Net.Sockets.TcpListener l)) return BadHandle;
                handles.Remove((int)hListen);
                l.Stop();
                return 0;
            }
        }

        // Takes one pending connection without blocking; the peer's first line is its number,
        // which picks N.txt (made if missing). A peer that sends none in time has no number.
        public static int TWB_Accept(IntPtr hListen, ref IntPtr hDev, TWB_ACCEPT_OPT opt)
        {
            System.Net.Sockets.Socket s;
            lock (sync)
            {
                if (!handles.TryGetValue((int)hListen, out object o) || !(o is System.Net.Sockets.TcpListener l)) return BadHandle;
                if (!l.Pending()) return NoConnection;
                s = l.AcceptSocket();
            }
            string line = "";
            var one = new byte[1];
            s.ReceiveTimeout = 500;
            try
            {
                while (s.Receive(one) == 1 && one[0] != '\n') line += (char)one[0];
            }
            catch (System.Net.Sockets.SocketException) { }
            int? number = int.TryParse(line.Trim(), out int n) ? n : (int?)null;
            string file = Path.Combine(Folder, (number ?? 0) + ".txt");
            if (!System.IO.File.Exists(file)) System.IO.File.WriteAllText(file, "");
            hDev = Add(new ClientBoard { File = file, Socket = s, Number = number });
            return 0;
        }

        public static int TWB_ReadPI(IntPtr hDev, ref TWB_PRODUCT_INFO info)
        {
            int number = 0;
            int status = Use(hDev, b =>
            {
                if (!(b is ClientBoard c) || c.Number == null) return NoProductInfo;
                number = c.Number.Value;
                return 0;
            });
            if (status == 0) info.Number = number;
            return status;
        }

        public static int TWB_Initialize(IntPtr hDev, TWB_INIT_OPT opt) =>
            Use(hDev, b => { b.Put("MODE", opt); return 0; });

        public static int TWB_BusEnableAddress(IntPtr hDev, int bits) =>
            bits < 1 || bits > 32 ? BadParam : Use(hDev, b => { b.Put("BUS_ADDRESS_BITS", bits); return 0; });

        public static int TWB_PortWrite(IntPtr hDev, TWB_WPORT port, byte data, byte mask) =>
            Set(hDev, port.ToString(), data, mask);

        static int Get(IntPtr hDev, string key, out int value)
        {
            int v = 0;
            int status = Use(hDev, b => { v = b.Get(key); return 0; });
            value = v;
            return status;
        }

        public static int TWB_PortRead(IntPtr hDev, TWB_RPORT port, ref byte data)
        {
            int status = Get(hDev, port.ToString(), out int v);
            if (status == 0) data = (byte)v;
            return status;
        }

        public static int TWB_PortSetDir(IntPtr hDev, TWB_RWPORT port, byte dir) =>
            Set(hDev, port + "_DIR", dir, 0xFF);

        public static int TWB_ADRead(IntPtr hDev, int channel, ref int value)
        {
            if (channel < 0 || channel > 3) return BadParam;
            int status = Get(hDev, "AD" + channel, out int v);
            if (status == 0) value = v;
            return status;
        }

        /// <summary>A raw 16-bit AD value (0..65535) in volts, 0-5 V.</summary>
        public static double TWB_An16ToVolt(int value, int range) => value * 5.0 / 65536;

        // The C# surface, over the same implementation.
        public enum STATUS : uint { OK = 0 }
        public enum RPORT { P1, P2, P4, P5, PA, POUT, USER_STATUS, DA0, DA1 }
        public enum WPORT { P4, PA, POUT, USER_STATUS, DA0, DA1 }
        public enum RWPORT { P4, PA }
        public struct PRODUCT_INFO { public int Number; }

        public static STATUS Listen(out IntPtr hListen, string address, int port)
        {
            hListen = (IntPtr)(-1);
            return (STATUS)TWB_Listen(ref hListen, address, port);
        }

        public static STATUS CloseListenSocket(IntPtr hListen) => (STATUS)TWB_CloseListenSocket(hListen);

        public static STATUS Accept(IntPtr hListen, out IntPtr hDev)
        {
            hDev = IntPtr.Zero;
            return (STATUS)TWB_Accept(hListen, ref hDev, TWB_ACCEPT_OPT.TWB_ACCEPT_NOOPT);
        }

        public static STATUS ReadPI(IntPtr hDev, out PRODUCT_INFO info)
        {
            var pi = new TWB_PRODUCT_INFO();
            STATUS status = (STATUS)TWB_ReadPI(hDev, ref pi);
            info = new PRODUCT_INFO { Number = pi.Number };
            return status;
        }

        public static STATUS Close(IntPtr hDev) => (STATUS)TWB_Close(hDev);

        public static STATUS PortRead(IntPtr hDev, RPORT port, out byte data)
        {
            STATUS status = (STATUS)Get(hDev, port.ToString(), out int v);
            data = (byte)v;
            return status;
        }

        public static STATUS PortWrite(IntPtr hDev, WPORT port, byte data) => (STATUS)Set(hDev, port.ToString(), data, 0xFF);

        public static STATUS PortSetDir(IntPtr hDev, RWPORT port, byte dir) => (STATUS)Set(hDev, port + "_DIR", dir, 0xFF);

        public static STATUS ADRead(IntPtr hDev, int channel, out int value)
        {
            value = 0;
            return (STATUS)TWB_ADRead(hDev, channel, ref value);
        }

        public static double An16ToVolt(int value) => TWB_An16ToVolt(value, 0);

        static int PerCounter(IntPtr hDev, TWB_PC_BITS bits, string setting, object value) =>
            Use(hDev, b =>
            {
                for (int i = 0; i < 4; i++)
                    if (((int)bits & (1 << i)) != 0) b.Put("PC" + i + "_" + setting, value);
                return 0;
            });

        public static int TWB_PCSetMode(IntPtr hDev, TWB_PC_BITS bits, TWB_PC_MODE mode) =>
            PerCounter(hDev, bits, "MODE", mode);

        public static int TWB_PCStart(IntPtr hDev, TWB_PC_BITS bits) => PerCounter(hDev, bits, "RUN", 1);

        public static int TWB_SetHwEvent(IntPtr hDev, TWB_HW_EVENT ev) =>
            Use(hDev, b =>
            {
                b.Put("EVENT_BITS", (int)ev.EventBits);
                for (int i = 0; i < 4; i++)
                {
                    b.Put("AD" + i + "_EVENT_VAL", ev.ADVal[i]);
                    b.Put("AD" + i + "_EVENT_CMP", ev.ADCmp[i]);
                }
                b.Watch(ev);
                return 0;
            });

        // Flash: 16 KiB at 0x0000-0x3FFF in N.flash beside the board file; no file = erased (0xFF).
        const int FlashSize = 0x4000, BlockSize = 0x1000;

        static int Flash(IntPtr hDev, int address, int size, Action<byte[]> act, bool write) =>
            address < 0 || size < 0 || address + size > FlashSize ? BadParam : Use(hDev, b =>
            {
                string file = Path.ChangeExtension(b.File, ".flash");
                byte[] mem = System.IO.File.Exists(file) ? System.IO.File.ReadAllBytes(file) : new byte[0];
                int old = mem.Length;
                Array.Resize(ref mem, FlashSize);
                for (int i = old; i < FlashSize; i++) mem[i] = 0xFF;
                act(mem);
                if (write) System.IO.File.WriteAllBytes(file, mem);
                return 0;
            });

        public static int TWB_FlashRead(IntPtr hDev, int address, byte[] buf, int size) =>
            Flash(hDev, address, size, mem => Array.Copy(mem, address, buf, 0, size), false);

        public static int TWB_FlashWrite(IntPtr hDev, int address, byte[] data, int size) =>
            Flash(hDev, address, size, mem => Array.Copy(data, 0, mem, address, size), true);

        public static int TWB_FlashEraseBlk(IntPtr hDev, int block) =>
            block < 1 || block > 3 ? BadParam
                : Flash(hDev, block * BlockSize, BlockSize, mem => { for (int i = 0; i < BlockSize; i++) mem[block * BlockSize + i] = 0xFF; }, true);
    }
}
