Imports System.IO

''' <summary>
''' Takes the text engraved on the album plate or foil-stamped on the cover: a name and a date.
''' 決定 sets Alb_Plate_name / Alb_Plate_Date (written into the album report), writes them to the
''' file gNameTxt and sets gNameTok, so the album send copies that file into the order folder as
''' NAME.txt. キャンセル leaves gNameTok as the caller set it (False).
''' </summary>
Public Class frmName

    Private Sub frmName_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A second call in the same send (foil stamp, then plate) starts from the first entry.
        If gNameTok = True Then
            TextBox1.Text = Alb_Plate_name
            TextBox2.Text = Alb_Plate_Date
        End If
    End Sub

    '決定
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim nm As String = TextBox1.Text.Trim
        Dim dt As String = TextBox2.Text.Trim
        If nm = "" And dt = "" Then
            MessageBox.Show("文字を入力して下さい。")
            TextBox1.Focus()
            Exit Sub
        End If

        ' The file is written outside the order folder; the send copies it there as NAME.txt and
        ' deletes this one.
        Dim fname As String = Path.Combine(Path.GetTempPath(), "DALNOLOR_NAME.txt")
        Try
            Dim sw As New StreamWriter(fname, False, System.Text.Encoding.GetEncoding(932))
            sw.WriteLine("プレート&箔押し用ネーム : " & nm)
            sw.WriteLine("プレート&箔押し用日付 : " & dt)
            sw.Close()
        Catch ex As Exception
            MessageBox.Show("文字の保存に失敗しました。" & vbCrLf & ex.Message)
            Exit Sub
        End Try

        Alb_Plate_name = nm
        Alb_Plate_Date = dt
        gNameTxt = fname
        gNameTok = True
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    'キャンセル
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
