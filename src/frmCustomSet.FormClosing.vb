' Controls whether the custom album-set form may close and saves its data on the way out.
' Form-level flags pick the path. WorkNow or SaveXMLFile set to True skips saving. DL_XML_NEW_CSTM
' True calls SaveXML directly. Otherwise the ErrCntr entries are checked, the current entry is
' stored and a test XML is built and checked, which sets EditXML. If add_custumcnt is zero or
' more, an EditXML of True makes the user confirm leaving before frmCustum_OLD is closed. Editing
' TextBox13 clears DL_XML_NEW_CSTM, so the next close takes the checking path.
Imports Dart.Ftp
Partial Public Class frmCustomSet
    Inherits System.Windows.Forms.Form

    Private Sub frmCustomSet_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' Setting Cancel does not stop this handler by itself, so it returns here while the
        ' name equals this fixed text.
        If TextBox1.Text = "新規登録" Then
            MessageBox.Show("商品名を入力して下さい。")
            TextBox1.Focus()
            e.Cancel = True
            Exit Sub
        End If

        ' When WorkNow is True, nothing below runs and the form closes without saving or
        ' prompting.
        If WorkNow = False Then

            If SaveXMLFile = False Then
                ' XMLファイルの保存
                If DL_XML_NEW_CSTM = False Then
                    Dim cntr As Integer
                    Dim EE As Boolean
                    EE = False
                    ' Any non-empty entry of ErrCntr blocks saving. A Nothing entry counts as
                    ' empty in VB string comparison.
                    For cntr = 0 To ErrCntr.Length - 1
                        If ErrCntr(cntr) <> "" Then
                            EE = True
                        End If
                    Next
                    'カスタムオブジェクトの保存
                    If EE = False Then

                        ' SelectedIndex is -1 when no list item is selected, and that value is
                        ' passed on unchanged.
                        SaveCustomArray(ListBox1.SelectedIndex, TextBox1.Text)
                        '一時XMLファイルデータの作成
                        MakeTestXML()
                        'XMLファイルデータのチェック
                        If CheckXML() = False Then
                            EditXML = True
                        Else
                            EditXML = False
                        End If


                    End If

                    ' When add_custumcnt is -1 or less, no prompt appears and frmCustum_OLD is
                    ' left as it is.
                    If add_custumcnt > -1 Then
                        ' Any exception in this block is caught and ignored, so the form still
                        ' closes.
                        Try
                            If EditXML = True Then

                                '編集中断の場合
                                Dim d As DialogResult = MessageBox.Show("アルバムセットはまだ保存されていません。" & vbNewLine & _
                                                                        "このまま終了しますか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                                '(1)「いいえ」が選択された時
                                If d = Windows.Forms.DialogResult.No Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                                '(2)「はい」が選択された時
                                If d = Windows.Forms.DialogResult.Yes Then
                                    ' Answering Yes closes frmCustum_OLD only while it is visible,
                                    ' and then the form closes.
                                    If frmCustum_OLD.Visible = True Then
                                        frmCustum_OLD.Close()
                                    End If
                                    Exit Sub
                                End If
                            Else
                                If frmCustum_OLD.Visible = True Then
                                    frmCustum_OLD.Close()
                                End If
                                Exit Sub
                            End If

                        Catch ex As Exception

                        End Try
                    End If
                Else
                    ' This path saves at once, with no ErrCntr check, no XML check and no
                    ' confirmation.
                    SaveXML()

                End If
            End If
        End If

    End Sub


    ''' <summary>
    ''' Holds one custom album set as plain strings: the set name plus one field per album
    ''' attribute. The album options use twelve numbered fields, 0 to 11.
    ''' </summary>
    Public Class CustumClass_New

        Public cutum_abmName As String

        Public cutum_ALBUM_AL_ALBUM_ALBM_NM As String
        Public cutum_ALBUM_AL_SIZE_SZ_NM As String
        Public cutum_ALBUM_AL_PAGE_PG_NM As String
        Public cutum_ALBUM_AL_IN_UVMEN_LMNT_NM As String
        Public cutum_ALBUM_AL_IN_MEN_TXTR_NM As String
        Public cutum_ALBUM_AL_BASE_COL_BS_COL As String
        Public cutum_ALBUM_AL_HYOU_CVR_NM As String
        Public cutum_ALBUM_AL_BOX_BOX_NM As String
        Public cutum_ALBUM_AL_BOX_QUANTITY As String
        Public cutum_ALBUM_AL_BOX_COL_BOX_OPTION As String
        Public cutum_ALBUM_AL_MINI_MNBK_NM As String
        Public cutum_ALBUM_AL_MINI_QUANTITY As String
        Public cutum_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM As String
        Public cutum_ALBUM_AL_HYOU_COL_CLR_NM As String
        Public cutum_ALBUM_AL_HYOU_TEMP_TMP_NM As String
        Public cutum_ALBUM_AL_HYOU_SECOL_BK_CLR_NM As String
        Public cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_0 As String
        Public cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_1 As String
        Public cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_2 As String
        Public cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_3 As String
        Public cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_4 As String
        Public cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_5 As String
        Public cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_6 As String
        Public cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_7 As String
        Public cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_8 As String
        Public cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_9 As String
        Public cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_10 As String
        Public cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_11 As String
        Public cutum_ALBUM_AL_BB_STYLE_STYLE_NM As String

    End Class

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged

    End Sub

    Private Sub TextBox13_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox13.TextChanged
        ' Clearing this flag sends the next form close through the checking path instead of
        ' straight to SaveXML.
        DL_XML_NEW_CSTM = False
    End Sub

    ''' <summary>
    ''' Pairs a name with a code, both stored as strings.
    ''' </summary>
    Public Structure Told_CheckItm
        Public t_name As String
        Public t_code As String
    End Structure
End Class
