Imports System.IO
Imports Xunit
Imports FlashSampleVB

Public Class FlashSampleTests
    Private ReadOnly dir As String = NewBoards()
    Private ReadOnly file As String = Board(dir, 2, "address=SN-2")
    ''' <summary>
    ''' Flash contents live in a .flash file beside the board file, and until something writes it,
    ''' it does not exist.
    ''' </summary>
    Private ReadOnly flash As String = Path.ChangeExtension(file, ".flash")

    Private Function Connected() As Form1
        Dim f As Form1 = Show(Of Form1)()
        Find(Of TextBox)(f, "textNumber").Text = "2"
        Click(f, "Connect")
        Return f
    End Function

    Private Shared Function Lines(f As Form1) As String()
        ' RemoveEmptyEntries drops empty pieces, such as the one after a final line break, so each
        ' element is one dump line.
        Return Find(Of TextBox)(f, "TextDump").Text.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    Private Sub Select2(f As Form1)
        Find(Of RadioButton)(f, "RadioEB2").Checked = True
    End Sub

    <Fact>
    Public Sub ConnectByNumberShowsTheSelectedBlockAtOnce()
        Using f As Form1 = Connected()
            Dim dump As String() = Lines(f)
            ' 256 lines of 16 bytes cover one &H1000 block; with no .flash file, the block at 1000
            ' reads as FF and shows as dots.
            Assert.Equal(256, dump.Length)
            Assert.Equal("1000 : FF FF FF FF FF FF FF FF  FF FF FF FF FF FF FF FF  : ................", dump(0))
            Assert.True(Find(Of Button)(f, "EraseBtn").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ConnectRejectsBadNumbersAndMissingBoards()
        Using f As Form1 = Show(Of Form1)()
            ConnectMessages(f, ("x", "装置番号に数値を入力してください。"), ("-1", "装置番号は0-65535の範囲で入力してください。"), ("9", "デバイスに接続できません。"))
            Assert.False(Find(Of Button)(f, "WriteBtn").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ConnectByAddress()
        Using f As Form1 = Show(Of Form1)()
            Find(Of TextBox)(f, "textAddress").Text = "SN-2"
            Click(f, "AddressConnect")
            Assert.Equal(256, Lines(f).Length)
        End Using
    End Sub

    <Fact>
    Public Sub DumpShowsEachBlockAtItsAbsoluteAddressWithPrintableCharacters()
        ' A 16 KB image: bytes placed at &H2000 must appear on EB2's first line; 41 and 42 print
        ' as A and B, 01 and 00 as dots, and 7F is expected as its own character.
        Dim mem(&H3FFF) As Byte
        mem(&H2000) = &H41 : mem(&H2001) = &H42 : mem(&H2002) = 1 : mem(&H2008) = &H7F
        System.IO.File.WriteAllBytes(flash, mem)
        Using f As Form1 = Connected()
            Select2(f)
            Assert.Equal("2000 : 41 42 01 00 00 00 00 00  7F 00 00 00 00 00 00 00  : AB......" & Chr(&H7F) & ".......", Lines(f)(0))
            Find(Of RadioButton)(f, "RadioEB3").Checked = True
            ' EB3's last line, index 255, starts at &H3000 + 255 × 16 = &H3FF0.
            Assert.StartsWith("3FF0 : ", Lines(f)(255))
        End Using
    End Sub

    <Fact>
    Public Sub EraseAsksFirstAndClearsOnlyTheSelectedBlock()
        System.IO.File.WriteAllBytes(flash, New Byte(&H3FFF) {})
        Using f As Form1 = Connected()
            Select2(f)
            Assert.Equal({"EB2を消去します。よろしいですか?"}, Boxes(Sub() Click(f, "EraseBtn"), DialogResult.No))
            ' No must leave the all-zero image untouched.
            Assert.All(System.IO.File.ReadAllBytes(flash), Sub(b) Assert.Equal(0, b))
            Assert.Equal({"EB2を消去します。よろしいですか?", "正常に終了しました。"}, Boxes(Sub() Click(f, "EraseBtn"), DialogResult.Yes))
            Dim mem As Byte() = System.IO.File.ReadAllBytes(flash)
            ' Yes erases exactly &H2000 to &H2FFF, while the bytes on either side, &H1FFF and
            ' &H3000, stay 0.
            Assert.All(mem.Skip(&H2000).Take(&H1000), Sub(b) Assert.Equal(&HFF, b))
            Assert.Equal(0, mem(&H1FFF))
            Assert.Equal(0, mem(&H3000))
            Assert.StartsWith("2000 : FF FF", Lines(f)(0))
        End Using
    End Sub

    <Fact>
    Public Sub WriteFormWritesTheChosenBytesOfAFileAtTheChosenAddress()
        Dim data As String = Path.Combine(dir, "data.bin")
        System.IO.File.WriteAllText(data, "HelloFlash")
        Using f As Form1 = Connected()
            Dim preview As String = Nothing
            Dim texts = Boxes(Sub() Click(f, "WriteBtn"), DialogResult.Yes, data,
                Sub(w)
                    Dim addr As ComboBox = Find(Of ComboBox)(w, "ComboAddr")
                    ' The address list runs from 1000 in steps of &H80, so item 31 is &H1000 + 31
                    ' × &H80 = 1F80 and item 1, chosen below, is 1080; item 31 of the size list is
                    ' 4096.
                    Assert.Equal(32, addr.Items.Count)
                    Assert.Equal("1F80", addr.Items(31))
                    Assert.Equal("4096", Find(Of ComboBox)(w, "ComboSize").Items(31))
                    Click(w, "RefBtn")
                    preview = Find(Of TextBox)(w, "TextDump").Text
                    addr.SelectedIndex = 1
                    Click(w, "OK_Button")
                End Sub)
            Assert.Equal({"この内容で書込みを行いますか?", "正常に終了しました。"}, texts)
            ' The preview lays the file out from 0000 and fills the bytes past its ten with FF.
            Assert.StartsWith("0000 : 48 65 6C 6C 6F 46 6C 61  73 68 FF FF FF FF FF FF  : HelloFlash", preview)
            Dim mem As Byte() = System.IO.File.ReadAllBytes(flash)
            ' Ten bytes land at &H1080, and FF follows up to &H10FF, the end of that &H80 span.
            Assert.Equal("HelloFlash", Text.Encoding.ASCII.GetString(mem, &H1080, 10))
            Assert.All(mem.Skip(&H108A).Take(&H76), Sub(b) Assert.Equal(&HFF, b))
            Assert.StartsWith("1080 : 48 65", Lines(f)(8))
        End Using
    End Sub

    <Fact>
    Public Sub WriteFormTakesATypedAddressAndSizeOnlyFromTheList()
        Dim data As String = Path.Combine(dir, "data.bin")
        System.IO.File.WriteAllBytes(data, Enumerable.Repeat(CByte(&H11), 300).ToArray())
        Using f As Form1 = Connected()
            Dim texts = Boxes(Sub() Click(f, "WriteBtn"), DialogResult.Yes, data,
                Sub(w)
                    ' What a user types goes into the combo's own text box.
                    Dim type = Sub(combo As String, text As String) DirectCast(Field(Find(Of ComboBox)(w, combo), "textbox_ctrl"), TextBox).Text = text
                    Click(w, "RefBtn")
                    ' 1081 is not in the list, so the first OK gives the list message and keeps
                    ' the form open; 1080 with size 256 is then accepted.
                    type("ComboAddr", "1081")
                    Click(w, "OK_Button")
                    type("ComboAddr", "1080")
                    type("ComboSize", "256")
                    Click(w, "OK_Button")
                End Sub)
            Assert.Equal({"書込みアドレスとサイズは一覧にある値を指定してください。", "この内容で書込みを行いますか?", "正常に終了しました。"}, texts)
            Dim mem As Byte() = System.IO.File.ReadAllBytes(flash)
            ' Of the 300 bytes of &H11, only 256 are written, exactly &H1080 to &H117F.
            Assert.Equal(Enumerable.Range(&H1080, 256), Enumerable.Range(0, mem.Length).Where(Function(i) mem(i) = &H11))
        End Using
    End Sub

    <Fact>
    Public Sub WriteFormWithoutAFileAsksForOneAndCancelWritesNothing()
        Using f As Form1 = Connected()
            Dim texts = Boxes(Sub() Click(f, "WriteBtn"), other:=
                Sub(w)
                    ' OK with no file chosen gives the file message; Cancel then closes the form
                    ' and no .flash file is made.
                    Click(w, "OK_Button")
                    Click(w, "Cancel_Button")
                End Sub)
            Assert.Equal({"ファイルを指定してください。"}, texts)
            Assert.False(System.IO.File.Exists(flash))
        End Using
    End Sub

    <Fact>
    Public Sub FlashReadOnAnUnpluggedBoardDisconnects()
        Using f As Form1 = Connected()
            System.IO.File.Delete(file)
            ' Selecting EB2 reads the flash; with the board's file gone, that read fails, shows
            ' the error and disconnects.
            Assert.Equal({"エラーが発生しました。TW_STATUS = 00000101"}, Boxes(Sub() Select2(f)))
            Assert.True(Find(Of Button)(f, "Connect").Enabled)
            Assert.False(Find(Of Button)(f, "EraseBtn").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub DisconnectCloseAndExit()
        ' This is the same shared disconnect, close and exit check.
        UI.DisconnectCloseAndExit(AddressOf Connected)
    End Sub
End Class
