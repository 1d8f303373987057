Imports System.IO
Imports Xunit
Imports EventSampleVB

Public Class EventSampleTests
    Private ReadOnly dir As String = NewBoards()
    ''' <summary>
    ''' The four input lines start at 0 so SetInput, which only replaces lines already present, can
    ''' change them.
    ''' </summary>
    Private ReadOnly file As String = Board(dir, 5, "address=SN-5", "PC0=0", "PC2=0", "AD0=0", "AD1=0")

    Private Function Connected() As Form1
        Dim f As Form1 = Show(Of Form1)()
        Find(Of TextBox)(f, "textNumber").Text = "5"
        Click(f, "Connect")
        Return f
    End Function

    Private Sub SetInput(key As String, value As Integer)
        ' Matching key plus "=" catches the PC2 reading line but not PC2_MODE or PC2_RUN, so only
        ' the reading changes.
        Dim lines = System.IO.File.ReadAllLines(file).Select(Function(l) If(l.StartsWith(key & "="), key & "=" & value, l)).ToList()
        ' FileShare.ReadWrite makes this open compatible with handles that others hold for reading
        ' or writing, so the rewrite can proceed while the form reads the board.
        Using w As New StreamWriter(New FileStream(file, FileMode.Create, FileAccess.Write, FileShare.ReadWrite))
            lines.ForEach(AddressOf w.WriteLine)
        End Using
    End Sub

    <Fact>
    Public Sub ConnectStartsTheCountersAndRegistersTheEvents()
        Using f As Form1 = Connected()
            For i As Integer = 0 To 3
                Assert.Equal("COUNT_SINGLE", Value(file, "PC" & i & "_MODE"))
                Assert.Equal("1", Value(file, "PC" & i & "_RUN"))
            Next
            ' 15 is &HF, bits 0 to 3, set at connect.
            Assert.Equal("15", Value(file, "EVENT_BITS"))
            Assert.Equal("32768", Value(file, "AD3_EVENT_VAL"))
            Assert.True(Find(Of Button)(f, "ADSetBtn").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ConnectRejectsBadNumbersAndMissingBoards()
        Using f As Form1 = Show(Of Form1)()
            ConnectMessages(f, ("x", "装置番号に数値を入力してください。"), ("65536", "装置番号は0-65535の範囲で入力してください。"), ("6", "デバイスに接続できません。"))
        End Using
    End Sub

    <Fact>
    Public Sub ConnectByAddress()
        Using f As Form1 = Show(Of Form1)()
            Find(Of TextBox)(f, "textAddress").Text = "SN-5"
            Click(f, "AddressConnect")
            Assert.Equal("15", Value(file, "EVENT_BITS"))
        End Using
    End Sub

    <Fact>
    Public Sub UpdateSendsTheConditionsAndShowsTheComparedLevel()
        Using f As Form1 = Connected()
            Find(Of TextBox)(f, "textAD0").Text = "1.234"
            Find(Of RadioButton)(f, "radLE1").Checked = True
            Find(Of CheckBox)(f, "chkAD2").Checked = True
            Click(f, "ADSetBtn")
            ' 1.234 comes back as 1.24 and the untouched AD1 shows 2.50; radLE1 gives AD1 a
            ' compare value of -3264, the negative of AD0's 3264.
            Assert.Equal("1.24", Find(Of TextBox)(f, "textAD0").Text)
            Assert.Equal("2.50", Find(Of TextBox)(f, "textAD1").Text)
            Assert.Equal("16192", Value(file, "AD0_EVENT_VAL"))
            Assert.Equal("3264", Value(file, "AD0_EVENT_CMP"))
            Assert.Equal("-3264", Value(file, "AD1_EVENT_CMP"))
            ' Ticking chkAD2 adds &H40 to the &HF set at connect.
            Assert.Equal(CStr(&HF Or &H40), Value(file, "EVENT_BITS"))
        End Using
    End Sub

    <Fact>
    Public Sub UpdateRejectsThresholdsThatAreNotNumbersOrOutOfRange()
        Using f As Form1 = Connected()
            Dim ad3 As TextBox = Find(Of TextBox)(f, "textAD3")
            ' The cases are not a number, above 4.5 and below 0.5, and each must show exactly one
            ' box.
            For Each c In {("abc", "閾値に数値を入力してください。"), ("4.6", "閾値は0.5-4.5Vの範囲としてください。"), ("0.4", "閾値は0.5-4.5Vの範囲としてください。")}
                ad3.Text = c.Item1
                Assert.Equal({c.Item2}, Boxes(Sub() Click(f, "ADSetBtn")))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub PulseCounterChangesShowInTheirBoxes()
        Using f As Form1 = Connected()
            ' The pause lets the form take its first readings before PC2 changes.
            Threading.Thread.Sleep(300)
            SetInput("PC2", 5)
            ' The changed counter is expected with a leading space, while the untouched PC_Cnt0
            ' keeps a plain 0.
            Assert.True(WaitFor(Function() Find(Of TextBox)(f, "PC_Cnt2").Text = " 5"))
            Assert.Equal("0", Find(Of TextBox)(f, "PC_Cnt0").Text)
        End Using
    End Sub

    <Fact>
    Public Sub WatchedAnalogCrossingsAreNumberedAndUnwatchedOnesSilent()
        Using f As Form1 = Connected()
            Dim msg As TextBox = Find(Of TextBox)(f, "ADMessageText")
            Find(Of CheckBox)(f, "chkAD0").Checked = True
            Click(f, "ADSetBtn")
            Threading.Thread.Sleep(300)
            ' AD1 rises first: it is not watched, so if it gave a message, AD0's would not be
            ' numbered 1.
            SetInput("AD1", 40000)
            SetInput("AD0", 40000)
            Assert.True(WaitFor(Function() msg.Text = " 1: AD0が指定の値になりました。"))
            ' Dropping AD0 and raising it again is a second crossing, numbered 2; the pauses let
            ' each level be read before the next.
            SetInput("AD0", 0)
            Threading.Thread.Sleep(300)
            SetInput("AD0", 40000)
            Assert.True(WaitFor(Function() msg.Text = " 2: AD0が指定の値になりました。"))
            ' Pressing update again restarts the numbering, so the next crossing is 1 again.
            Click(f, "ADSetBtn")
            Threading.Thread.Sleep(300)
            SetInput("AD0", 0)
            Threading.Thread.Sleep(300)
            SetInput("AD0", 40000)
            Assert.True(WaitFor(Function() msg.Text = " 1: AD0が指定の値になりました。"))
        End Using
    End Sub

    <Fact>
    Public Sub SliderDrivesDA0AndItsVoltsText()
        Using f As Form1 = Connected()
            Find(Of TrackBar)(f, "trackDA0").Value = 128
            Assert.True(WaitFor(Function() Value(file, "DA0") = "128"))
            ' 128 is expected as 2.50, which fits 5 × 128 / 256.
            Assert.Equal("2.50", Find(Of TextBox)(f, "textDA0").Text)
        End Using
    End Sub

    <Fact>
    Public Sub UnpluggedBoardWhileWritingDA0Disconnects()
        Using f As Form1 = Connected()
            ' Deleting the board's file while connected should give one error box, re-enable
            ' Connect and disable the update button.
            System.IO.File.Delete(file)
            Dim texts = Boxes(Sub() WaitFor(Function() Find(Of Button)(f, "Connect").Enabled))
            Assert.Equal({"エラーが発生しました。TW_STATUS = 00000101"}, texts)
            Assert.False(Find(Of Button)(f, "ADSetBtn").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub DisconnectCloseAndExit()
        ' This is the same shared check as the other samples, starting from a connected form.
        UI.DisconnectCloseAndExit(AddressOf Connected)
    End Sub
End Class
