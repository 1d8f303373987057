''' <summary>
''' 待ち受けアドレスとポートの設定ダイアログ。Form1 が既定のインスタンスに現在値を入れて表示し、
''' DialogResult が OK なら新しい値を読み取ります。
''' </summary>
Public Class OptionDlg

    ''' <summary>
    ''' Setting DialogResult before Close is what lets the ShowDialog caller tell OK from Cancel;
    ''' the Cancel handler mirrors it.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
