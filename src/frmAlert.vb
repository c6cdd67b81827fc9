''' <summary>
''' Shown before a send when more than one studio is registered (st_kind). The user confirms or
''' changes the studio the order goes out for; the choice is written to frmMain.cmbStName and
''' txtStCode, which the caller reads back into gStName/gStCode. Cancel or closing the window sets
''' UserCancel, and the caller stops the send.
''' </summary>
Public Class frmAlert

    Private decided As Boolean = False

    Private Sub frmAlert_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        decided = False
        ComboBox1.Items.Clear()

        Dim cur As Integer = -1
        Try
            Dim i As Integer
            For i = 0 To st_kind.Length - 1
                ComboBox1.Items.Add(st_kind(i).g_StudioName)
                ' The studio shown in the main window is preselected; name and code must both match
                ' where two studios share a name.
                If cur = -1 AndAlso st_kind(i).g_StudioName = frmMain.cmbStName.Text Then
                    If st_kind(i).g_StudioCode = frmMain.txtStCode.Text OrElse frmMain.txtStCode.Text = "" Then
                        cur = i
                    End If
                End If
            Next
        Catch ex As Exception
        End Try

        If cur = -1 AndAlso ComboBox1.Items.Count > 0 Then
            cur = ComboBox1.FindStringExact(frmMain.cmbStName.Text)
        End If
        If cur > -1 Then
            ComboBox1.SelectedIndex = cur
        Else
            TextBox1.Text = frmMain.txtStCode.Text
        End If
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If ComboBox1.SelectedIndex > -1 AndAlso ComboBox1.SelectedIndex < st_kind.Length Then
            TextBox1.Text = st_kind(ComboBox1.SelectedIndex).g_StudioCode
        End If
    End Sub

    '送信する
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If ComboBox1.SelectedIndex = -1 Then
            MessageBox.Show("送信する写真館を選んで下さい。")
            Exit Sub
        End If

        Dim ix As Integer = ComboBox1.SelectedIndex
        ' Choosing the name in the main window's list runs its handler, which sets the studio code,
        ' gRealSTcode and the title as a choice made there would.
        If frmMain.cmbStName.Text <> st_kind(ix).g_StudioName OrElse frmMain.txtStCode.Text <> st_kind(ix).g_StudioCode Then
            Dim mix As Integer = frmMain.cmbStName.Items.IndexOf(st_kind(ix).g_StudioName)
            If mix > -1 Then
                frmMain.cmbStName.SelectedIndex = mix
            End If
            frmMain.cmbStName.Text = st_kind(ix).g_StudioName
            frmMain.txtStCode.Text = st_kind(ix).g_StudioCode
        End If
        Member_Num = ix

        decided = True
        UserCancel = False
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    'キャンセル
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        UserCancel = True
        Me.Close()
    End Sub

    Private Sub frmAlert_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing the window without 送信する counts as a cancel.
        If decided = False Then
            UserCancel = True
        End If
    End Sub

End Class
