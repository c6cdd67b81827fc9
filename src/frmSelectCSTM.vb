''' <summary>
''' Shown by frmEditCustum when one customer code has several custom sets registered (CUS_LIST).
''' Every set is one row; a set with an edited reservation has a second row for it. 決定 sets
''' TarCSTM_MacAdress to the set's MAC address, ReqestID to "1" (the customer's set) or "2" (the
''' reservation) and CSTN_STRUCTURE_NO to its index. キャンセル leaves TarCSTM_MacAdress empty, and
''' the caller then fetches nothing.
''' </summary>
Public Class frmSelectCSTM

    Private Sub frmSelectCSTM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TarCSTM_MacAdress = ""

        Dim dt As New DataTable
        dt.Columns.Add(New DataColumn("状態"))
        dt.Columns.Add(New DataColumn("MACアドレス"))
        dt.Columns.Add(New DataColumn("カスタム登録名"))
        dt.Columns.Add(New DataColumn("更新日付"))
        dt.Columns.Add(New DataColumn("送信フラグ"))
        dt.Columns.Add(New DataColumn("ix"))
        dt.Columns.Add(New DataColumn("req"))

        Try
            Dim i As Integer
            For i = 0 To CUS_LIST.Length - 1
                ' CUS_LIST is sized one past the records, so empty entries are skipped.
                If CUS_LIST(i).cstm_MacAdress <> "" Then
                    dt.Rows.Add("お客様登録分", CUS_LIST(i).cstm_MacAdress, CUS_LIST(i).cstm_CustumName, _
                                CUS_LIST(i).cstm_UpdateTS.ToString, "", i.ToString, "1")
                    If CUS_LIST(i).cstm_reserve_CustumName <> "" Then
                        Dim flg As String
                        If CUS_LIST(i).cstm_reserve_SendFlag = "0" Then
                            flg = "待機"
                        Else
                            flg = "即時登録"
                        End If
                        dt.Rows.Add("編集済み予約分", CUS_LIST(i).cstm_MacAdress, CUS_LIST(i).cstm_reserve_CustumName, _
                                    CUS_LIST(i).cstm_reserve_UpdateTS.ToString, flg, i.ToString, "2")
                    End If
                End If
            Next
        Catch ex As Exception
        End Try

        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        DataGridView1.DataSource = dt
        DataGridView1.Columns("ix").Visible = False
        DataGridView1.Columns("req").Visible = False
        DataGridView1.Columns(0).Width = 100
        DataGridView1.Columns(1).Width = 120
        DataGridView1.Columns(2).Width = 200
        DataGridView1.Columns(3).Width = 130
        DataGridView1.Columns(4).Width = 80
        DataGridView1.Columns("カスタム登録名").DefaultCellStyle.WrapMode = DataGridViewTriState.True
    End Sub

    '決定
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim row As DataGridViewRow = Nothing
        If DataGridView1.SelectedRows.Count > 0 Then
            row = DataGridView1.SelectedRows(0)
        ElseIf DataGridView1.CurrentRow IsNot Nothing Then
            row = DataGridView1.CurrentRow
        End If
        If row Is Nothing Then
            MessageBox.Show("カスタムセットを選んで下さい。")
            Exit Sub
        End If

        Dim ix As Integer = Integer.Parse(CStr(row.Cells("ix").Value))
        TarCSTM_MacAdress = CUS_LIST(ix).cstm_MacAdress
        ReqestID = CStr(row.Cells("req").Value)
        CSTN_STRUCTURE_NO = ix.ToString
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    'キャンセル
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        TarCSTM_MacAdress = ""
        Me.Close()
    End Sub

End Class
