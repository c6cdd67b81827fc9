''' <summary>
''' PhotoRun application of the CSTM tab: a finished movie (PR_Move) and the target image that
''' calls it up (PR_Photo). 決定 sets sendPhotoRun once both files exist, and the next CSTM send
''' copies them into the order's photorun folder. 申し込まない withdraws the application. Closing
''' the window leaves the earlier choice as it was.
''' </summary>
Public Class frmPhotoRun

    Private Sub frmPhotoRun_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' An application already made is shown again.
        If sendPhotoRun = True Then
            TextBox1.Text = PR_Move
            TextBox2.Text = PR_Photo
        End If
    End Sub

    '決定
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If TextBox1.Text = "" Then
            MessageBox.Show("動画ファイルを指定してください。")
            Exit Sub
        End If
        If System.IO.File.Exists(TextBox1.Text) = False Then
            MessageBox.Show("動画ファイルが有りません。ご確認ください。")
            Exit Sub
        End If
        If TextBox2.Text = "" Then
            MessageBox.Show("ターゲット画像を指定してください。")
            Exit Sub
        End If
        If System.IO.File.Exists(TextBox2.Text) = False Then
            MessageBox.Show("ターゲット画像が有りません。ご確認ください。")
            Exit Sub
        End If

        PR_Move = TextBox1.Text
        PR_Photo = TextBox2.Text
        ' A finished movie replaces a slideshow chosen earlier in frmPhotoRunOrdervb.
        MakePhotoRunData = False
        MakePhotoRunData_Orignal = False
        sendPhotoRun = True
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    '申し込まない
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        sendPhotoRun = False
        PR_Move = ""
        PR_Photo = ""
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    '動画ファイルの参照
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim ofd As New OpenFileDialog
        ofd.Title = "動画ファイルを選択して下さい。"
        ofd.Filter = "動画 ファイル|*.mov;*.mpeg;*.mpg;*.mp4;*.wmv;*.avi|すべてのファイル|*.*"
        ofd.RestoreDirectory = True
        If ofd.ShowDialog() = DialogResult.OK Then
            TextBox1.Text = ofd.FileName
        End If
        ofd.Dispose()
    End Sub

    'ターゲット画像の参照
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim ofd As New OpenFileDialog
        ofd.Title = "ターゲット画像を選択してください。"
        ofd.Filter = "JPGファイル(*.jpg;*.jpeg)|*.jpg;*.jpeg|TIFファイル(*.tif;*.tiff)|*.tif;*.tiff|PSDファイル(*.psd)|*.psd|PNGファイル(*.png)|*.png"
        ofd.RestoreDirectory = True
        If ofd.ShowDialog() = DialogResult.OK Then
            TextBox2.Text = ofd.FileName
        End If
        ofd.Dispose()
    End Sub

    Private Sub TextBox_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TextBox1.DragEnter, TextBox2.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ' One file, not a folder, may be dropped on each box.
    Private Sub TextBox_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TextBox1.DragDrop, TextBox2.DragDrop
        Dim filePath() As String = CType(e.Data.GetData(DataFormats.FileDrop, False), String())
        If filePath Is Nothing OrElse filePath.Length = 0 Then Exit Sub
        If filePath.Length > 1 Then
            MessageBox.Show("ドロップ出来るのは1ファイルのみです。", "注意")
            Exit Sub
        End If
        If System.IO.Directory.Exists(filePath(0)) Then
            MessageBox.Show("ドロップ出来るのはファイルのみです。", "注意")
            Exit Sub
        End If
        CType(sender, TextBox).Text = filePath(0)
    End Sub

End Class
