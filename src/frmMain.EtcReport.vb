' Builds the text of a print report for an "other" order in printL, appends the info list box to a
' daily log file, and keeps two caption labels in step with the print surface and laminate combo
' boxes. make_printreport_etc reads many form-level globals. It writes key=value lines in this
' order: a header, numbered ORDER_OPTION blocks, one fixed UNIT block listing the files in
' lstPN2_2, and the memo. Its errors go into lstPN2Info and set reportErr, and backup_log later
' writes that list out and clears it. The two SelectedIndexChanged handlers find the link rows for
' the size id shown in IdTextBox1. When a linked row's name matches the selection, they move the
' matching binding source to that row and copy the related label text.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
#Region "  Windows フォーム デザイナで生成されたコード  "

#End Region

    ''' <summary>
    ''' printL is reset and rebuilt on every call. If any step throws, the text written up to that
    ''' point stays in printL, the error is added to lstPN2Info and reportErr is set to True.
    ''' reportErr is only ever set here, never cleared.
    ''' </summary>
    Private Sub make_printreport_etc()

        Dim dt As DateTime = Now '現在の日付との時刻
        Dim cyear As Integer = 0
        Dim cMonth As Integer = 0
        Dim cDay As Integer = 0



        cyear = Year(dt) '年を取得する
        cMonth = Month(dt) '月を取得する
        cDay = Microsoft.VisualBasic.DateAndTime.Day(dt) '日を取得する
        Try
            Dim i As Integer = 0
            Dim gFukuroNoAr As String
            printL = ""
            ' When a password is present it is joined to the customer code with a hyphen, and both
            ' go on one line.
            If gpassword = "" Then
                printL = "CUSTOMER_NUMBER=" + gStCode + vbCrLf
            Else
                printL = "CUSTOMER_NUMBER=" + gStCode + "-" + gpassword + vbCrLf
            End If
            ' A numeric bag number is padded to seven digits, so 42 becomes 0000042. The padded
            ' form is used again in CUSTOMER_ORDER_ID.
            gFukuroNoAr = Format(gFukuroNo, "0000000")
            printL += "LAB_ORDER_ID=" + gFukuroNoAr + vbCrLf
            printL += "CUSTOMER_EMAIL=" + gemailAdress + vbCrLf
            printL += "CURRENT_DATE=" + CStr(cyear) + "/" + CStr(cMonth) + "/" + CStr(cDay) + vbCrLf
            printL += "CURRENT_TIME=" + Format(Microsoft.VisualBasic.DateAndTime.Now(), "HH:mm:ss") + vbCrLf
            printL += "WINDOWS_TYPE=" + Environment.OSVersion.VersionString + vbCrLf
            printL += "PRG_VER=" + "PRO-NET:" + gVer + vbCrLf
            printL += "PRIMARY_MEMORY=" + gmemorySize + vbCrLf
            printL += "ORDER_TYPE=" + gORDER_TYPE + vbCrLf
            printL += "CUSTOMER_ORDER_ID=" + gMacAdress + "_" + gFukuroNoAr + vbCrLf
            printL += "---------------------------------------" + vbCrLf
            ' index numbers the ORDER_OPTION blocks. It is shared by every option section below,
            ' so numbering carries on from one section to the next.
            Dim index As Integer = 1
            Dim idCnt As Integer = 0
            Dim keyValue As String
            Dim options As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPTRow()

            ' The Office-only options are emitted only when pnl_inner is visible and gUseOffice is
            ' on. The printer_select option is added when CheckBox18 is unchecked.
            If pnl_inner.Visible = True And gUseOffice = True Then
                If CheckBox18.Checked = True Then
                Else
                    printL += "ORDER_OPTION_INDEX=" + CStr(index) + vbCrLf
                    printL += "ORDER_OPTION_LABEL=ON " + "true" + vbCrLf
                    printL += "ORDER_OPTION_ID=printer_select" + vbCrLf
                    printL += "ORDER_OPTION_TEXT=" + "true" + vbCrLf
                    printL += "ORDER_OPTION_QUANTITY=1" + vbCrLf
                    index += 1
                End If
                If PCLnumber <> "" Then
                    printL += "ORDER_OPTION_INDEX=" + CStr(index) + vbCrLf
                    printL += "ORDER_OPTION_LABEL=PCL袋番号（バーコード入力） " + vbCrLf
                    printL += "ORDER_OPTION_ID=spec_PCLNUMBER" + vbCrLf
                    printL += "ORDER_OPTION_TEXT=" + PCLnumber + vbCrLf
                    printL += "ORDER_OPTION_QUANTITY=1" + vbCrLf
                    index += 1
                End If

            End If



            ' The loop advances index on all four passes, including pass 1, which writes nothing,
            ' and passes where the name or number is empty. Example: if index enters as 1,
            ' spec_DATE gets 1, spec_NAME gets 3, spec_NUMBER gets 4, and index leaves as 5.
            If spec_NAME <> "" Or spec_NUMBER <> "" Then

                For idCnt = 0 To 3

                    Select Case idCnt
                        Case 0
                            printL += "ORDER_OPTION_INDEX=" + CStr(index) + vbCrLf
                            printL += "ORDER_OPTION_LABEL=撮影日 " + vbCrLf
                            printL += "ORDER_OPTION_ID=spec_DATE" + vbCrLf
                            printL += "ORDER_OPTION_TEXT=" + spec_DATE + vbCrLf
                            printL += "ORDER_OPTION_QUANTITY=1" + vbCrLf
                        Case 2
                            If spec_NAME <> "" Then
                                printL += "ORDER_OPTION_INDEX=" + CStr(index) + vbCrLf
                                printL += "ORDER_OPTION_LABEL=貴社お客様名など " + vbCrLf
                                printL += "ORDER_OPTION_ID=spec_NAME" + vbCrLf
                                printL += "ORDER_OPTION_TEXT=" + spec_NAME + vbCrLf
                                printL += "ORDER_OPTION_QUANTITY=1" + vbCrLf
                            End If
                        Case 3
                            If spec_NUMBER <> "" Then
                                printL += "ORDER_OPTION_INDEX=" + CStr(index) + vbCrLf
                                printL += "ORDER_OPTION_LABEL=貴社管理番号など " + vbCrLf
                                printL += "ORDER_OPTION_ID=spec_NUMBER " + vbCrLf
                                printL += "ORDER_OPTION_TEXT=" + spec_NUMBER + vbCrLf
                                printL += "ORDER_OPTION_QUANTITY=1" + vbCrLf
                            End If
                    End Select
                    index += 1
                Next

            End If
            keyValue = ""
            Dim langName As String = ""
            ' At most one photo-run option is written. The flags are checked in this order:
            ' MakePhotoRunData, then MakePhotoRunData_Orignal, then sendPhotoRun.
            If MakePhotoRunData Then
                Try
                    langName = "フォトランデータの作成"
                    ' The option code comes from the first album-option row whose ALBM_NM contains
                    ' the Japanese label. If no row matches, or the query throws, the fixed
                    ' fallback code is used instead.
                    options = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT.Select("ALBM_NM LIkE '%" & langName & "%'")
                    If options.Length <> 0 Then
                        keyValue = options(0).ALBM_OPTION_CD
                    Else
                        keyValue = "9999,9999,11"
                    End If
                Catch ex As Exception
                    keyValue = "9999,9999,11"
                End Try


                printL += "ORDER_OPTION_INDEX=" + index.ToString + vbCrLf
                printL += "ORDER_OPTION_LABEL=フォトランデータの作成" + vbCrLf
                printL += "ORDER_OPTION_ID=" + keyValue + vbCrLf
                ' Only the file names of PR_SOUCE and PR_Photo go into the text, not their
                ' directories.
                printL += "ORDER_OPTION_TEXT=動画用データ" + System.IO.Path.GetFileName(PR_SOUCE) + ",ターゲット画像" + System.IO.Path.GetFileName(PR_Photo) + vbCrLf
                printL += "ORDER_OPTION_QUANTITY=1" + vbCrLf
                index += 1
            ElseIf MakePhotoRunData_Orignal Then
                Try
                    langName = "フォトランデータの作成"
                    options = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT.Select("ALBM_NM LIkE '%" & langName & "%'")
                    If options.Length <> 0 Then
                        keyValue = options(0).ALBM_OPTION_CD
                    Else
                        keyValue = "9999,9999,11"
                    End If
                Catch ex As Exception
                    keyValue = "9999,9999,11"

                End Try
                printL += "ORDER_OPTION_INDEX=" + index.ToString + vbCrLf
                printL += "ORDER_OPTION_LABEL=フォトランデータの作成" + vbCrLf
                printL += "ORDER_OPTION_ID=" + keyValue + vbCrLf
                printL += "ORDER_OPTION_TEXT=アルバム用データを使用してフォトランデータの作成" + vbCrLf
                printL += "ORDER_OPTION_QUANTITY=1" + vbCrLf
                index += 1
            ElseIf sendPhotoRun Then
                Try
                    langName = "フォトランのお申し込み"
                    options = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT.Select("ALBM_NM LIkE '%" & langName & "%'")
                    If options.Length <> 0 Then
                        keyValue = options(0).ALBM_OPTION_CD
                    Else
                        keyValue = "9999,9999,11"
                    End If
                Catch ex As Exception
                    ' In this branch, the fallback used when the lookup throws is not the same as
                    ' the fallback used when no row matches.
                    keyValue = "9107,550,11"
                End Try
                printL += "ORDER_OPTION_INDEX=" + index.ToString + vbCrLf
                printL += "ORDER_OPTION_LABEL=フォトランのお申し込み" + vbCrLf
                printL += "ORDER_OPTION_ID=" + keyValue + vbCrLf
                printL += "ORDER_OPTION_TEXT=動画データ" + System.IO.Path.GetFileName(PR_Move) + ",ターゲット画像" + System.IO.Path.GetFileName(PR_Photo) + vbCrLf
                printL += "ORDER_OPTION_QUANTITY=1" + vbCrLf
                index += 1
            End If


            printL += "---------------------------------------" + vbCrLf
            ' Exactly one unit block is written, with a fixed description, product code and
            ' quantity. Every image listed below belongs to it.
            printL += "UNIT_INDEX=1" + vbCrLf
            printL += "UNIT_PRODUCT_DESCRIPTION=その他" + vbCrLf
            printL += "UNIT_PRODUCT_CODE=8814,1089,11" + vbCrLf
            printL += "UNIT_QUANTITY=1" + vbCrLf
            For i = 0 To lstPN2_2.Items.Count - 1
                Dim tm As String = lstPN2_2.Items(i)

                ' Entries whose path contains PrintReport.txt are skipped. Each other entry
                ' produces two lines: its bare file name and its full original path.
                If Not tm.Contains("PrintReport.txt") Then
                    printL += "PRODUCT_IMAGE_FILE_NAME=" + System.IO.Path.GetFileName(tm) + vbCrLf
                    printL += "ROES_OriginalFileName=" + tm + vbCrLf

                End If

            Next
            printL += "---------------------------------------" + vbCrLf
            printL += "---------------------------------------" + vbCrLf
            ' The memo starts on the line after the key, may span several lines, and is followed
            ' by a blank line.
            printL += "Special_Instraction=" + vbCrLf & txtEtc_Memo.Text + vbCrLf + vbCrLf
            ' The report text ends with this marker and has no trailing newline.
            printL += "(^^)"

        Catch ex As Exception
            lstPN2Info.Items.Add("プリントレポート作成時にエラー発生" + Now())
            lstPN2Info.Items.Add(ex.Message)
            reportErr = True
        End Try

    End Sub
    ''' <summary>
    ''' Joins every lstPN2Info entry with CRLF and appends the result to a log file named after the
    ''' current day. If the list is empty, nothing is written.
    ''' </summary>
    Public Sub backup_log()
        Dim i As Short

        Dim DDir As String
        Dim all As String
        Dim fN As String
        Dim tmp As String
        Try

            all = ""
            If lstPN2Info.Items.Count = 0 Then
                Return
            End If
            For i = 0 To lstPN2Info.Items.Count - 1
                all = all & lstPN2Info.Items.Item(i) & vbCrLf

            Next


            DDir = System.IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly.Location)
            chackRightChar(DDir)
            DDir = DName
            ' One file per day, for example log\yyyyMMdd.txt, with the append flag on, so repeated
            ' calls on the same day add to the same file.
            tmp = Format(Today, "yyyyMMdd")
            fN = Format(TimeOfDay, "hhmmss")
            DDir += "log\" + tmp + ".txt"


            ' Encoding.Default writes in the system's ANSI code page, not UTF-8.
            Dim fstm As New IO.StreamWriter(DDir, True, System.Text.Encoding.Default)
            '書き込んだだけだと、StreamWriterを閉じるまではファイルが占有されている。   
            '解放してからでないと、2回目かのファイルへの書き込みが起きた時に既に占有されていることで、例外スローする。
            fstm.Write(all)
            fstm.Close()
            ' The list is cleared only after the write succeeds. If any step throws, the catch
            ' swallows the error silently and the entries stay for the next call.
            lstPN2Info.Items.Clear()
            lstPN2Info.Refresh()
            Me.Refresh()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' For every surface linked to the current size id, looks up the surface row by id. If the
    ''' row's name equals the selected text, the binding source is moved to that row and
    ''' LabelTextBox2 is copied into lblPN2_l8, with 面質 used when it is empty.
    ''' </summary>
    Private Sub cmbPrntSerface_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPrntSerface.SelectedIndexChanged
        Dim str As String = ""
        Dim spec As String = ""
        spec = Me.IdTextBox1.Text
        str = Me.cmbPrntSerface.Text
        Dim size_id As DALNOLOR.Order_set_print.tb_print_size_surface_linkRow()

        Dim p As String = ""
        ' spec is joined into the filter without quotes, so IdTextBox1 must hold a plain number.
        size_id = Me.Order_set_print.tb_print_size_surface_link.Select("size_id = " & spec)
        If size_id.Length <> 0 Then
            Dim i As Integer
            Dim c As DALNOLOR.Order_set_print.tb_print_surfaceRow
            Dim p2 As String
            For i = 0 To size_id.Length - 1
                p2 = ""
                p = size_id(i).surface_id
                ' The loop keeps going after a match. A later link whose surface row is missing
                ' sets the caption back to 面質, so the final caption depends on the order of the
                ' link rows.
                c = Me.Order_set_print.tb_print_surface.FindByid(CInt(p))
                If c IsNot Nothing Then
                    p2 = c.name
                    If p2 = str Then
                        Try
                            Dim r As Integer = 0
                            ' Find looks up the id column for the value p, and the returned index
                            ' becomes the current position.
                            r = Me.Tb_print_surfaceBindingSource.Find("id", p)
                            Me.Tb_print_surfaceBindingSource.Position = r
                            If Me.LabelTextBox2.Text <> "" Then
                                Me.lblPN2_l8.Text = Me.LabelTextBox2.Text
                            Else
                                Me.lblPN2_l8.Text = "面質"
                            End If
                        Catch ex As Exception
                            Me.lstPN2Info.Items.Add(ex.Message)
                        End Try

                    End If

                Else
                    Me.lblPN2_l8.Text = "面質"
                End If
            Next
        Else
            Me.lblPN2_l8.Text = "面質"
        End If
    End Sub

    ''' <summary>
    ''' Works like the surface handler but uses the laminate tables. On a name match it moves
    ''' Tb_print_laminateBindingSource and copies LabelTextBox3 into lblPN2_9, using ラミネート when it
    ''' is empty or when no laminate row is found.
    ''' </summary>
    Private Sub cmbPrntRami_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPrntRami.SelectedIndexChanged
        Dim str As String = ""
        Dim spec As String = ""
        spec = Me.IdTextBox1.Text
        str = Me.cmbPrntRami.Text
        Dim size_id As DALNOLOR.Order_set_print.tb_print_size_laminate_linkRow()

        Dim p As String = ""
        size_id = Me.Order_set_print.tb_print_size_laminate_link.Select("size_id = " & spec)
        If size_id.Length <> 0 Then
            Dim i As Integer
            Dim c As DALNOLOR.Order_set_print.tb_print_laminateRow
            Dim p2 As String
            For i = 0 To size_id.Length - 1
                p2 = ""
                p = size_id(i).laminate_id
                ' A missing laminate row for a later link sets the caption back to ラミネート, even
                ' after an earlier match.
                c = Me.Order_set_print.tb_print_laminate.FindByid(CInt(p))
                If c IsNot Nothing Then
                    p2 = c.name
                    If p2 = str Then
                        Try
                            Dim r As Integer = 0
                            r = Me.Tb_print_laminateBindingSource.Find("id", p)
                            Me.Tb_print_laminateBindingSource.Position = r
                            If Me.LabelTextBox3.Text <> "" Then
                                Me.lblPN2_9.Text = Me.LabelTextBox3.Text
                            Else
                                Me.lblPN2_9.Text = "ラミネート"
                            End If
                        Catch ex As Exception
                            Me.lstPN2Info.Items.Add(ex.Message)
                        End Try

                    End If

                Else
                    Me.lblPN2_9.Text = "ラミネート"
                End If
            Next
        Else
            Me.lblPN2_9.Text = "ラミネート"
        End If
    End Sub
End Class
