' Copies the form's current album selections into the in-memory preset array, deletes a preset by
' rewriting the custom XML file, and restores that file from its backup. All three routines share
' the c_order_New array, the custum_xml and custum_xml_backup paths, and the form's ListBox1,
' whose items are the preset names. Deletion first removes the name from ListBox1. It then
' serializes every remaining c_order_New entry as a CustumClass_New array, refreshes the backup
' copy, and asks frmMain to reload through resd_custumsetting_New. WorkNow is raised while the
' deletion runs and is lowered on every path that leaves it.
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Reflection

Partial Public Class frmCustomSet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the same control values into every element of c_order_New, so after the call all
    ''' presets carry identical album settings. Fields whose control is hidden keep the value the
    ''' element already had.
    ''' </summary>
    Private Sub SaveAllCustomArray()
        Dim i As Integer = 0
        Dim j As Integer
        ' An empty array exits here, before the loop runs.
        If c_order_New.Length <= 0 Then Exit Sub
        Try

            For i = 0 To c_order_New.Length - 1

                'AL台紙フォーム
                c_order_New(i).c_ALBUM_AL_ALBUM_ALBM_NM = ComboBox6.Text 'アルバム名
                c_order_New(i).c_ALBUM_AL_SIZE_SZ_NM = ComboBox7.Text 'サイズ
                c_order_New(i).c_ALBUM_AL_PAGE_PG_NM = ComboBox8.Text 'ページ

                c_order_New(i).c_ALBUM_AL_HYOU_CVR_NM = Hyoushi_nameComboBox.Text
                ' Each Visible check leaves the stored value alone when its control is hidden,
                ' rather than overwriting it with stale text.
                If mensituComboBox.Visible = True Then
                    c_order_New(i).c_ALBUM_AL_IN_MEN_TXTR_NM = mensituComboBox.Text
                End If

                If ComboBox2.Visible = True Then
                    c_order_New(i).c_ALBUM_AL_BASE_COL_BS_COL = ComboBox2.Text
                End If

                If ComboBox9.Visible = True Then
                    c_order_New(i).c_ALBUM_AL_IN_UVMEN_LMNT_NM = ComboBox9.Text
                End If


                ' k is declared but never read; n counts only the visible option checkboxes and
                ' picks the numbered option field to fill.
                Dim k As Integer = 0
                Dim n As Integer = 0
                ' Option slots are packed by visibility. For example, if optCheck(0) is hidden and
                ' optCheck(1) and optCheck(2) are visible, optCheck(1) fills slot 0 and
                ' optCheck(2) fills slot 1. Slots beyond the number of visible checkboxes are not
                ' touched.
                For j = 0 To 11

                    If optCheck(j).Visible = True Then
                        Select Case n
                            Case 0
                                ' A visible but unchecked box clears its slot to an empty string,
                                ' so a previously saved option is dropped.
                                If optCheck(j).Checked = True Then
                                    c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_0 = optCheck(j).Text
                                Else
                                    c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_0 = ""
                                End If
                            Case 1
                                If optCheck(j).Checked = True Then
                                    c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_1 = optCheck(j).Text
                                Else
                                    c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_1 = ""
                                End If
                            Case 2
                                If optCheck(j).Checked = True Then
                                    c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_2 = optCheck(j).Text
                                Else
                                    c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_2 = ""
                                End If
                            Case 3
                                If optCheck(j).Checked = True Then
                                    c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_3 = optCheck(j).Text
                                Else
                                    c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_3 = ""
                                End If
                            Case 4
                                If optCheck(j).Checked = True Then
                                    c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_4 = optCheck(j).Text
                                Else
                                    c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_4 = ""
                                End If
                            Case 5
                                If optCheck(j).Checked = True Then
                                    c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_5 = optCheck(j).Text
                                Else
                                    c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_5 = ""
                                End If
                            Case 6
                                If optCheck(j).Checked = True Then
                                    c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_6 = optCheck(j).Text
                                Else
                                    c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_6 = ""
                                End If
                            Case 7
                                If optCheck(j).Checked = True Then
                                    c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_7 = optCheck(j).Text
                                Else
                                    c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_7 = ""
                                End If
                            Case 8
                                If optCheck(j).Checked = True Then
                                    c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_8 = optCheck(j).Text
                                Else
                                    c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_8 = ""
                                End If
                            Case 9
                                If optCheck(j).Checked = True Then
                                    c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_9 = optCheck(j).Text
                                Else
                                    c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_9 = ""
                                End If
                            Case 10
                                If optCheck(j).Checked = True Then
                                    c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_10 = optCheck(j).Text
                                Else
                                    c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_10 = ""
                                End If
                            Case 11
                                If optCheck(j).Checked = True Then
                                    c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_11 = optCheck(j).Text
                                Else
                                    c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_11 = ""
                                End If
                        End Select
                        n = n + 1
                    End If

                Next

                'option1
                If grpOption1.Visible = True Then
                    c_order_New(i).c_ALBUM_AL_HYOU_COL_CLR_NM = ComboBox15.Text
                End If
                'option2
                If grpOption2.Visible = True Then
                    c_order_New(i).c_ALBUM_AL_HYOU_TEMP_TMP_NM = ComboBox1.Text
                End If
                'option3
                If grpOption3.Visible = True Then
                    c_order_New(i).c_ALBUM_AL_HYOU_SECOL_BK_CLR_NM = ComboBox10.Text
                End If
                'ハッセイ
                If cmb_DATA_ALBUM_AL_BB_STYLE.Visible = True Then
                    c_order_New(i).c_ALBUM_AL_BB_STYLE_STYLE_NM = cmb_DATA_ALBUM_AL_BB_STYLE.Text
                End If

                'BOX
                c_order_New(i).c_ALBUM_AL_BOX_BOX_NM = Box_nameComboBox.Text
                If ComboBox11.Visible = True Then
                    c_order_New(i).c_ALBUM_AL_BOX_COL_BOX_OPTION = ComboBox11.Text
                End If

                'box数量
                If cmbBoxQuantity.Visible = True Then
                    c_order_New(i).c_ALBUM_AL_BOX_BOX_QUANTITY = cmbBoxQuantity.Text
                End If


                'mini
                c_order_New(i).c_ALBUM_AL_MINI_MNBK_NM = MinibookComboBox.Text
                If ComboBox12.Visible = True Then
                    c_order_New(i).c_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM = ComboBox12.Text
                End If


                'TMini数量
                If cmbMiniQuantity.Visible = True Then
                    c_order_New(i).c_ALBUM_AL_MINI_MNBK_QUANTITY = cmbMiniQuantity.Text
                End If


            Next
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Deletes the preset named by the ListBox1 selection and persists the change. The file is
    ''' rewritten when presets remain and deleted when none do.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Dim TextBoxStr As String = ""


        ' With nothing selected, the user sees a prompt and no state is changed.
        If ListBox1.SelectedIndex = -1 Then
            MessageBox.Show("削除する項目を選択してください。")
            Exit Sub
        End If

        WorkNow = True
        ' The name is read before RemoveAt, because SelectedItem is no longer valid once the item
        ' is gone.
        TextBoxStr = ListBox1.SelectedItem.ToString
        ListBox1.Items.RemoveAt(ListBox1.SelectedIndex)
        ListBox1.Refresh()
        TextBox1.Text = ""
        ' The remaining list count decides whether the file is rewritten or deleted. The array
        ' written to the file is sized by the presets that pass the filter below.
        add_custumcnt = ListBox1.Items.Count

        Dim i As Integer
        Dim len As Integer = c_order_New.Length
        ' At least one name remains in the list, so the file is regenerated from c_order_New
        ' instead of being deleted.
        If add_custumcnt <> 0 Then

            ' custum_xml_path is computed from the executable's folder and passed to
            ' chackRightChar, but the file path itself is built from DName.
            custum_xml_path = Path.GetDirectoryName(Assembly.GetExecutingAssembly.Location)
            chackRightChar(custum_xml_path)
            custum_xml = DName + "db\" + "new_custom.xml"

            Dim xo As New XmlSerializer(GetType(CustumClass_New()))
            ' FileMode.Create truncates any existing file before serialization starts, so a
            ' failure partway leaves a damaged file; the Catch block handles that by copying the
            ' backup back.
            Dim fs As New FileStream(custum_xml, FileMode.Create)
            Try
                ' Sized for every entry in c_order_New, then shrunk once the kept count is known.
                Dim tomii(len - 1) As CustumClass_New
                Dim j As Integer = 0
                'フォームごとのデータをメモリに格納（カスタム設定なので）
                For i = 0 To c_order_New.Length - 1
                    ' Every entry whose name matches the deleted text is dropped, not only one,
                    ' and unnamed entries are dropped as well. For example, with names A, B, ""
                    ' and B deleted, only A is kept and j ends at 1.
                    If c_order_New(i).c_abmName <> TextBoxStr AndAlso c_order_New(i).c_abmName <> "" Then

                        tomii(j) = New CustumClass_New
                        tomii(j).cutum_abmName = c_order_New(i).c_abmName

                        tomii(j).cutum_ALBUM_AL_ALBUM_ALBM_NM = c_order_New(i).c_ALBUM_AL_ALBUM_ALBM_NM
                        tomii(j).cutum_ALBUM_AL_SIZE_SZ_NM = c_order_New(i).c_ALBUM_AL_SIZE_SZ_NM
                        tomii(j).cutum_ALBUM_AL_PAGE_PG_NM = c_order_New(i).c_ALBUM_AL_PAGE_PG_NM
                        tomii(j).cutum_ALBUM_AL_IN_UVMEN_LMNT_NM = c_order_New(i).c_ALBUM_AL_IN_UVMEN_LMNT_NM
                        tomii(j).cutum_ALBUM_AL_IN_MEN_TXTR_NM = c_order_New(i).c_ALBUM_AL_IN_MEN_TXTR_NM
                        tomii(j).cutum_ALBUM_AL_BASE_COL_BS_COL = c_order_New(i).c_ALBUM_AL_BASE_COL_BS_COL
                        tomii(j).cutum_ALBUM_AL_HYOU_CVR_NM = c_order_New(i).c_ALBUM_AL_HYOU_CVR_NM
                        tomii(j).cutum_ALBUM_AL_BOX_BOX_NM = c_order_New(i).c_ALBUM_AL_BOX_BOX_NM
                        tomii(j).cutum_ALBUM_AL_BOX_COL_BOX_OPTION = c_order_New(i).c_ALBUM_AL_BOX_COL_BOX_OPTION
                        tomii(j).cutum_ALBUM_AL_BOX_QUANTITY = c_order_New(i).c_ALBUM_AL_BOX_BOX_QUANTITY
                        tomii(j).cutum_ALBUM_AL_MINI_MNBK_NM = c_order_New(i).c_ALBUM_AL_MINI_MNBK_NM
                        tomii(j).cutum_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM = c_order_New(i).c_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM
                        tomii(j).cutum_ALBUM_AL_MINI_QUANTITY = c_order_New(i).c_ALBUM_AL_MINI_MNBK_QUANTITY

                        tomii(j).cutum_ALBUM_AL_HYOU_COL_CLR_NM = c_order_New(i).c_ALBUM_AL_HYOU_COL_CLR_NM
                        tomii(j).cutum_ALBUM_AL_HYOU_TEMP_TMP_NM = c_order_New(i).c_ALBUM_AL_HYOU_TEMP_TMP_NM
                        tomii(j).cutum_ALBUM_AL_HYOU_SECOL_BK_CLR_NM = c_order_New(i).c_ALBUM_AL_HYOU_SECOL_BK_CLR_NM
                        tomii(j).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_0 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_0
                        tomii(j).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_1 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_1
                        tomii(j).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_2 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_2
                        tomii(j).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_3 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_3
                        tomii(j).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_4 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_4
                        tomii(j).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_5 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_5
                        tomii(j).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_6 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_6
                        tomii(j).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_7 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_7
                        tomii(j).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_8 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_8
                        tomii(j).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_9 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_9
                        tomii(j).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_10 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_10
                        tomii(j).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_11 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_11

                        tomii(j).cutum_ALBUM_AL_BB_STYLE_STYLE_NM = c_order_New(i).c_ALBUM_AL_BB_STYLE_STYLE_NM

                        j = j + 1

                    End If

                Next i

                ' Trims the array to the j entries actually filled, so no Nothing elements are
                ' serialized. When j is 0, ReDim to -1 gives a zero-length array.
                ReDim Preserve tomii(j - 1)
                ' Serializes into the same XML root type that Button4_Click deserializes.
                xo.Serialize(fs, tomii)
                ' The stream is closed before File.Copy, because the copy would otherwise hit a
                ' file still held open for writing.
                fs.Close()
                fs.Dispose()

                ' Overwrites the backup with the file just written, so a later restore returns
                ' this post-deletion state.
                File.Copy(custum_xml, custum_xml_backup, True)
                EditXML = False
                SaveXMLFile = True
                ' Called only after a successful write and backup copy.
                MAKECheckXML_MOTO()

            Catch ex As Exception
                ' Closes the stream so that the backup can be copied over the partly written file.
                fs.Close()
                fs.Dispose()
                If File.Exists(custum_xml_backup) = True Then
                    MessageBox.Show("カスタム設定の書き込みに失敗しました。起動時のバックアップファイルを読み込みます。")
                    File.Copy(custum_xml_backup, custum_xml, True)
                End If
                WorkNow = False
                ' Me.Close does not return from the method, so the reload block below still runs
                ' after this path.
                Me.Close()
            End Try
        Else
            ' The else path deletes whatever path custum_xml already holds, because the path is
            ' not rebuilt on this branch.
            File.Delete(custum_xml)
        End If

        Try
            ' frmMain re-reads the presets from disk after the file has been rewritten or deleted.
            My.Forms.frmMain.resd_custumsetting_New()
            ' Selects the first remaining name. When the list is empty this throws, and the
            ' exception is absorbed by the empty Catch.
            ListBox1.SelectedIndex = 0
            TextBox1.Text = ListBox1.SelectedItems(0)
            Exit Sub
        Catch ex As Exception

        Finally
            ' Finally also runs on the Exit Sub above, so WorkNow is cleared on both the success
            ' path and the failure path.
            WorkNow = False
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the custom XML file with its backup, has frmMain reload it, and rebuilds ListBox1
    ''' from the restored file. Nothing is changed when no backup exists.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        If File.Exists(custum_xml_backup) = True Then
            ' The file is copied before frmMain reloads so that frmMain reads the restored
            ' content.
            File.Copy(custum_xml_backup, custum_xml, True)
            My.Forms.frmMain.resd_custumsetting_New()
            ListBox1.Items.Clear()

            If File.Exists(custum_xml) Then
                Dim xs As New XmlSerializer(GetType(CustumClass_New()))
                Dim fs As New FileStream(custum_xml, FileMode.Open)
                ' Deserializes into the same CustumClass_New array type that Button2_Click writes,
                ' so both routines must keep that type in step.
                Dim custumArray() As CustumClass_New = CType(xs.Deserialize(fs), CustumClass_New())

                Dim i As Integer = 0
                Dim cc As CustumClass_New
                For Each cc In custumArray

                    ' A preset with an empty name is listed as "errName", so the list keeps one
                    ' line per stored preset.
                    If cc.cutum_abmName <> "" Then
                        ListBox1.Items.Add(cc.cutum_abmName)
                    Else
                        ListBox1.Items.Add("errName")
                    End If

                    ' i is counted but never read.
                    i = i + 1

                Next
                ' The stream is closed here, after the loop. An exception from Deserialize would
                ' leave the file open, because this block has no Try.
                fs.Close()
                fs.Dispose()
                MAKECheckXML_MOTO()
            End If

            ' The index comes from the length of c_order_New, not from ListBox1.Items.Count. For
            ' example, with 4 presets it selects item 3, and it throws when c_order_New is longer
            ' than the rebuilt list. Assigning ListBox1.Text selects the item whose text matches.
            ListBox1.Text = ListBox1.Items(c_order_New.Length - 1)
            TextBox1.Text = ListBox1.Text
        Else
            ' Without a backup the current file and list are left as they are.
            MessageBox.Show("バックアップファイルが有りません。")
            Exit Sub
        End If

    End Sub
End Class
