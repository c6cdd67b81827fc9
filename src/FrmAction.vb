''' <summary>
''' A dialog that asks what to do next and reports the choice through nextAction, zipOnly,
''' saveOnlySendFolder and UserCancel. Loading prepares the default folder and immediate-send mode,
''' the radio buttons set nextAction, and Button1 turns nextAction into zipOnly before closing.
''' nextAction is compared as literal Japanese text, so the radio handlers and Button1 must use the
''' same strings.
''' </summary>
Public Class FrmAction

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Cancel clears the mode and sets UserCancel so the caller can tell cancelling apart from
        ' a choice.
        nextAction = ""
        UserCancel = True
        Me.Close()
    End Sub
    Private Sub FrmAction_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' A non-empty zipsavePath is reused as is.
        If (zipsavePath <> "") Then
            TextBox1.Text = zipsavePath
        Else
            zipsavePath = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
            ' The second call climbs one level, e.g. C:\App\bin\app.exe gives C:\App\bin, then
            ' C:\App, and finally C:\App\TempFolder_pr2.
            zipsavePath = System.IO.Path.GetDirectoryName(zipsavePath)
            If zipsavePath.EndsWith("\") = False Then
                zipsavePath = zipsavePath & "\"
            End If
            zipsavePath = zipsavePath & "TempFolder_pr2"
            If (System.IO.Directory.Exists(zipsavePath) = False) Then
                System.IO.Directory.CreateDirectory(zipsavePath)
            End If
            TextBox1.Text = zipsavePath
        End If

        ' Immediate send is the default, so the folder controls stay locked until save mode is
        ' chosen.
        nextAction = "すぐに送信"
        TextBox1.Enabled = False
        Button3.Enabled = False

    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' Clearing first means an unchecked button never leaves its own mode in nextAction.
        nextAction = ""
        If (RadioButton1.Checked = True) Then
            nextAction = "すぐに送信"
        End If
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        nextAction = ""
        If (RadioButton2.Checked = True) Then
            nextAction = "保存"
            TextBox1.Enabled = True
            Button3.Enabled = True
        Else
            TextBox1.Enabled = False
            Button3.Enabled = False
        End If
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        nextAction = ""
        If (RadioButton3.Checked = True) Then
            nextAction = "まとめて送信"
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' When nextAction is empty or unknown, no branch runs and the dialog stays open.
        If (nextAction = "すぐに送信") Then
            zipOnly = False
            Me.Close()

        ElseIf (nextAction = "保存") Then
            ' TextBox1 holds the default, typed or picked path.
            saveOnlySendFolder = TextBox1.Text
            zipOnly = True
            Me.Close()


        ElseIf (nextAction = "まとめて送信") Then
            zipOnly = True
            Me.Close()
        End If

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        ' Cleared first, so cancelling the picker leaves the variable empty while TextBox1 keeps
        ' its text, which Button1 reads anyway.
        saveOnlySendFolder = ""
        '「フォルダの参照」ダイアログボックスを作成する
        Using fbd As New FolderBrowserDialog
            fbd.Description = "ファイルを保存するフォルダを指定してください。"
            fbd.RootFolder = Environment.SpecialFolder.Desktop
            fbd.ShowNewFolderButton = True
            If fbd.ShowDialog(Me) = DialogResult.OK Then
                saveOnlySendFolder = fbd.SelectedPath
                TextBox1.Text = saveOnlySendFolder
            End If
        End Using
    End Sub
End Class
