' Reads a barcode typed into txtBarcode and, on Enter, checks it, drops its last digit, pads the
' rest to 12 digits and passes it to divide_code. divide_code splits that into a 7-digit bag
' number and a customer code, then fills the PCTORHK_DB table for that customer. PCLnumber keeps
' the raw text only while the input passes. Button5 takes each image number listed in lstPN2_4,
' finds the order panel with that number, restores its colors and hands its file name, path and
' source number to orderPanel_Addpanel through shared fields. Two download handlers only report
' progress and outcome to the console.
Imports System.Data.OleDb

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


#Region "【PC棚保管場所】 "

    ''' <summary>
    ''' Runs on every key release, and the fields and labels are cleared before the Enter check, so
    ''' any key wipes the previous result.
    ''' </summary>
    Private Sub txtBarcode_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBarcode.KeyUp
        PCLnumber = ""

        Dim A_FUKUROFG As Boolean = True        '正常
        Dim fl_len As Integer = 0               'バーコードの長さ
        Dim buf_code As String = ""             'バーコードをバッファに

        fl_len = 0
        A_FUKUROFG = True
        lblCode.Text = ""
        MFA_TOKRKLabel1.Text = ""


        If e.KeyCode <> Keys.Enter Then
            Exit Sub
        End If
        '------------------------------------------
        'valueに文字が格納されたとき、エンターが押されたとき
        PCLnumber = txtBarcode.Text
        buf_code = txtBarcode.Text.ToLower()
        fl_len = buf_code.Length

        'EAN 13以外は、不適切なコードと判断する。
        Try
            Double.Parse(buf_code)
        Catch
            A_FUKUROFG = False
        End Try

        If fl_len > 13 Or A_FUKUROFG = False Then
            PCLnumber = ""
            MsgBox("処理できないデータです。", MsgBoxStyle.Information, "注意")
            Exit Sub
        End If
        Dim str As String
        ' Drops the final check digit without verifying it; e.g. "4901234567894" becomes
        ' "490123456789".
        str = buf_code.Substring(0, fl_len - 1)
        '-------------------------------------
        'チェックデジット(EAN13の場合)は、ここでは無視して分解する。

        Dim kk As Long
        ' Double.Parse also accepts forms such as decimal points that Long.TryParse rejects, so
        ' this second check guards the integer conversion.
        If Not Long.TryParse(str, kk) Then
            PCLnumber = ""
            MsgBox("処理できないデータです。", MsgBoxStyle.Information, "注意")
            Exit Sub
        End If
        ' Left-pads to 12 digits so the split always yields 5 + 7 digits; e.g. "1234567" becomes
        ' "000001234567".
        str = Format(kk, "000000000000")
        '---------------------
        divide_code(str)
    End Sub


    ''' <summary>
    ''' Expects 12 digits: the last seven become the bag number and the leading five the customer
    ''' code, each kept as text and as an integer in shared fields.
    ''' </summary>
    Private Sub divide_code(ByVal codedata As String)
        Dim fl_cdata As String

        fukuro_no = ""
        fukuro_no_int = 0
        tokui_code = ""
        tokui_code_int = 0
        fl_cdata = codedata

        'はじめに、ふくろNoだけ、取出し
        fukuro_no = fl_cdata.Substring(fl_cdata.Length - 7, 7)
        fukuro_no_int = Integer.Parse(fukuro_no)

        '残りから、上位５桁だけとり、得意先コードに
        tokui_code = fl_cdata.Substring(0, fl_cdata.Length - 7)
        ' Parsing and converting back strips leading zeros, so "00049" becomes "49" and "00000"
        ' becomes "0" before it is shown and used as the query key.
        tokui_code_int = Integer.Parse(tokui_code)
        tokui_code = tokui_code_int.ToString()


        lblCode.Text = tokui_code
        '---------------------------------------
        Try
            ' On failure the label and PCLnumber are cleared, so no earlier customer stays
            ' selected.
            Me.PCTORHK_DBTableAdapter.FillByCcode(Me.FENVINIX_MASTERDataSet.PCTORHK_DB, CDec(tokui_code))
        Catch ex As System.Exception
            MsgBox("データベースの取得に失敗しました。", MsgBoxStyle.Information, "注意")
            MFA_TOKRKLabel1.Text = ""
            PCLnumber = ""
            Exit Sub
        End Try
        '-------------------------

    End Sub

#End Region

#Region "■画像取込　"

    Private Sub downloadClient_DownloadProgressChanged(ByVal sender As Object, _
        ByVal e As System.Net.DownloadProgressChangedEventArgs)
        Console.WriteLine("{0}% ({1}byte 中 {2}byte) " + _
            "ダウンロードが終了しました。", _
        e.ProgressPercentage, e.TotalBytesToReceive, e.BytesReceived)
    End Sub

    ''' <summary>
    ''' Checks cancellation first, then an error, and only then reports success.
    ''' </summary>
    Private Sub downloadClient_DownloadFileCompleted(ByVal sender As Object, _
        ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
        If e.Cancelled Then
            Console.WriteLine("キャンセルされました。")
        ElseIf e.Error IsNot Nothing Then
            Console.WriteLine("エラー:{0}", e.Error.Message)
        Else
            Console.WriteLine("ダウンロードが完了しました。")
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim k As Integer
        Dim st As String

        Dim a As Integer
        Dim xxx As Integer
        Try


            ' Needs registered images in lstPN2_2 and at least one order panel; with no panels,
            ' Exit Try jumps straight to resetting add_order.
            If lstPN2_2.Items.Count > 0 Then
                If orderPanel.Length = 0 Then
                    Exit Try
                Else
                    AddSousePno = 0
                    If lstPN2_4.Items.Count <> 0 Then
                        Cursor.Current = Cursors.WaitCursor
                        Dim selNames(lstPN2_4.Items.Count - 1) As Object
                        ' Items are copied before Clear, so the loop still has every selected
                        ' number after the list is emptied.
                        lstPN2_4.Items.CopyTo(selNames, 0)
                        lstPN2_4.Items.Clear()
                        For i As Integer = 0 To selNames.Length - 1

                            uFname = ""
                            uFpath = ""
                            xxx = 0
                            a = 0
                            ' Each item is read as an integer and compared with panel names read
                            ' as numbers; only the first matching panel is used.
                            xxx = Integer.Parse(CStr(selNames(i)))
                            For k = 0 To orderPanel.Length - 1
                                st = orderPanel(k).Name

                                If CDbl(st) = xxx Then
                                    orderPanel(k).Panel1.BackColor = Color.White
                                    orderPanel(k).Label1.ForeColor = Color.Black
                                    orderPanel(k).Label2.ForeColor = Color.Black
                                    orderPanel(k).Label14.ForeColor = Color.Black
                                    orderPanel(k).Label16.ForeColor = Color.Black
                                    orderPanel(k).Label12.ForeColor = Color.Black
                                    orderPanel(k).Label15.ForeColor = Color.Black
                                    orderPanel(k).BackColor = Color.FromArgb(236, 233, 216)
                                    orderPanel(k).RasterImageViewer1.BackColor = Color.Silver

                                    uFname = orderPanel(k).Label15.Text
                                    uFpath = orderPanel(k).purint_list.tar_Fpath
                                    add_order = True
                                    AddSousePno = CInt(orderPanel(k).Label17.Text)

                                    ' The shared fields set above hold this panel's values during
                                    ' this call, which receives the panel index as text.
                                    orderPanel_Addpanel(CStr(k))

                                    Exit For

                                End If
                            Next
                        Next
                        Cursor.Current = Cursors.Default

                    Else
                        ' Exit Sub here skips the add_order reset below.
                        MessageBox.Show("画像を選んで下さい")
                        Exit Sub
                    End If
                End If

            Else
                MessageBox.Show("画像が登録されていません。")
            End If


        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show("処理に失敗しました。" & ex.Message)
        End Try
        ' Runs after both normal completion and a caught exception, so add_order stays True only
        ' during the loop.
        add_order = False
    End Sub
#End Region

End Class
