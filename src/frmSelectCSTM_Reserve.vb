''' <summary>
''' Shows one customer's registered custom name next to its edited reserved version in a two-row
''' grid, and stores the user's choice in the shared ReqestID. ReqestID is set to "1" for the
''' registered row and "2" for the reserved row. The load handler fills the grid from the CUS_LIST
''' entry at the index parsed from CSTN_STRUCTURE_NO. Both click handlers set ReqestID on each row
''' click. Button1 checks the selected row once more before closing the form.
''' </summary>
Public Class frmSelectCSTM_Reserve

    Private Sub frmSelectCSTM_Reserve_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ' When CSTN_STRUCTURE_NO is empty, nothing is loaded and the grid stays blank.
        ' Integer.Parse throws if the text is not numeric.
        If Not CSTN_STRUCTURE_NO = "" Then

            Dim ix As Integer = Integer.Parse(CSTN_STRUCTURE_NO)

            TextBox1.Text = TarCSTM_TokuiCode
            TextBox1.Enabled = False
            TextBox2.Text = CUS_LIST(ix).cstm_MacAdress
            TextBox2.Enabled = False

            DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells


            Dim dt = New DataTable


            'データグリッドのスタイル編集
            dt.Columns.Add(New DataColumn("状態"))
            dt.Columns.Add(New DataColumn("カスタム登録名"))
            dt.Columns.Add(New DataColumn("更新日付"))
            dt.Columns.Add(New DataColumn("送信フラグ"))


            ' Row 0 always holds the registered values and row 1 the reserved ones. The click
            ' handlers tell the two rows apart by the label in column 0.
            dt.Rows.Add()
            dt.Rows(0)(0) = "お客様登録分"
            dt.Rows(0)(1) = CUS_LIST(ix).cstm_CustumName
            dt.Rows(0)(2) = CUS_LIST(ix).cstm_UpdateTS
            dt.Rows(0)(3) = ""

            dt.Rows.Add()
            dt.Rows(1)(0) = "編集済み予約分"
            dt.Rows(1)(1) = CUS_LIST(ix).cstm_reserve_CustumName
            dt.Rows(1)(2) = CUS_LIST(ix).cstm_reserve_UpdateTS
            ' A send flag of "0" is shown as waiting, and any other value as immediate
            ' registration.
            If CUS_LIST(ix).cstm_reserve_SendFlag = "0" Then
                dt.Rows(1)(3) = "待機"
            Else
                dt.Rows(1)(3) = "即時登録"
            End If

            DataGridView1.DataSource = dt
            DataGridView1.Columns(0).Width = 100
            DataGridView1.Columns(1).Width = 200
            DataGridView1.Columns(2).Width = 200
            DataGridView1.Columns(3).Width = 100

            ' Removes the blank new-entry row, so only the two filled rows can be chosen.
            DataGridView1.AllowUserToAddRows = False

            DataGridView1.Columns("カスタム登録名").DefaultCellStyle.WrapMode = DataGridViewTriState.True
        End If

    End Sub

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick

        ' A RowIndex of -1 means the header was clicked, so ReqestID is left unchanged.
        If Not e.RowIndex = -1 Then
            If DataGridView1.Item(0, e.RowIndex).Value = "お客様登録分" Then
                ReqestID = "1"
            Else
                ReqestID = "2"
            End If
        End If

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        'すでに取得ボタンを押されている場合は画面は表示されないのでここの処理はSKIP

        If (ReqestID = "" Or ReqestID = "1") Then

            'カスタムセットどこから取得が選択されていない場合
            Dim SelectedIndex As Integer = -1
            Dim SelectedValue As String = ""
            Dim ChangeReqID As String = ""

            'CellClickが処理されないので又やってみた。
            For Each Row As DataGridViewRow In DataGridView1.SelectedRows
                SelectedIndex = Row.Index
                Exit For
            Next Row
            If SelectedIndex > -1 Then
                SelectedValue = DataGridView1.Item(0, SelectedIndex).Value
                If Not SelectedValue = "" Then
                    If SelectedValue = "お客様登録分" Then
                        ChangeReqID = "1"
                    Else
                        ChangeReqID = "2"
                    End If
                    If Not ChangeReqID = ReqestID Then
                        ReqestID = ChangeReqID
                    End If
                End If
            End If

        End If

        Me.Close()

    End Sub

    ''' <summary>
    ''' Repeats the CellClick logic, since both events can fire for the same mouse click.
    ''' </summary>
    Private Sub DataGridView1_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseClick

        If Not e.RowIndex = -1 Then
            If DataGridView1.Item(0, e.RowIndex).Value = "お客様登録分" Then
                ReqestID = "1"
            Else
                ReqestID = "2"
            End If
        End If

    End Sub

End Class
