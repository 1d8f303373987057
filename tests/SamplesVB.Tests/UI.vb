Imports System.IO
Imports System.Reflection
Imports Xunit

''' <summary>
''' Drives the samples' forms as a user would: board files in a temporary folder, message boxes
''' answered and read.
''' </summary>
Public Module UI
    Public Function NewBoards() As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "twb" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Environment.SetEnvironmentVariable("TWB_BOARDS", dir)
        Return dir
    End Function

    Public Function Board(dir As String, number As Integer, ParamArray lines() As String) As String
        Dim file As String = Path.Combine(dir, number & ".txt")
        System.IO.File.WriteAllLines(file, lines)
        Return file
    End Function

    ''' <summary>A key's value in a board file, Nothing when absent.</summary>
    Public Function Value(file As String, key As String) As String
        For Each line As String In System.IO.File.ReadAllLines(file)
            If line.StartsWith(key & "=") Then Return line.Substring(key.Length + 1)
        Next
        Return Nothing
    End Function

    Public Function Show(Of T As {Form, New})() As T
        Dim f As New T()
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Public Function Find(Of T As Control)(f As Control, name As String) As T
        Return DirectCast(f.Controls.Find(name, True)(0), T)
    End Function

    Public Sub Click(f As Control, name As String)
        Find(Of Button)(f, name).PerformClick()
    End Sub

    Public Function Field(o As Object, name As String) As Object
        Dim t As Type = o.GetType()
        Do Until t.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance) IsNot Nothing
            t = t.BaseType
        Loop
        Return t.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(o)
    End Function

    ''' <summary>Pumps messages until cond holds or the seconds run out.</summary>
    Public Function WaitFor(cond As Func(Of Boolean), Optional seconds As Double = 5) As Boolean
        Dim until As Date = Now.AddSeconds(seconds)
        Do Until cond()
            If Now > until Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return True
    End Function

    ''' <summary>
    ''' Runs act and answers the modal forms it opens: each message box with answer (its text is
    ''' returned), a file dialog with the file, any other form once with other.
    ''' </summary>
    Public Function Boxes(act As Action, Optional answer As DialogResult = DialogResult.OK,
                          Optional file As String = Nothing, Optional other As Action(Of Form) = Nothing) As List(Of String)
        Dim texts As New List(Of String)
        Dim seen As New HashSet(Of Form)
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                    If Not f.Visible OrElse Not f.Modal OrElse Not seen.Add(f) Then Continue For
                    If f.GetType().Name = "MessageBoxForm" Then
                        texts.Add(CStr(Field(f, "msgbox_text")))
                        f.DialogResult = answer
                    ElseIf f.GetType().Name = "DialogForm" Then
                        Dim dialog As Object = Field(f, "owner")
                        DirectCast(Field(dialog, "fileNameComboBox"), ComboBox).Text = file
                        DirectCast(Field(dialog, "openSaveButton"), Button).PerformClick()
                    ElseIf other IsNot Nothing Then
                        f.BeginInvoke(other, f)
                    End If
                Next
            End Sub
        t.Start()
        Try
            act()
        Finally
            t.Dispose()
        End Try
        Return texts
    End Function

    ''' <summary>Each number typed before 接続 gives its message, and nothing connects.</summary>
    Public Sub ConnectMessages(f As Form, ParamArray cases() As (Number As String, Message As String))
        For Each c In cases
            Find(Of TextBox)(f, "textNumber").Text = c.Number
            Assert.Equal({c.Message}, Boxes(Sub() Click(f, "Connect")))
            Assert.True(Find(Of Button)(f, "Connect").Enabled)
        Next
    End Sub

    ''' <summary>切断, closing the window while connected, and 終了: the board is closed each time.</summary>
    Public Sub DisconnectCloseAndExit(Of T As {Form, New})(connected As Func(Of T))
        Dim f As T = connected()
        Click(f, "Disconnect")
        Assert.True(Find(Of Button)(f, "Connect").Enabled)
        Assert.Equal(Of Object)(IntPtr.Zero, Field(f, "m_hDev"))
        Click(f, "Connect")
        f.Close()
        Assert.Equal(Of Object)(IntPtr.Zero, Field(f, "m_hDev"))
        f = Show(Of T)()
        Click(f, "CloseBtn")
        Assert.True(f.IsDisposed)
    End Sub
End Module
