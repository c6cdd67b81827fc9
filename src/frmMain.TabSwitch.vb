' Resets the order form each time a tab of TabControl1 is clicked and prepares the clicked tab's
' order category, chosen by the tab's literal caption. Any pending photo-run registration is
' cancelled with a notice and its folder deleted. Each category branch then clears all the shared
' order list boxes, detaches and disposes the dynamically created orderPanel controls, and re-adds
' its own drag-and-drop hint. The album branch goes further: it refills the size, page, base-color
' and quantity controls from ALBUM_DBDataSet tables, with each query built from the combo-box text
' left by the one before. It then restores an earlier album choice either from the G_ALBUM_
' globals or from the matching c_order_New entry, logging album lookup errors to lstInfo and
' silently skipping panel cleanup errors.
Imports System.Data.OleDb
Imports System.IO
Imports Leadtools
Imports Leadtools.Codecs
Imports System.Drawing.Text
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports DALNOLOR.Global_Module
Imports System.Web
Imports ICSharpCode
Imports System.Security.AccessControl
Imports System.Globalization

Partial Public Class frmMain

    ''' <summary>
    ''' Handles Click, not a selection change, so it runs on a mouse click on the tab strip,
    ''' including a click on the tab already shown, and every run wipes that tab's lists and order
    ''' panels. The branch is picked by comparing the caption with fixed strings, so a tab whose
    ''' Text matches none of them only gets the photo-run reset at the top.
    ''' </summary>
    Private Sub TabControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.Click

        ' The clicked caption drives the branch choice through tar_App and is also copied to
        ' gORDER_TYPE before anything else runs.
        tar_App = TabControl1.SelectedTab.Text
        gORDER_TYPE = tar_App

        ' Any one of the three photo-run flags counts as a registration made under the previous
        ' category. It is discarded: the flags and PR_Move/PR_Photo are cleared, both buttons go
        ' back to their default caption and color, and the folder named by PR_SOUCE is removed.
        If sendPhotoRun = True Or MakePhotoRunData_Orignal = True Or MakePhotoRunData = True Then
            MessageBox.Show("ご注文商品のカテゴリーが変わった為フォトランの登録を初期化します。" _
                      & vbCrLf & "新しいカテゴリーでフォトランをご発注頂くには再度登録からお願いいたします。")
            sendPhotoRun = False
            MakePhotoRunData = False
            MakePhotoRunData_Orignal = False
            PR_Move = ""
            PR_Photo = ""
            Button7.Visible = False
            Button7.Text = "フォトランのお申し込み"
            Button8.Text = "フォトランのお申し込み"
            Button7.ForeColor = SystemColors.ControlText
            Button8.ForeColor = SystemColors.ControlText

            ' Directory.Exists is false for an empty or already removed path, so DeleteDirectory
            ' is only reached for a real folder. PR_SOUCE is then blanked so a later reset does
            ' not look for it again.
            If Directory.Exists(PR_SOUCE) Then
                DeleteDirectory(PR_SOUCE)
            End If
            PR_SOUCE = ""

        Else
            ' With no photo run pending, Button7 is still hidden and both colors reset, but the
            ' button captions are left unchanged.
            Button7.Visible = False
            Button7.ForeColor = SystemColors.ControlText
            Button8.ForeColor = SystemColors.ControlText

        End If

        '/////初期化
        If tar_App = "プリント" Then
            ' Every category branch repeats this same clearing of all order list boxes, not only
            ' its own, so nothing dropped under another tab survives the switch.
            ' ToolStripMenuItem9 is disabled in every branch except the album branch.
            ToolStripMenuItem9.Enabled = False
            gTarDir = ""
            lst_Sclool.Items.Clear()
            lstPN2_2.Items.Clear()
            lstPN2_6.Items.Clear()
            lstPN2_4.Items.Clear()
            lstEtcMain.Items.Clear()
            lstPrntMain.Items.Clear()
            lstpic.Items.Clear()
            lst_Sclool.Items.Clear()
            ListBox1.Items.Clear()
            ListBox2.Items.Clear()
            ' Each order panel is removed from both body panels and then disposed. Controls.Remove
            ' does nothing for a control the panel does not hold, so both calls can run for every
            ' panel. If orderPanel was never assigned, reading Length throws and the empty Catch
            ' lets the reset continue.
            Try
                If orderPanel.Length > 0 Then
                    ctrCnt = orderPanel.Length
                    If ctrCnt = 0 Then
                    Else
                        Dim i As Integer = 0
                        For i = 0 To ctrCnt - 1

                            pnlPrntBody.Controls.Remove(orderPanel(i))
                            pnlSchool_Body.Controls.Remove(orderPanel(i))
                            orderPanel(i).Dispose()
                            orderPanel(i) = Nothing
                        Next

                    End If
                End If

            Catch ex As Exception

            End Try

            ' ctrCnt serves as the loop bound above, so it is zeroed only after the loop. UpanelY
            ' is reset alongside it and tabChange is raised.
            UpanelY = 0
            ctrCnt = 0
            tabChange = True

            ' The list was cleared just above, so this test always passes and the drop hint
            ' becomes the list's only item.
            If lstPrntMain.Items.Count = 0 Then
                lstPrntMain.Visible = True
                lstPrntMain.Items.Add("ご注文いただくファイルを、ここにドラッグ＆ドロップしてください")

            End If
            tabChange = True
        ElseIf tar_App = "リサイズ" Then

            ' Only the resize branch sets non_thumb_risaize, and no branch in this handler clears
            ' it.
            non_thumb_risaize = True

            gTarDir = ""
            lst_Sclool.Items.Clear()
            lstPN2_2.Items.Clear()
            lstPN2_6.Items.Clear()
            lstPN2_4.Items.Clear()
            lstEtcMain.Items.Clear()
            lstPrntMain.Items.Clear()
            lstpic.Items.Clear()
            lst_Sclool.Items.Clear()
            ListBox1.Items.Clear()
            ListBox2.Items.Clear()
            ToolStripMenuItem9.Enabled = False
            Try
                If orderPanel.Length > 0 Then
                    ctrCnt = orderPanel.Length
                    If ctrCnt = 0 Then
                    Else
                        Dim i As Integer = 0
                        For i = 0 To ctrCnt - 1

                            pnlPrntBody.Controls.Remove(orderPanel(i))
                            pnlSchool_Body.Controls.Remove(orderPanel(i))
                            orderPanel(i).Dispose()
                            orderPanel(i) = Nothing
                        Next

                    End If
                End If

            Catch ex As Exception

            End Try

            UpanelY = 0
            ctrCnt = 0
            tabChange = True

            ' The resize tab uses lstpic for its hint and asks for a folder rather than for files.
            If lstpic.Items.Count = 0 Then
                lstpic.Items.Add("ご注文いただくフォルダを、ここにドラッグ＆ドロップしてください")
            End If


        ElseIf tar_App = "スクール" Then

            ToolStripMenuItem9.Enabled = False
            gTarDir = ""
            lst_Sclool.Items.Clear()
            lstPN2_2.Items.Clear()
            lstPN2_6.Items.Clear()
            lstPN2_4.Items.Clear()
            lstEtcMain.Items.Clear()
            lstPrntMain.Items.Clear()
            lstpic.Items.Clear()
            lst_Sclool.Items.Clear()
            ListBox1.Items.Clear()
            ListBox2.Items.Clear()

            Try
                If orderPanel.Length > 0 Then
                    ctrCnt = orderPanel.Length
                    If ctrCnt = 0 Then
                    Else
                        Dim i As Integer = 0
                        For i = 0 To ctrCnt - 1

                            pnlPrntBody.Controls.Remove(orderPanel(i))
                            pnlSchool_Body.Controls.Remove(orderPanel(i))
                            orderPanel(i).Dispose()
                            orderPanel(i) = Nothing
                        Next

                    End If
                End If

            Catch ex As Exception

            End Try

            UpanelY = 0
            ctrCnt = 0
            tabChange = True

            ' Label44 and cmbSchool_Option appear only for the 証明写真 category. Their visibility
            ' follows whatever cmbSchool_ctgry holds at the moment the tab is clicked.
            If cmbSchool_ctgry.Text = "証明写真" Then
                Label44.Visible = True
                cmbSchool_Option.Visible = True

            Else
                Label44.Visible = False
                cmbSchool_Option.Visible = False
            End If

            If lst_Sclool.Items.Count = 0 Then
                lst_Sclool.Visible = True
                lst_Sclool.Items.Add("ご注文いただくファイルを、ここにドラッグ＆ドロップしてください")

            End If


        ElseIf tar_App = "その他" Then

            ToolStripMenuItem9.Enabled = False
            gTarDir = ""
            lst_Sclool.Items.Clear()
            lstPN2_2.Items.Clear()
            lstPN2_6.Items.Clear()
            lstPN2_4.Items.Clear()
            lstEtcMain.Items.Clear()
            lstPrntMain.Items.Clear()
            lstpic.Items.Clear()
            lst_Sclool.Items.Clear()

            ListBox1.Items.Clear()
            ListBox2.Items.Clear()
            Try
                If orderPanel.Length > 0 Then
                    ctrCnt = orderPanel.Length
                    If ctrCnt = 0 Then
                    Else
                        Dim i As Integer = 0
                        For i = 0 To ctrCnt - 1

                            pnlPrntBody.Controls.Remove(orderPanel(i))
                            pnlSchool_Body.Controls.Remove(orderPanel(i))
                            orderPanel(i).Dispose()
                            orderPanel(i) = Nothing
                        Next

                    End If
                End If

            Catch ex As Exception

            End Try

            UpanelY = 0
            ctrCnt = 0
            tabChange = True

            ' The other-category hint is split over two list items, the same way as the album hint
            ' in ListBox1.
            If lstEtcMain.Items.Count = 0 Then
                lstEtcMain.Items.Add("ご注文いただくフォルダを、")
                lstEtcMain.Items.Add("ここにドラッグ＆ドロップしてください")
            End If


        ElseIf tar_App = "アルバム" Then

            ' The album tab is the only branch that enables ToolStripMenuItem9.
            ToolStripMenuItem9.Enabled = True
            gTarDir = ""
            lst_Sclool.Items.Clear()
            lstPN2_2.Items.Clear()
            lstPN2_6.Items.Clear()
            lstPN2_4.Items.Clear()
            lstEtcMain.Items.Clear()
            lstPrntMain.Items.Clear()
            lstpic.Items.Clear()
            lst_Sclool.Items.Clear()
            ListBox1.Items.Clear()
            ListBox2.Items.Clear()
            Try
                If orderPanel.Length > 0 Then
                    ctrCnt = orderPanel.Length
                    If ctrCnt = 0 Then
                    Else
                        Dim i As Integer = 0
                        For i = 0 To ctrCnt - 1

                            pnlPrntBody.Controls.Remove(orderPanel(i))
                            pnlSchool_Body.Controls.Remove(orderPanel(i))
                            orderPanel(i).Dispose()
                            orderPanel(i) = Nothing
                        Next

                    End If
                End If

            Catch ex As Exception

            End Try

            UpanelY = 0
            ctrCnt = 0
            tabChange = True

            If ListBox1.Items.Count = 0 Then
                ListBox1.Items.Add("ご注文いただくフォルダを、")
                ListBox1.Items.Add("ここにドラッグ＆ドロップしてください")
            End If

            '/////アルバムの制御　初期化

            Try
                ' ALL_ALBM_CTR_INI runs before any album lookup. The queries below read ComboBox6,
                ' ComboBox7 and ComboBox15 as they stand after that call.
                ALL_ALBM_CTR_INI()
                '''アルバムの制御 //////////////

                Dim albm_like As String


                '2019/12/16 アルバム名称'

                albm_like = ComboBox6.Text

                ' Album names are matched in comma-wrapped form. For example, a ComboBox6 text of
                ' X becomes ,X, before it is placed in the filter.
                albm_like = "," & albm_like & ","

                Try


                    If albm_like <> "" Then
                        Dim row() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_SIZERow

                        ' With no wildcard in the pattern, LIKE matches only rows whose ALBM_NM
                        ' equals the wrapped name exactly. SortPater fixes the row order, which
                        ' becomes the order of the ComboBox7 items.
                        row = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_SIZE.Select("ALBM_NM LIKE '" & albm_like & "'", SortPater)
                        If row.Length > 0 Then
                            lbl_ALBUM_AL_SIZE.Visible = True
                            ComboBox7.Visible = True

                            Dim ii As Integer = 0
                            ComboBox7.Items.Clear()

                            Dim wSizePID As String = ""

                            ' Each row's SZ_NM is passed through GetSizeName and the result is
                            ' added as an item. The first item is then selected; it exists because
                            ' at least one row matched.
                            For ii = 0 To row.Length - 1
                                wSizePID = GetSizeName(row(ii).SZ_NM)
                                ComboBox7.Items.Add(wSizePID)
                            Next
                            ComboBox7.Text = ComboBox7.Items(0)
                        Else
                            ' When no size rows match, the size picker is hidden without clearing
                            ' its items, so ComboBox7.Text still holds its previous value when the
                            ' page query reads it.
                            lbl_ALBUM_AL_SIZE.Visible = False
                            ComboBox7.Visible = False

                        End If

                    End If

                Catch ex As Exception
                    lstInfo.Items.Add(ex.Message)
                End Try

                '---------------------------------------------------------------

                ''アルバムページ'''2019/12/17'' +++++++++++

                Dim SIZE_id As String = GetSizeCher(ComboBox7.Text)
                ' GetSizeCher is applied to the chosen size text, and the result is comma-wrapped
                ' in the same way as the album name.
                Dim page_like As String = SIZE_id
                page_like = "," & page_like & ","

                Try

                    If albm_like = "" Or page_like = "" Then
                    Else
                        Dim row() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_PAGERow
                        ' SZ_NM holds a comma-delimited list, and %,id,% finds the id anywhere in
                        ' it. With id 3, a row with ,1,3, matches but ,13, does not, because of
                        ' the surrounding commas. Rows whose SZ_NM is ,0, apply to every size.
                        row = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_PAGE.Select("ALBM_NM LIKE '" & albm_like & "' AND (SZ_NM LIKE '%" & page_like & "%' OR SZ_NM = ',0,')", SortPater)
                        If row.Length > 0 Then
                            ComboBox8.Visible = True
                            lbl_ALBUM_AL_PAGE.Visible = True
                            Dim wOPTION_ITEMS = False
                            Dim ii As Integer = 0
                            ComboBox8.Items.Clear()

                            Dim wPG_NUM As String = ""
                            Dim wAddEfect01 As Boolean = False

                            '数値のみを抽出 ALBM_NMが 8P系の場合にソートするように

                            Dim wPG_codes() As String
                            ' One slot is kept for each matched row, so duplicate page names
                            ' survive the sort and are filtered when the items are added.
                            ReDim wPG_codes(row.Length - 1)

                            ' Only the first row is tested for P. When it has one, every name is
                            ' stripped of P and zero-padded so that a plain string sort gives
                            ' numeric order: 24P, 8P and 16P become 024, 008 and 016, sort to 008,
                            ' 016 and 024, and are shown as 8P, 16P and 24P. A name that still
                            ' holds non-digits after P is removed makes Integer.Parse throw, and
                            ' the Catch below logs the message.
                            If row(0).PG_NM.Contains("P") = True Then

                                For ii = 0 To row.Length - 1
                                    Dim wPGNM As String = row(ii).PG_NM
                                    wPGNM = wPGNM.Replace("P", "")
                                    wPGNM = wPGNM.PadLeft(3, "0"c)
                                    wPG_codes(ii) = wPGNM
                                Next

                                Array.Sort(Of String)(wPG_codes)

                                For ii = 0 To wPG_codes.Length - 1
                                    Dim wPGNM As String = Integer.Parse(wPG_codes(ii)) & "P"
                                    ' Integer.Parse removes the zero padding before P is appended
                                    ' again. An entry is added only when CheckSameItem returns
                                    ' False for it, as in the unsorted branch.
                                    If CheckSameItem(ComboBox8, wPGNM) = False Then ComboBox8.Items.Add(wPGNM)
                                Next

                            Else

                                ' Page names without P keep the row order given by SortPater.
                                For ii = 0 To row.Length - 1

                                    '最初の５つの情報しか、ドロップダウンに入らない不具合修正
                                    If CheckSameItem(ComboBox8, row(ii).PG_NM) = True Then
                                    Else
                                        ComboBox8.Items.Add(row(ii).PG_NM)
                                    End If
                                Next

                            End If

                            ' A previous choice held in OldPage is kept when it is still one of
                            ' the new items. Otherwise, or when OldPage is empty, the first item
                            ' is selected.
                            If OldPage <> "" Then
                                Dim ITEM_Index As Integer = 0

                                For ITEM_Index = 0 To ComboBox8.Items.Count - 1
                                    If ComboBox8.Items(ITEM_Index) = OldPage Then
                                        wOPTION_ITEMS = True
                                        Exit For
                                    End If
                                Next
                                If wOPTION_ITEMS = True Then
                                    ComboBox8.Text = OldPage
                                Else
                                    ComboBox8.Text = ComboBox8.Items(0)
                                End If

                            Else
                                ComboBox8.Text = ComboBox8.Items(0)

                            End If
                        Else
                            ComboBox8.Visible = False
                            lbl_ALBUM_AL_PAGE.Visible = False

                        End If
                    End If
                Catch ex As Exception
                    lstInfo.Items.Add(ex.Message)
                End Try
                Dim wCOL_NAME As String = ""

                ' The cover color filter is taken from ComboBox15 only while grpOption1 is
                ' visible. Otherwise it stays empty, and the pattern %% then accepts every CLR_NM.
                If grpOption1.Visible = True Then
                    wCOL_NAME = ComboBox15.Text
                End If
                '''''
                Try
                    If albm_like = "" Then
                    Else
                        Dim row() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BASE_COLRow
                        ' Unlike the size and page queries, this one also puts % wildcards around
                        ' the wrapped album name. Rows with CLR_NM 0 apply to any color, and ID
                        ' DESC puts the highest ID first; that row also supplies the label text.
                        row = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BASE_COL.Select("ALBM_NM LIKE '%" & albm_like & "%' AND (CLR_NM LIKE '%" & wCOL_NAME & "%' OR CLR_NM  = '0')", "ID DESC")

                        If row.Length > 0 Then
                            lbl_ALBUM_AL_BASE_COL.Visible = True
                            ComboBox2.Visible = True

                            Dim ii As Integer = 0
                            ComboBox2.Items.Clear()

                            For ii = 0 To row.Length - 1
                                ComboBox2.Items.Add(row(ii).BS_COL)
                            Next
                            ComboBox2.Text = ComboBox2.Items(0)


                            ' An empty LABEL on the first row falls back to the fixed caption
                            ' 土台紙色.
                            If row(0).LABEL <> "" Then
                                lbl_ALBUM_AL_BASE_COL.Text = row(0).LABEL
                            Else
                                lbl_ALBUM_AL_BASE_COL.Text = "土台紙色"
                            End If

                        Else
                            lbl_ALBUM_AL_BASE_COL.Visible = False
                            ComboBox2.Visible = False
                            ' With no base-color rows, the code text box is cleared along with
                            ' hiding the picker.
                            txt_ALBUM_AL_BASE_COL_CODE.Text = ""
                        End If
                    End If
                Catch ex As Exception
                    lstInfo.Items.Add(ex.Message)
                End Try
                '''
                Dim wLabelCHK As String = ComboBox6.Text


                Try
                    If albm_like = "" Then
                    Else
                        Dim row() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ORDER_NUMRow
                        ' This lookup uses the raw ComboBox6 text without commas, so it matches
                        ' only ORDER_NUM rows whose ALBM_NM equals the plain album name. Only the
                        ' first row is used.
                        row = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ORDER_NUM.Select("ALBM_NM LIKE '" & wLabelCHK & "'")
                        If row.Length > 0 Then
                            If row(0).LABEL <> "" Then
                                lbl_DATA_ALBUM_AL_ORDER_NUM.Text = row(0).LABEL
                            Else
                                lbl_DATA_ALBUM_AL_ORDER_NUM.Text = "数量"
                            End If

                            If row(0).UNIT_NM <> "" Then
                                lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT.Text = row(0).UNIT_NM
                            Else
                                lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT.Text = "冊"
                            End If

                            ' TYPE chooses the quantity input: empty shows ComboBox4, 1 shows
                            ' TextBox13 prefilled with 1, and 2 shows it prefilled with 0. Any
                            ' other value leaves both controls as they were.
                            If row(0).TYPE = "" Then
                                ComboBox4.Visible = True
                                TextBox13.Visible = False
                            ElseIf row(0).TYPE = "1" Then
                                ComboBox4.Visible = False
                                TextBox13.Visible = True
                                TextBox13.Text = "1"
                            ElseIf row(0).TYPE = "2" Then
                                ComboBox4.Visible = False
                                TextBox13.Visible = True
                                TextBox13.Text = "0"
                            End If

                        End If
                    End If
                Catch ex As Exception
                    lstInfo.Items.Add(ex.Message)
                End Try
            Catch ex As Exception

            End Try


            Dim wNOTE As String = ""

            ' Setting SelectedTab in code raises selection events but not Click, so this handler
            ' is not entered a second time.
            TabControl1.SelectedTab = TabPage5

            ' The restored album choices come from the G_ALBUM_ globals when gOperationMode is
            ' nomal, and from the c_order_New entry otherwise.
            If gOperationMode = "nomal" Then '//通常受注処理の場合

                If G_ALBUM_AL_ALBUM_ALBM_NM <> "" Then
                    wNOTE = ""
                    wNOTE = G_ALBUM_AL_ALBUM_ALBM_NM
                    ' Half-width brackets are turned into full-width ones before the name is
                    ' shown, so A(B) becomes A（B）. The cover name below also converts & to ＆.
                    If wNOTE.Contains("(") Then wNOTE = wNOTE.Replace("(", "（")
                    If wNOTE.Contains(")") Then wNOTE = wNOTE.Replace(")", "）")

                    ComboBox6.Text = wNOTE
                End If

                If G_ALBUM_AL_SIZE_SZ_NM <> "" Then

                    ComboBox7.Text = G_ALBUM_AL_SIZE_SZ_NM

                End If

                If G_ALBUM_AL_PAGE_PG_NM <> "" Then

                    ComboBox8.Text = G_ALBUM_AL_PAGE_PG_NM

                End If

                If G_ALBUM_AL_IN_UVMEN_LMNT_NM <> "" Then

                    ComboBox9.Text = G_ALBUM_AL_IN_UVMEN_LMNT_NM

                End If

                If G_ALBUM_AL_IN_MEN_TXTR_NM <> "" Then

                    mensituComboBox.Text = G_ALBUM_AL_IN_MEN_TXTR_NM

                End If

                If G_ALBUM_AL_HYOU_CVR_NM <> "" Then
                    wNOTE = ""
                    wNOTE = G_ALBUM_AL_HYOU_CVR_NM
                    If wNOTE.Contains("(") Then wNOTE = wNOTE.Replace("(", "（")
                    If wNOTE.Contains(")") Then wNOTE = wNOTE.Replace(")", "）")
                    If wNOTE.Contains("&") Then wNOTE = wNOTE.Replace("&", "＆")

                    Hyoushi_nameComboBox.Text = wNOTE

                End If
                'ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOX
                If G_ALBUM_AL_BOX_BOX_NM <> "" Then

                    Box_nameComboBox.Text = G_ALBUM_AL_BOX_BOX_NM

                End If

                ' The box and mini-book option combo boxes are shown only when their global holds
                ' a value, and hidden otherwise.
                If G_ALBUM_AL_BOX_COL_BOX_OPTION <> "" Then
                    ComboBox11.Visible = True
                    ComboBox11.Text = G_ALBUM_AL_BOX_COL_BOX_OPTION
                Else
                    G_ALBUM_AL_BOX_COL_BOX_OPTION = ""
                    ComboBox11.Visible = False
                End If

                If G_ALBUM_AL_MINI_MNBK_NM <> "" Then

                    MinibookComboBox.Text = G_ALBUM_AL_MINI_MNBK_NM

                Else
                    G_ALBUM_AL_MINI_MNBK_NM = ""
                End If

                If G_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM <> "" Then
                    ComboBox12.Visible = True
                    ComboBox12.Text = G_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM

                Else
                    G_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM = ""
                    ComboBox12.Visible = False
                End If

                ' ComboBox15に表紙フィルム色を設定
                If G_ALBUM_AL_HYOU_COL_CLR_NM <> "" Then
                    ' grpOption1 visibility follows the saved cover film color. The base-color
                    ' query above has already read grpOption1, so a change made here takes effect
                    ' on the next album tab click.
                    grpOption1.Visible = True

                    wNOTE = ""
                    wNOTE = G_ALBUM_AL_HYOU_COL_CLR_NM
                    If wNOTE.Contains("(") Then wNOTE = wNOTE.Replace("(", "（")
                    If wNOTE.Contains(")") Then wNOTE = wNOTE.Replace(")", "）")

                    ComboBox15.Text = wNOTE

                Else
                    G_ALBUM_AL_HYOU_COL_CLR_NM = ""
                    ComboBox15.Text = ""
                    grpOption1.Visible = False
                End If

                'ComboBox1に表紙テンプレート

                If G_ALBUM_AL_HYOU_TEMP_TMP_NM <> "" Then
                    ' grpOption2 and grpOption3 are likewise shown only when their saved template
                    ' or second-print color is present, and their combo boxes are emptied
                    ' otherwise.
                    grpOption2.Visible = True
                    ComboBox1.Text = G_ALBUM_AL_HYOU_TEMP_TMP_NM
                Else
                    G_ALBUM_AL_HYOU_TEMP_TMP_NM = ""
                    ComboBox1.Text = ""
                    grpOption2.Visible = False
                End If

                'ComboBox10に二次印刷(表紙)/二次印刷色(表紙)

                If G_ALBUM_AL_HYOU_SECOL_BK_CLR_NM <> "" Then
                    grpOption3.Visible = True
                    ComboBox10.Text = G_ALBUM_AL_HYOU_SECOL_BK_CLR_NM
                Else
                    G_ALBUM_AL_HYOU_SECOL_BK_CLR_NM = ""
                    ComboBox10.Text = ""
                    grpOption3.Visible = False
                End If


                'ComboBox2に土台紙色/土台色名
                If G_ALBUM_AL_BASE_COL_BS_COL <> "" Then
                    ComboBox2.Text = G_ALBUM_AL_BASE_COL_BS_COL
                Else
                    G_ALBUM_AL_BASE_COL_BS_COL = ""
                    ' With no saved base color, the combo box shows おまかせ instead of the first
                    ' color returned by the lookup.
                    ComboBox2.Text = "おまかせ"
                End If

                '// DATA_ALBUM_AL_OPT_ALBM_OPTION_NM
                '/注文オプション/オプション名
                Dim ii As Integer = 0
                Dim iii As Integer = 0
                Dim wNM As String

                ' Each of the twelve option check boxes that is visible is checked when its
                ' caption equals any non-empty entry of G_ALBUM_AL_OPT_ALBM_OPTION_NM. This loop
                ' only ever sets Checked to True, so a box that was already checked stays checked.
                For iii = 0 To 11
                    If optCheck(iii).Visible = True Then
                        wNM = optCheck(iii).Text
                        For ii = 0 To 11
                            Dim wChk As String = ""
                            wChk = G_ALBUM_AL_OPT_ALBM_OPTION_NM(ii)
                            If wChk <> "" Then
                                If wNM = wChk Then
                                    optCheck(iii).Checked = True
                                    Exit For
                                End If
                            End If
                        Next
                    End If
                Next


            Else '//後発注処理の場合

                Dim wOrder_VAR As String = ""

                ' Finds the c_order_New entry whose c_abmName equals the ComboBox13 text. If none
                ' matches, the album controls keep the values set by the lookups above.
                wOrder_VAR = ComboBox13.Text

                Dim order_VAR As Integer = c_order_New.Length
                Dim orderCNT As Integer = 0
                Dim orderICXT As Integer = 0
                Dim orderName As String = ""

                For orderCNT = 0 To order_VAR - 1
                    orderName = c_order_New(orderCNT).c_abmName

                    If wOrder_VAR = orderName Then

                        Dim wALBM_NM As String = ""

                        ' ComboBox6 is set and Quely_ALL_ALBUM is called before any other control
                        ' is filled, so the assignments that follow work against whatever item
                        ' lists that call leaves.
                        ComboBox6.Text = c_order_New(orderCNT).c_ALBUM_AL_ALBUM_ALBM_NM
                        Quely_ALL_ALBUM()

                        wALBM_NM = c_order_New(orderCNT).c_ALBUM_AL_ALBUM_ALBM_NM

                        If Hyoushi_nameComboBox.Items.Count > 0 Then

                            orderICXT = 0
                            wNOTE = ""

                            For orderICXT = 0 To Hyoushi_nameComboBox.Items.Count - 1

                                Dim myCompareInfo As CompareInfo
                                ' The cover name is compared under the current culture with
                                ' IgnoreWidth, so a stored half-width A(B) still selects the item
                                ' A（B）. The first equal item is selected.
                                myCompareInfo = System.Globalization.CultureInfo.CurrentCulture.CompareInfo


                                wNOTE = CStr(Hyoushi_nameComboBox.Items(orderICXT))

                                If (myCompareInfo.Compare(wNOTE, c_order_New(orderCNT).c_ALBUM_AL_HYOU_CVR_NM, CompareOptions.IgnoreWidth) = 0) Then

                                    Hyoushi_nameComboBox.SelectedIndex = orderICXT
                                    Exit For
                                End If
                            Next
                        End If
                        ComboBox7.Text = c_order_New(orderCNT).c_ALBUM_AL_SIZE_SZ_NM ' ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_SIZE
                        ComboBox8.Text = c_order_New(orderCNT).c_ALBUM_AL_PAGE_PG_NM 'DATA_ALBUM_AL_IN_PG_ALBM_PAGE_PG_NM
                        ComboBox9.Text = c_order_New(orderCNT).c_ALBUM_AL_IN_UVMEN_LMNT_NM 'DATA_ALBUM_AL_IN_UVMEN_PWASE_PWASE_NM
                        mensituComboBox.Text = c_order_New(orderCNT).c_ALBUM_AL_IN_MEN_TXTR_NM 'DATA_ALBUM_AL_IN_MEN_TXTR_NM

                        ' The base color is overwritten only when the entry holds one; otherwise
                        ' the first color from the base-color query stays.
                        If c_order_New(orderCNT).c_ALBUM_AL_BASE_COL_BS_COL <> "" Then
                            ComboBox2.Text = c_order_New(orderCNT).c_ALBUM_AL_BASE_COL_BS_COL 'DATA_ALBUM_AL_BASE_COL_BS_COL
                        End If


                        Box_nameComboBox.Text = c_order_New(orderCNT).c_ALBUM_AL_BOX_BOX_NM ''  ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOX
                        ' ComboBox11 is only made visible here, and its text is set only when the
                        ' entry has a box option.
                        If c_order_New(orderCNT).c_ALBUM_AL_BOX_COL_BOX_OPTION <> "" Then
                            ComboBox11.Visible = True
                            ComboBox11.Text = c_order_New(orderCNT).c_ALBUM_AL_BOX_COL_BOX_OPTION ' DATA_ALBUM_AL_BOX_COL_BOX_OPTION

                        End If
                        ' An empty saved box quantity defaults to 1, and the mini-book quantity
                        ' below does the same.
                        If c_order_New(orderCNT).c_ALBUM_AL_BOX_BOX_QUANTITY <> "" Then
                            cmbBoxQuantity.Text = c_order_New(orderCNT).c_ALBUM_AL_BOX_BOX_QUANTITY
                        Else
                            cmbBoxQuantity.Text = "1"
                        End If
                        MinibookComboBox.Text = c_order_New(orderCNT).c_ALBUM_AL_MINI_MNBK_NM  'ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINI_MNBK

                        If c_order_New(orderCNT).c_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM <> "" Then ' DATA_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM
                            ComboBox12.Visible = True
                            ComboBox12.Text = c_order_New(orderCNT).c_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM
                        End If
                        If c_order_New(orderCNT).c_ALBUM_AL_MINI_MNBK_QUANTITY <> "" Then
                            cmbMiniQuantity_1.Text = c_order_New(orderCNT).c_ALBUM_AL_MINI_MNBK_QUANTITY
                        Else
                            cmbMiniQuantity_1.Text = "1"
                        End If
                        'DATA_ALBUM_AL_MINI_MNBK_QUANTITY
                        '/////////////////'
                        If c_order_New(orderCNT).c_ALBUM_AL_HYOU_COL_CLR_NM <> "" Then
                            ComboBox15.Text = c_order_New(orderCNT).c_ALBUM_AL_HYOU_COL_CLR_NM

                        Else
                            ComboBox15.Text = ""
                        End If

                        '表紙テンプレートコード追加（20170721）
                        If c_order_New(orderCNT).c_ALBUM_AL_HYOU_TEMP_TMP_NM <> "" Then
                            ComboBox1.Text = c_order_New(orderCNT).c_ALBUM_AL_HYOU_TEMP_TMP_NM
                        Else
                            ComboBox1.Text = ""
                        End If


                        '// DATA_ALBUM_AL_HYOU_SECOL_BK_CLR_NM
                        If c_order_New(orderCNT).c_ALBUM_AL_HYOU_SECOL_BK_CLR_NM <> "" Then
                            ' grpOption3 visibility follows whether the entry has a second-print
                            ' cover color.
                            grpOption3.Visible = True
                            ComboBox10.Text = c_order_New(orderCNT).c_ALBUM_AL_HYOU_SECOL_BK_CLR_NM
                        Else
                            grpOption3.Visible = False
                            ComboBox10.Text = ""
                        End If
                        If c_order_New(orderCNT).c_ALBUM_AL_BB_STYLE_STYLE_NM <> "" Then
                            cmb_DATA_ALBUM_AL_BB_STYLE.Text = c_order_New(orderCNT).c_ALBUM_AL_BB_STYLE_STYLE_NM
                        Else
                            cmb_DATA_ALBUM_AL_BB_STYLE.Text = ""
                        End If

                        '// DATA_ALBUM_AL_OPT_ALBM_OPTION_NM
                        Dim iii As Integer = 0
                        Dim wNM As String = ""

                        ' Each visible option box is compared with the saved names _0 to _11 and
                        ' checked on any match. The Try around each box logs a failure and moves
                        ' on to the next box.
                        For iii = 0 To 11
                            Try
                                If optCheck(iii).Visible = True Then
                                    wNM = optCheck(iii).Text

                                    If c_order_New(orderCNT).c_ALBUM_AL_OPT_ALBM_OPTION_NM_0 <> "" Then

                                        If wNM = c_order_New(orderCNT).c_ALBUM_AL_OPT_ALBM_OPTION_NM_0 Then
                                            optCheck(iii).Checked = True

                                        End If

                                    End If
                                    If c_order_New(orderCNT).c_ALBUM_AL_OPT_ALBM_OPTION_NM_1 <> "" Then
                                        If wNM = c_order_New(orderCNT).c_ALBUM_AL_OPT_ALBM_OPTION_NM_1 Then
                                            optCheck(iii).Checked = True

                                        End If

                                    End If
                                    If c_order_New(orderCNT).c_ALBUM_AL_OPT_ALBM_OPTION_NM_2 <> "" Then
                                        If wNM = c_order_New(orderCNT).c_ALBUM_AL_OPT_ALBM_OPTION_NM_2 Then
                                            optCheck(iii).Checked = True

                                        End If

                                    End If
                                    If c_order_New(orderCNT).c_ALBUM_AL_OPT_ALBM_OPTION_NM_3 <> "" Then
                                        If wNM = c_order_New(orderCNT).c_ALBUM_AL_OPT_ALBM_OPTION_NM_3 Then
                                            optCheck(iii).Checked = True

                                        End If

                                    End If
                                    If c_order_New(orderCNT).c_ALBUM_AL_OPT_ALBM_OPTION_NM_4 <> "" Then
                                        If wNM = c_order_New(orderCNT).c_ALBUM_AL_OPT_ALBM_OPTION_NM_4 Then
                                            optCheck(iii).Checked = True

                                        End If

                                    End If
                                    If c_order_New(orderCNT).c_ALBUM_AL_OPT_ALBM_OPTION_NM_5 <> "" Then
                                        If wNM = c_order_New(orderCNT).c_ALBUM_AL_OPT_ALBM_OPTION_NM_5 Then
                                            optCheck(iii).Checked = True

                                        End If

                                    End If
                                    If c_order_New(orderCNT).c_ALBUM_AL_OPT_ALBM_OPTION_NM_6 <> "" Then
                                        If wNM = c_order_New(orderCNT).c_ALBUM_AL_OPT_ALBM_OPTION_NM_6 Then
                                            optCheck(iii).Checked = True

                                        End If

                                    End If
                                    If c_order_New(orderCNT).c_ALBUM_AL_OPT_ALBM_OPTION_NM_7 <> "" Then
                                        If wNM = c_order_New(orderCNT).c_ALBUM_AL_OPT_ALBM_OPTION_NM_7 Then
                                            optCheck(iii).Checked = True

                                        End If

                                    End If
                                    If c_order_New(orderCNT).c_ALBUM_AL_OPT_ALBM_OPTION_NM_8 <> "" Then
                                        If wNM = c_order_New(orderCNT).c_ALBUM_AL_OPT_ALBM_OPTION_NM_8 Then
                                            optCheck(iii).Checked = True

                                        End If

                                    End If
                                    If c_order_New(orderCNT).c_ALBUM_AL_OPT_ALBM_OPTION_NM_9 <> "" Then
                                        If wNM = c_order_New(orderCNT).c_ALBUM_AL_OPT_ALBM_OPTION_NM_9 Then
                                            optCheck(iii).Checked = True

                                        End If

                                    End If
                                    If c_order_New(orderCNT).c_ALBUM_AL_OPT_ALBM_OPTION_NM_10 <> "" Then
                                        If wNM = c_order_New(orderCNT).c_ALBUM_AL_OPT_ALBM_OPTION_NM_10 Then
                                            optCheck(iii).Checked = True

                                        End If

                                    End If
                                    If c_order_New(orderCNT).c_ALBUM_AL_OPT_ALBM_OPTION_NM_11 <> "" Then
                                        If wNM = c_order_New(orderCNT).c_ALBUM_AL_OPT_ALBM_OPTION_NM_11 Then
                                            optCheck(iii).Checked = True

                                        End If
                                    End If

                                End If
                            Catch ex As Exception
                                lstInfo.Items.Add(ex.Message)
                            End Try
                        Next


                        ' Only the first entry with the matching name is applied; later entries
                        ' with the same c_abmName are ignored.
                        Exit For

                    End If
                Next

            End If
        End If
    End Sub
End Class
