/*
 * Drives Form1 through its real controls: each test saves a free port in the registry, shows the
 * form and connects TCP clients that act as boards sending their number line. It then checks the
 * client list, the message text, the controls and the board's file. Dispose closes every client
 * and deletes the saved option key, so no test sees another's port.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Windows.Forms;
using Microsoft.Win32;
using Xunit;
using ClientModeSampleCS;
using static SamplesVB.Tests.UI;

public class ClientModeSampleTests : IDisposable
{
    /// <summary>
    /// Form1 keeps its options under this current-user key; Saved writes Port here and Dispose
    /// removes it.
    /// </summary>
    const string Key = @"Software\Meldeno\ClientModeSample\Option";
    readonly string dir = NewBoards();
    /// <summary>
    /// Kept so Dispose can close every connection and a test can drop one board, as
    /// clients[0].Close() does.
    /// </summary>
    readonly List<TcpClient> clients = new List<TcpClient>();

    public void Dispose()
    {
        clients.ForEach(c => c.Close());
        Registry.CurrentUser.DeleteSubKeyTree(Key, false);
    }

    static int FreePort()
    {
        // Port 0 lets the system pick a free port; stopping the listener releases it for the form.
        var l = new TcpListener(IPAddress.Loopback, 0);
        l.Start();
        int port = ((IPEndPoint)l.LocalEndpoint).Port;
        l.Stop();
        return port;
    }

    static int Saved(int port)
    {
        // Returns the port so a test can write Saved(FreePort()) and reuse the value.
        Registry.CurrentUser.CreateSubKey(Key).SetValue("Port", port);
        return port;
    }

    // A board coming online: it connects and sends its number line (none when null).
    TcpClient Online(int port, string number)
    {
        var c = new TcpClient("127.0.0.1", port);
        // The byte count is number.Length + 1, which matches because each ASCII digit is one byte,
        // plus one for "\n". With null nothing is sent, so the board arrives without a number.
        if (number != null) c.GetStream().Write(System.Text.Encoding.ASCII.GetBytes(number + "\n"), 0, number.Length + 1);
        clients.Add(c);
        return c;
    }

    static ListView Listed(Form1 f, int count)
    {
        var list = Find<ListView>(f, "ClientList");
        // Fails the test unless the list reaches exactly count items within the wait.
        Assert.True(WaitFor(() => list.Items.Count == count, 5));
        return list;
    }

    static string Messages(Form1 f) => Find<TextBox>(f, "MessageText").Text;
    static bool Checked(Form1 f, string name) => Find<CheckBox>(f, name).Checked;

    Form1 Selected(int port, params string[] lines)
    {
        // Board 7's file gets its lines before the form starts, so the first tick after selection
        // already reads them.
        Board(dir, 7, lines);
        var f = Show<Form1>();
        Online(port, "7");
        Listed(f, 1).Items[0].Selected = true;
        return f;
    }

    [Fact]
    public void StartListensOnEveryAddressAtPort50176WhenNothingIsSaved()
    {
        // With no saved key, the form falls back to port 50176 on every address.
        Registry.CurrentUser.DeleteSubKeyTree(Key, false);
        using (var f = Show<Form1>())
        {
            Assert.Contains("50176ポートをオープンしました。", Messages(f));
            Online(50176, "3");
            Listed(f, 1);
        }
    }

    [Fact]
    public void StartFailsOnAPortInUse()
    {
        int port = Saved(FreePort());
        // A second listener holds the port so the form's listen fails; finally frees it even if an
        // assert throws.
        var other = new TcpListener(IPAddress.Any, port);
        other.Start();
        try
        {
            using (var f = Show<Form1>())
            {
                Assert.Contains("ポートのオープンに失敗しました。", Messages(f));
                Assert.DoesNotContain("ポートをオープンしました。", Messages(f));
            }
        }
        finally { other.Stop(); }
    }

    [Fact]
    public void ConnectingBoardsAreListedWithNumberTimeAndHandle()
    {
        int port = Saved(FreePort());
        using (var f = Show<Form1>())
        {
            Online(port, "7");
            Online(port, "0");
            Online(port, null);
            var list = Listed(f, 3);
            // The numbers "0" and no line both show as "undefined"; only 7 shows as its number.
            Assert.Equal(new[] { "7", "undefined", "undefined" }, list.Items.Cast<ListViewItem>().Select(i => i.Text));
            Assert.True(DateTime.TryParse(list.Items[0].SubItems[1].Text, out _));
            Assert.True(long.Parse(list.Items[0].SubItems[2].Text) > 0);
            Assert.Contains("新しいクライアント 装置番号7 と接続しました。", Messages(f));
            Assert.Contains("新しいクライアント 装置番号undefined と接続しました。", Messages(f));
        }
    }

    [Fact]
    public void SelectingABoardLoadsItsOutputsIntoTheScreen()
    {
        using (var f = Selected(Saved(FreePort()), "USER_STATUS=1", "P4=0x5A", "PA=3", "POUT=0x81", "DA0=128", "DA1=64"))
        {
            Assert.Equal("7", Find<TextBox>(f, "DeviceNumberText").Text);
            Assert.True(Find<RadioButton>(f, "P4O").Checked);
            Assert.True(Find<RadioButton>(f, "PAI").Checked);
            // P4=0x5A is binary 01011010, so bits 0 to 7 read 0,1,0,1,1,0,1,0, which is P40 to
            // P47.
            Assert.Equal(new[] { false, true, false, true, true, false, true, false }, Enumerable.Range(0, 8).Select(i => Checked(f, "P4" + i)));
            // PA=3 sets bits 0 and 1, and POUT=0x81 sets bits 0 and 7.
            Assert.True(Checked(f, "PA1") && Checked(f, "POUT0") && Checked(f, "POUT7") && !Checked(f, "POUT1"));
            Assert.Equal(128, Find<TrackBar>(f, "trackDA0").Value);
            Assert.Equal(64, Find<TrackBar>(f, "trackDA1").Value);
        }
    }

    [Fact]
    public void EveryTickShowsTheInputsAndWritesTheOutputs()
    {
        using (var f = Selected(Saved(FreePort()), "P1=5", "P2=0x80", "P5=8", "AD0=32768", "AD3=65535", "PA=0x40"))
        {
            string file = Path.Combine(dir, "7.txt");
            // AD0=32768 gives 32768 × 5 / 65536 = 2.50 V. The bars show 512 and 1023 for 32768 and
            // 65535, which is the raw value divided by 64 and truncated.
            Assert.True(WaitFor(() => Find<TextBox>(f, "textAD0").Text == "2.50", 5));
            Assert.Equal(512, Find<ProgressBar>(f, "prgrAD0").Value);
            Assert.Equal(1023, Find<ProgressBar>(f, "prgrAD3").Value);
            // P1=5 sets bits 0 and 2, P2=0x80 sets bit 7 and P5=8 sets bit 3.
            Assert.True(Checked(f, "P10") && Checked(f, "P12") && Checked(f, "P27") && Checked(f, "P53") && !Checked(f, "P11"));
            Assert.True(Checked(f, "PA6"));
            Find<RadioButton>(f, "P4O").Checked = true;
            Find<CheckBox>(f, "P40").Checked = true;
            Find<CheckBox>(f, "POUT3").Checked = true;
            Find<TrackBar>(f, "trackDA1").Value = 255;
            // Waiting on DA1 shows that a tick has written the outputs. P4 is then 1 (bit 0),
            // P4_DIR is 255 (all output), PA_DIR is 0 and POUT is 8 (bit 3). DA1=255 shows as 255
            // × 5 / 256 = 4.98.
            Assert.True(WaitFor(() => Value(file, "DA1") == "255", 5));
            Assert.Equal("1", Value(file, "P4"));
            Assert.Equal("255", Value(file, "P4_DIR"));
            Assert.Equal("0", Value(file, "PA_DIR"));
            Assert.Equal("1", Value(file, "USER_STATUS"));
            Assert.Equal("8", Value(file, "POUT"));
            Assert.Equal("4.98", Find<TextBox>(f, "textDA1").Text);
        }
    }

    [Fact]
    public void OptionsCancelAndNoChangeNothingOkYesListensAnew()
    {
        int port = Saved(FreePort()), newPort = FreePort();
        using (var f = Show<Form1>())
        {
            Online(port, "7");
            Listed(f, 1);
            string shown = null;
            // The first visit is cancelled; it only records what the dialog shows, an empty
            // address and the saved port.
            Boxes(() => Click(f, "OptionBtn"), DialogResult.OK, null, d =>
            {
                shown = Find<TextBox>(d, "LocalAddressText").Text + "|" + Find<TextBox>(d, "LocalPortText").Text;
                Click(d, "Cancel_Button");
            });
            Assert.Equal("|" + port, shown);
            Action<Form> answer = d =>
            {
                Find<TextBox>(d, "LocalPortText").Text = newPort.ToString();
                Click(d, "OK_Button");
            };
            // OK with a new port brings the disconnect question; answering No keeps the board
            // listed.
            Assert.Equal(new[] { "現在の接続は全て切断されますがよろしいですか?" }, Boxes(() => Click(f, "OptionBtn"), DialogResult.No, null, answer));
            Listed(f, 1);
            // Answering Yes drops every connection and listens on the new port, where a new board
            // then shows up.
            Boxes(() => Click(f, "OptionBtn"), DialogResult.Yes, null, answer);
            Listed(f, 0);
            Assert.Contains(newPort + "ポートをオープンしました。", Messages(f));
            Online(newPort, "8");
            Assert.Equal("8", Listed(f, 1).Items[0].Text);
        }
    }

    [Fact]
    public void ABoardThatGoesAwayLeavesTheListWithItsMessage()
    {
        using (var f = Selected(Saved(FreePort())))
        {
            // Closing the client makes the board read as gone. The next tick shows one error box
            // with status 0x101 and removes the row.
            clients[0].Close();
            var texts = Boxes(() => Listed(f, 0), DialogResult.OK, null, null);
            Assert.Equal(new[] { "エラーが発生しました。TWB.STATUS = 00000101(HEX)" }, texts);
            Assert.Contains("装置番号7との接続が切れました。", Messages(f));
        }
    }

    [Fact]
    public void ExitSavesTheOptionsClosesEverythingAndColumnsKeepTheirWidth()
    {
        int port = Saved(FreePort());
        var f = Show<Form1>();
        var board = Online(port, "7");
        var list = Listed(f, 1);
        var widthChanging = typeof(ListView).GetMethod("OnColumnWidthChanging", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Instance);
        var e = new ColumnWidthChangingEventArgs(2, 100);
        // OnColumnWidthChanging is protected, so it is called through reflection; the form cancels
        // the change for column 2 and leaves its width at 0.
        widthChanging.Invoke(list, new object[] { e });
        Assert.True(e.Cancel);
        Assert.Equal(0, e.NewWidth);
        // The key is removed first, so finding Port afterwards proves that Exit saved it.
        Registry.CurrentUser.DeleteSubKeyTree(Key, false);
        Click(f, "ExitBtn");
        Assert.Equal(port, Registry.CurrentUser.OpenSubKey(Key).GetValue("Port"));
        board.ReceiveTimeout = 2000;
        // A read that returns 0 bytes means the form closed this board's connection.
        Assert.Equal(0, board.GetStream().Read(new byte[1], 0, 1));
        // Connecting fails because Exit also stopped the listener.
        Assert.Throws<SocketException>(() => Online(port, "8"));
    }
}
