Imports System.IO
Imports Xunit
Imports BusSampleVB

Public Class BusSampleTests
    Private ReadOnly dir As String = NewBoards()
    ''' <summary>
    ''' Giving board 3 the address SN-3 lets both the number and the address connect paths reach the
    ''' same file that Value reads.
    ''' </summary>
    Private ReadOnly file As String = Board(dir, 3, "address=SN-3")

    Private Function Connected() As Form1
        Dim f As Form1 = Show(Of Form1)()
        Find(Of TextBox)(f, "textNumber").Text = "3"
        Click(f, "Connect")
        Return f
    End Function

    <Fact>
    Public Sub ConnectByNumberSetsBusModeAndEnablesOutput()
        Using f As Form1 = Connected()
            Assert.Equal("BUS", Value(file, "MODE"))
            Assert.Equal("16", Value(file, "BUS_ADDRESS_BITS"))
            Assert.True(Find(Of Button)(f, "btnStart").Enabled)
            Assert.True(Find(Of Button)(f, "btnOut").Enabled)
            Assert.False(Find(Of Button)(f, "Connect").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ConnectRejectsBadNumbersAndMissingBoards()
        Using f As Form1 = Show(Of Form1)()
            ' Each pair is the typed text and the one message expected: not a number, beyond
            ' 65535, and a number with no board file.
            ConnectMessages(f, ("abc", "装置番号に数値を入力してください。"), ("70000", "装置番号は0-65535の範囲で入力してください。"), ("4", "デバイスに接続できません。"))
        End Using
    End Sub

    <Fact>
    Public Sub ConnectByAddress()
        Using f As Form1 = Show(Of Form1)()
            Find(Of TextBox)(f, "textAddress").Text = "SN-3"
            Click(f, "AddressConnect")
            Assert.Equal("BUS", Value(file, "MODE"))
            Assert.True(Find(Of Button)(f, "Disconnect").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub PeriodicCountWritesBothDigitsWithTheDotAndStops()
        Using f As Form1 = Connected()
            Dim count As TextBox = Find(Of TextBox)(f, "textCount")
            Click(f, "btnStart")
            ' Waiting for 7 before stopping fixes the digits that are checked below.
            Assert.True(WaitFor(Function() count.Text = "7"))
            Click(f, "btnStop")
            ' 07: tens 0 (&H3F) carries the dot (&H80) for ones 5-9; ones 7 is &H27.
            Assert.Equal("191", Value(file, "FPGA_TWBMES1_OUT"))
            Assert.Equal("39", Value(file, "FPGA_TWBMES2_OUT"))
            ' WaitFor must time out here, because after Stop the count may no longer change.
            Assert.False(WaitFor(Function() count.Text <> "7", 0.5))
        End Using
    End Sub

    <Fact>
    Public Sub UnpluggedBoardWhileCountingDisconnects()
        Using f As Form1 = Connected()
            Click(f, "btnStart")
            ' Deleting the board's file mid-count makes the next write fail, which should show one
            ' error box and re-enable Connect.
            System.IO.File.Delete(file)
            Dim texts = Boxes(Sub() WaitFor(Function() Find(Of Button)(f, "Connect").Enabled))
            Assert.Equal({"エラーが発生しました。TW_STATUS = 00000101"}, texts)
            Assert.False(Find(Of Button)(f, "btnStart").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ManualOutputAndLeavingWithBadTextKeepsTheLastValue()
        Using f As Form1 = Connected()
            Dim box As TextBox = Find(Of TextBox)(f, "textOutNumber")
            box.Focus()
            box.Text = "58"
            Find(Of Button)(f, "btnOut").Focus()
            Click(f, "btnOut")
            ' Tens go to TWBMES1 and ones to TWBMES2, as in the count test: 109 (&H6D) and 127
            ' (&H7F); both are below &H80, so no dot is set here.
            Assert.Equal("109", Value(file, "FPGA_TWBMES1_OUT"))
            Assert.Equal("127", Value(file, "FPGA_TWBMES2_OUT"))
            box.Focus()
            box.Text = "x"
            Find(Of Button)(f, "btnOut").Focus()
            ' Leaving the box with text that is not a number restores the last accepted value, 58.
            Assert.Equal("58", box.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DisconnectCloseAndExit()
        ' The shared UI check runs disconnect, close and exit on a form made by Connected.
        UI.DisconnectCloseAndExit(AddressOf Connected)
    End Sub
End Class
