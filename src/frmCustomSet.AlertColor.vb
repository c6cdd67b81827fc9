' Highlights failing inputs on the custom-set form by turning the matching combo boxes red.
' AlertCntrl reads control names from ErrCntr, which must be filled before it is called. An
' unknown non-empty name shows a warning dialog instead.
Partial Public Class frmCustomSet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only sets red and never restores colours, so a highlighted box stays red until other code
    ''' resets it.
    ''' </summary>
    Private Sub AlertCntrl()  '表示色変更サブルーチン
        Dim Cntr As Integer
        ' Every slot of ErrCntr is visited, so each failure recorded in it is coloured.
        For Cntr = 0 To ErrCntr.Length - 1
            ' Empty slots are skipped; an unset (Nothing) string element also equals "" in Visual
            ' Basic, so it is skipped too.
            If ErrCntr(Cntr) <> "" Then
                ' Matching is by exact name string: for example, the entry "ComboBox6" turns
                ' ComboBox6 red.
                Select Case ErrCntr(Cntr)
                    Case "ComboBox6"
                        ComboBox6.BackColor = Color.Red
                    Case "ComboBox7"
                        ComboBox7.BackColor = Color.Red
                    Case "ComboBox8"
                        ComboBox8.BackColor = Color.Red
                    Case "Hyoushi_nameComboBox"
                        Hyoushi_nameComboBox.BackColor = Color.Red
                    Case "mensituComboBox"
                        mensituComboBox.BackColor = Color.Red
                    Case "ComboBox2"
                        ComboBox2.BackColor = Color.Red
                    Case "ComboBox9"
                        ComboBox9.BackColor = Color.Red
                    Case "ComboBox1"
                        ComboBox1.BackColor = Color.Red
                    Case "ComboBox15"
                        ComboBox15.BackColor = Color.Red
                    Case "ComboBox10"
                        ComboBox10.BackColor = Color.Red
                    Case "cmb_DATA_ALBUM_AL_BB_STYLE"
                        cmb_DATA_ALBUM_AL_BB_STYLE.BackColor = Color.Red
                    Case "Box_nameComboBox"
                        Box_nameComboBox.BackColor = Color.Red
                    Case "ComboBox11"
                        ComboBox11.BackColor = Color.Red
                    Case "MinibookComboBox"
                        MinibookComboBox.BackColor = Color.Red
                    Case "ComboBox12"
                        ComboBox12.BackColor = Color.Red
                    ' One dialog is shown per unrecognised entry, so two such entries give two
                    ' dialogs.
                    Case Else
                        MessageBox.Show("アルバムのオプションに不具合が有ります。" & vbCrLf & _
                                  "商品名が変わったか無くなった可能性が有りますので" & vbCrLf & _
                                  "表示されているチェックボックスをご確認下さい。" & vbCrLf & _
                                  "ご不明な点が有れば弊社営業までお問い合わせ下さい。")

                End Select
            End If
        Next Cntr
    End Sub

End Class
