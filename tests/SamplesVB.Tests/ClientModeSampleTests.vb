Imports System.IO
Imports System.Net.Sockets
Imports Microsoft.Win32
Imports Xunit
Imports ClientModeSampleVB

Public Class ClientModeSampleTests
    Implements IDisposable

    Private Const Key As String = "Software\Meldeno\ClientModeSample\Option"
    Private ReadOnly dir As String = NewBoards()
    Private ReadOnly clients As New List(Of TcpClient)

    ''' <summary>
    ''' xUnit calls Dispose after each test: the boards' sockets are closed and the options key is
    ''' removed so no saved port carries into the next test; False keeps a missing key from
    ''' throwing.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        clients.ForEach(Sub(c) c.Close())
        Registry.CurrentUser.DeleteSubKeyTree(Key, False)
    End Sub

    ''' <summary>
    ''' Port 0 lets the system choose a free port; stopping the listener releases it for the form to
    ''' open.
    ''' </summary>
    Private Shared Function FreePort() As Integer
        Dim l As New TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        FreePort = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
    End Function

    ''' <summary>Saves a port in the options and returns it.</summary>
    Private Shared Function Saved(port As Integer) As Integer
        ' An Integer is stored as a DWORD, which GetValue later returns as an Integer for the exit
        ' test to compare.
        Registry.CurrentUser.CreateSubKey(Key).SetValue("Port", port)
        Return port
    End Function

    ''' <summary>A board coming online: it connects and sends its number line (none when Nothing).</summary>
    Private Function Online(port As Integer, number As String) As TcpClient
        Dim c As New TcpClient("127.0.0.1", port)
        ' ASCII gives one byte per character, so Length + 1 covers the number and its line feed.
        If number IsNot Nothing Then c.GetStream().Write(Text.Encoding.ASCII.GetBytes(number & vbLf), 0, number.Length + 1)
        ' Kept so Dispose closes it and a test can close a board itself, as the lost-connection
        ' test does.
        clients.Add(c)
        Return c
    End Function

    Private Shared Function Listed(f As Form1, count As Integer) As ListView
        Dim list As ListView = Find(Of ListView)(f, "ClientList")
        Assert.True(WaitFor(Function() list.Items.Count = count))
        Return list
    End Function

    Private Shared Function Messages(f As Form1) As String
        Return Find(Of TextBox)(f, "MessageText").Text
    End Function

    Private Function Selected(port As Integer, ParamArray lines() As String) As Form1
        ' Board 7's file is written before the board comes online, and selecting its row makes the
        ' form load that board's outputs.
        Dim file As String = Board(dir, 7, lines)
        Dim f As Form1 = Show(Of Form1)()
        Online(port, "7")
        Listed(f, 1).Items(0).Selected = True
        Return f
    End Function

    Private Shared Function Checked(f As Form1, name As String) As Boolean
        Return Find(Of CheckBox)(f, name).Checked
    End Function

    <Fact>
    Public Sub StartListensOnEveryAddressAtPort50176WhenNothingIsSaved()
        Registry.CurrentUser.DeleteSubKeyTree(Key, False)
        Using f As Form1 = Show(Of Form1)()
            Assert.Contains("50176ポートをオープンしました。", Messages(f))
            Online(50176, "3")
            Listed(f, 1)
        End Using
    End Sub

    <Fact>
    Public Sub StartFailsOnAPortInUseAndAcceptsNothing()
        ' Another listener holding the saved port makes the form's open fail; DoesNotContain uses
        ' the success message's wording, which the failure message does not contain.
        Dim port As Integer = Saved(FreePort())
        Dim other As New TcpListener(Net.IPAddress.Any, port)
        other.Start()
        Try
            Using f As Form1 = Show(Of Form1)()
                Assert.Contains("ポートのオープンに失敗しました。", Messages(f))
                Assert.DoesNotContain("ポートをオープンしました。", Messages(f))
            End Using
        Finally
            other.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub ConnectingBoardsAreListedWithNumberTimeAndHandle()
        Dim port As Integer = Saved(FreePort())
        Using f As Form1 = Show(Of Form1)()
            Online(port, "7")
            Online(port, "0")
            ' A board that sends no line and one that sends 0 are both listed as undefined.
            Online(port, Nothing)
            Dim list As ListView = Listed(f, 3)
            Assert.Equal({"7", "undefined", "undefined"}, list.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
            Assert.True(Date.TryParse(list.Items(0).SubItems(1).Text, Nothing))
            Assert.True(Integer.Parse(list.Items(0).SubItems(2).Text) > 0)
            Assert.Contains("新しいクライアント 装置番号7 と接続しました。", Messages(f))
            Assert.Contains("新しいクライアント 装置番号undefined と接続しました。", Messages(f))
            ' Nothing in this test wrote 7.txt, so board 7 coming online is what created its file.
            Assert.True(System.IO.File.Exists(Path.Combine(dir, "7.txt")))
        End Using
    End Sub

    <Fact>
    Public Sub SelectingABoardLoadsItsOutputsIntoTheScreen()
        Dim port As Integer = Saved(FreePort())
        ' Worked: P4=0x5A is binary 01011010, so bits 1, 3, 4 and 6 tick; PA=3 ticks PA0 and PA1;
        ' POUT=0x81 ticks bits 0 and 7.
        Using f As Form1 = Selected(port, "USER_STATUS=1", "P4=0x5A", "PA=3", "POUT=0x81", "DA0=128", "DA1=64")
            Assert.Equal("7", Find(Of TextBox)(f, "DeviceNumberText").Text)
            Assert.True(Find(Of RadioButton)(f, "P4O").Checked)
            Assert.True(Find(Of RadioButton)(f, "PAI").Checked)
            Assert.Equal({False, True, False, True, True, False, True, False}, Enumerable.Range(0, 8).Select(Function(i) Checked(f, "P4" & i)))
            Assert.True(Checked(f, "PA1") And Checked(f, "POUT0") And Checked(f, "POUT7") And Not Checked(f, "POUT1"))
            Assert.Equal(128, Find(Of TrackBar)(f, "trackDA0").Value)
            Assert.Equal(64, Find(Of TrackBar)(f, "trackDA1").Value)
        End Using
    End Sub

    <Fact>
    Public Sub EveryTickShowsTheInputsAndWritesTheOutputs()
        Dim port As Integer = Saved(FreePort())
        ' Inputs set P1 bits 0 and 2, P2 bit 7, P5 bit 3 and PA bit 6; AD0=32768 is expected as
        ' 2.50 and bar 512, and AD3=65535 as bar 1023, one bar step per 64 counts.
        Using f As Form1 = Selected(port, "P1=5", "P2=0x80", "P5=8", "AD0=32768", "AD3=65535", "PA=0x40")
            Dim file As String = Path.Combine(dir, "7.txt")
            Assert.True(WaitFor(Function() Find(Of TextBox)(f, "textAD0").Text = "2.50"))
            Assert.Equal(512, Find(Of ProgressBar)(f, "prgrAD0").Value)
            Assert.Equal(1023, Find(Of ProgressBar)(f, "prgrAD3").Value)
            Assert.True(Checked(f, "P10") And Checked(f, "P12") And Checked(f, "P27") And Checked(f, "P53") And Not Checked(f, "P11"))
            Assert.True(Checked(f, "PA6"))
            ' With P4 switched to output, ticking P40 gives P4=1 and P4_DIR=255, PA stays input
            ' with PA_DIR=0, and POUT3 gives POUT=8.
            Find(Of RadioButton)(f, "P4O").Checked = True
            Find(Of CheckBox)(f, "P40").Checked = True
            Find(Of CheckBox)(f, "POUT3").Checked = True
            Find(Of TrackBar)(f, "trackDA1").Value = 255
            ' DA1 is waited for because the outputs reach the file later, not on the Value change;
            ' 255 is then shown as 4.98, which fits 5 × 255 / 256.
            Assert.True(WaitFor(Function() Value(file, "DA1") = "255"))
            Assert.Equal("1", Value(file, "P4"))
            Assert.Equal("255", Value(file, "P4_DIR"))
            Assert.Equal("0", Value(file, "PA_DIR"))
            Assert.Equal("1", Value(file, "USER_STATUS"))
            Assert.Equal("8", Value(file, "POUT"))
            Assert.Equal("4.98", Find(Of TextBox)(f, "textDA1").Text)
        End Using
    End Sub

    <Fact>
    Public Sub OptionsCancelAndNoChangeNothingOkYesListensAnew()
        Dim port As Integer = Saved(FreePort())
        Dim newPort As Integer = FreePort()
        Using f As Form1 = Show(Of Form1)()
            Online(port, "7")
            Listed(f, 1)
            Dim shown As String = Nothing
            ' The dialog first shows an empty address and the saved port; Cancel must leave the
            ' listener and the board as they were.
            Boxes(Sub() Click(f, "OptionBtn"), other:=Sub(d)
                                                          shown = Find(Of TextBox)(d, "LocalAddressText").Text & "|" & Find(Of TextBox)(d, "LocalPortText").Text
                                                          Click(d, "Cancel_Button")
                                                      End Sub)
            Assert.Equal("|" & port, shown)
            Dim answer = Sub(d As Form)
                             Find(Of TextBox)(d, "LocalPortText").Text = CStr(newPort)
                             Click(d, "OK_Button")
                         End Sub
            ' Changing the port asks first, and No keeps the current board listed.
            Assert.Equal({"現在の接続は全て切断されますがよろしいですか?"}, Boxes(Sub() Click(f, "OptionBtn"), DialogResult.No, other:=answer))
            Listed(f, 1)
            ' Yes drops every board and opens the new port, where a new board is then listed
            ' alone.
            Boxes(Sub() Click(f, "OptionBtn"), DialogResult.Yes, other:=answer)
            Listed(f, 0)
            Assert.Contains(newPort & "ポートをオープンしました。", Messages(f))
            Online(newPort, "8")
            Assert.Equal("8", Listed(f, 1).Items(0).Text)
        End Using
    End Sub

    <Fact>
    Public Sub ABoardThatGoesAwayLeavesTheListWithItsMessage()
        Dim port As Integer = Saved(FreePort())
        Using f As Form1 = Selected(port)
            ' Closing the board's socket should bring one error box, an empty list and a
            ' lost-connection message.
            clients(0).Close()
            Dim texts = Boxes(Sub() Listed(f, 0))
            Assert.Equal({"エラーが発生しました。TW_STATUS = 00000101(HEX)"}, texts)
            Assert.Contains("装置番号7との接続が切れました。", Messages(f))
        End Using
    End Sub

    <Fact>
    Public Sub ExitSavesTheOptionsAndClosesEveryBoardAndTheListener()
        Dim port As Integer = Saved(FreePort())
        Dim f As Form1 = Show(Of Form1)()
        Dim board As TcpClient = Online(port, "7")
        Listed(f, 1)
        ' Removing the key first proves that Exit writes the options itself, including an empty
        ' LocalAddress.
        Registry.CurrentUser.DeleteSubKeyTree(Key, False)
        Click(f, "ExitBtn")
        Assert.Equal(port, Registry.CurrentUser.OpenSubKey(Key).GetValue("Port"))
        Assert.Equal("", Registry.CurrentUser.OpenSubKey(Key).GetValue("LocalAddress"))
        ' Read returns 0 at end of stream once the form has closed its side; the timeout makes a
        ' socket that is still open fail instead of hang.
        board.ReceiveTimeout = 2000
        Assert.Equal(0, board.GetStream().Read(New Byte(0) {}, 0, 1))
        ' The listener is closed too, so a new connection is refused.
        Assert.Throws(Of SocketException)(Sub() Online(port, "8"))
    End Sub
End Class
