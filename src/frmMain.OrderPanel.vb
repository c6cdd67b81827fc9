' Maintains the form's array of product panels, orderPanel, each a 72-pixel row stacked in a
' scrolling body panel, whose Label17 shows the row's 1-based position from the top. The add
' routines grow the array by one and optionally load a thumbnail. They then either append the new
' row at the bottom, or shift later rows down one slot and drop it in below a chosen row, and
' finally renumber every Label17 from the rows' Y positions. Removing a panel finds it by Name,
' drops its file from the file lists only if no other panel uses that file name, pulls later rows
' up one slot and renumbers by slot. Form fields carry state between calls: gPanelNo names panels,
' ctrCnt and UpanelY track count and row position, AddSousePno holds the removed panel's order for
' the next add, and DelP and AllDel flag finished deletions.
Imports Leadtools
Imports Leadtools.Codecs
Imports Leadtools.WinForms
Imports System.Management
Imports Dart.PowerTCP.FTP   'FTP
Imports Dart.PowerTCP.SecureTransfer
Imports Dart.PowerTCP.Compression
Imports ICSharpCode.SharpZipLib.Zip
Imports ICSharpCode.SharpZipLib.Core
Imports System.Data.SqlClient
Imports System.Management.ManagementClass

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "/// 井坂獲塔 ///"


#End Region

#Region " /// 副程式 "

    'reset
    Public Sub un_select_panel()
        ' Length = Nothing compares against 0, the Integer default, so an allocated but empty
        ' array also returns here before the list is cleared.
        If orderPanel Is Nothing OrElse orderPanel.Length = Nothing Then Exit Sub

        Me.lstPN2_4.Items.Clear()

        Cursor.Current = Cursors.WaitCursor

        '單頁瀏覽
        Try
            ' Any exception inside the loop is swallowed, so a failing panel stops the reset of
            ' the rows after it, but the cursor is still restored below.
            Dim i As Integer
            For i = 0 To orderPanel.Length - 1
                ' Restores the unselected look; the add routines paint a new row black with white
                ' labels to mark it.
                orderPanel(i).BackColor = Color.FromArgb(236, 233, 216)
                Me.orderPanel(i).RasterImageViewer1.BackColor = Color.Silver
                orderPanel(i).PanelUnSelct()
            Next

        Catch ex As Exception

        End Try

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' text is an index into orderPanel, not a panel name. Any exception, such as a non-numeric
    ''' text or an index outside the array, ends the method and is logged to lstPN2Info.
    ''' </summary>
    Public Sub orderPanel_Addpanel(ByVal text As String)
        Dim AdCount As Integer
        If orderPanel.Length = Nothing Then Exit Sub '//排除卷數為0
        Try
            ' MaxM is the order number shown by the panel at index text; an inserted row is placed
            ' in the slot right after it.
            Dim MaxM = (Integer.Parse(orderPanel(Integer.Parse(text)).Label17.Text))
            AdCount = 0
            ' ctrCnt takes the old length, so ReDim Preserve to upper bound ctrCnt grows the array
            ' by exactly one and ctrCnt indexes the new slot; with 4 panels ctrCnt is 4 and the
            ' new length 5.
            ctrCnt = orderPanel.Length
            ReDim Preserve orderPanel(ctrCnt)
            orderPanel(ctrCnt) = New DALNOLOR.puroduct
            ' The name comes from gPanelNo, not the array index; gPanelNo only grows, so names
            ' stay unique after deletions shift indexes, and orderPanel_Dellpanel finds panels by
            ' this name.
            orderPanel(ctrCnt).Name = gPanelNo
            orderPanel(ctrCnt).Label15.Text = uFname
            orderPanel(ctrCnt).purint_list.target_panel_name = gPanelNo.ToString
            AdCount = gPanelNo - ctrCnt
            orderPanel(ctrCnt).purint_list.target_ctrCnt = ctrCnt
            orderPanel(ctrCnt).purint_list.tar_Fname = uFname
            ' The delete routine rebuilds the file's full path from these two fields.
            orderPanel(ctrCnt).purint_list.tar_Fpath = uFpath

            '//顯示縮圖
            Dim imgAssd As Leadtools.RasterImage
            ' ReadStamp reads the embedded thumbnail of page 1; when it returns Nothing or throws,
            ' the full image is loaded instead. A failure in that fallback is not caught here, so
            ' Shutdown runs and then the whole add ends in the outer handler.
            If showThumb = True Then
                Try
                    Leadtools.Codecs.RasterCodecs.Startup()
                    imgAssd = codecs.ReadStamp(uFpath & "\" & uFname, 1)

                    If imgAssd Is Nothing Then
                        orderPanel(ctrCnt).RasterImageViewer1.Image = codecs.Load(uFpath & "\" & uFname)
                    Else
                        orderPanel(ctrCnt).RasterImageViewer1.Image = imgAssd
                        orderPanel(ctrCnt).RasterImageViewer1.Image = imgAssd
                    End If
                Catch ex As Exception
                    orderPanel(ctrCnt).RasterImageViewer1.Image = codecs.Load(uFpath & "\" & uFname)
                Finally
                    Leadtools.Codecs.RasterCodecs.Shutdown()
                End Try
            End If

            ' Every row is 72 pixels tall and all Y arithmetic below uses this stride, so a height
            ' change means changing each 72.
            Me.orderPanel(ctrCnt).Size = New System.Drawing.Size(710, 72)

            '//增加主updown get UpanelY
            Dim LastPaneY As Integer = 0

            If add_order = True Then '//排序
                ' Appends when no removed position is pending (0), or when it equals the old last
                ' order, e.g. AddSousePno 4 with a new length of 5; otherwise the row is inserted.
                If AddSousePno = 0 Or AddSousePno + 1 = orderPanel.Length Then '//如果被選取項未增加
                    ' The new slot's index times 72 gives its Y, 288 for a new length of 5;
                    ' UpanelY is then left one row lower.
                    LastPaneY = (orderPanel.Length - 1) * 72
                    UpanelY = LastPaneY

                    Dim newPoint_c As New Point(0, UpanelY)
                    UpanelY = UpanelY + 72
                    ' Control locations inside an auto-scrolling panel are relative to the visible
                    ' area, so the scroll offsets are subtracted to put the row at its content
                    ' position.
                    newPoint_c.Offset(-Me.pnlPrntBody.HorizontalScroll.Value, -Me.pnlPrntBody.VerticalScroll.Value)
                    orderPanel(ctrCnt).Location = newPoint_c
                    pnlPrntBody.Controls.Add(orderPanel(ctrCnt))
                    pnlPrntBody.ScrollControlIntoView(orderPanel(ctrCnt))

                    ' Black background and white labels mark the new row as current;
                    ' un_select_panel reverts them.
                    orderPanel(ctrCnt).BackColor = Color.Black
                    Me.orderPanel(ctrCnt).RasterImageViewer1.BackColor = Color.Black

                    orderPanel(ctrCnt).Panel1.BackColor = Color.FromArgb(143, 136, 118)
                    orderPanel(ctrCnt).Label1.ForeColor = Color.White
                    orderPanel(ctrCnt).Label2.ForeColor = Color.White
                    orderPanel(ctrCnt).Label14.ForeColor = Color.White
                    orderPanel(ctrCnt).Label16.ForeColor = Color.White
                    orderPanel(ctrCnt).Label12.ForeColor = Color.White
                    orderPanel(ctrCnt).Label15.ForeColor = Color.White
                    Me.lstPN2_4.Items.Add(orderPanel(ctrCnt).Name)
                Else '//如果被選取項被增加
                    Dim Ftext As Integer = AddSousePno
                    Dim iCtr As Integer = 0
                    Dim IptCtr As Integer = 0
                    Try
                        ' Walks order numbers from the highest down and moves each row whose order
                        ' is above AddSousePno from slot (order-1)*72 to order*72, one row lower,
                        ' freeing the slot right after AddSousePno. With orders 1-4 and
                        ' AddSousePno 2, order 4 goes to Y 288 and order 3 to Y 216, leaving Y 144
                        ' empty.
                        For iCtr = (orderPanel.Length - 1) To 0 Step -1
                            '//取下一頁，原始頁
                            Dim rePn As Integer = 0
                            Dim NowProduct As String
                            For IptCtr = (orderPanel.Length - 1) To 0 Step -1
                                NowProduct = orderPanel(IptCtr).Label17.Text
                                ' The new panel's Label17 is still empty, so it never matches;
                                ' Exit For moves only the first panel found with each order
                                ' number.
                                If NowProduct = iCtr.ToString AndAlso Ftext < NowProduct Then
                                    rePn = Integer.Parse(orderPanel(IptCtr).Name)
                                    If AdCount > 0 Then
                                        AdCount = 1
                                    End If
                                    UpanelY = iCtr * 72
                                    Try    '//(排除排序順序不為順啟動增加造成上下排列錯誤)
                                        Dim newPoint_a As New Point(0, UpanelY)
                                        newPoint_a.Offset(-Me.pnlPrntBody.HorizontalScroll.Value, -Me.pnlPrntBody.VerticalScroll.Value)
                                        orderPanel(IptCtr).Location = newPoint_a
                                    Catch ex As Exception
                                        lstInfo.Items.Add(ex.Message)
                                    End Try
                                    Exit For
                                End If
                            Next
                        Next
                    Catch ex As Exception
                    End Try
                    ''//部分增加
                    UpanelY = MaxM * 72
                    ' UpanelY is MaxM*72, one slot below the row with order MaxM, so the new row
                    ' fills the freed gap when MaxM equals AddSousePno; with both 2 it lands at Y
                    ' 144.
                    Dim newPoint As New Point(0, UpanelY)
                    UpanelY = UpanelY + 72
                    newPoint.Offset(-Me.pnlPrntBody.HorizontalScroll.Value, -Me.pnlPrntBody.VerticalScroll.Value)
                    orderPanel(ctrCnt).Location = newPoint
                    pnlPrntBody.Controls.Add(orderPanel(ctrCnt))
                    pnlPrntBody.ScrollControlIntoView(orderPanel(ctrCnt))

                    orderPanel(ctrCnt).BackColor = Color.Black
                    Me.orderPanel(ctrCnt).RasterImageViewer1.BackColor = Color.Black

                    orderPanel(ctrCnt).Panel1.BackColor = Color.FromArgb(143, 136, 118)
                    orderPanel(ctrCnt).Label1.ForeColor = Color.White
                    orderPanel(ctrCnt).Label2.ForeColor = Color.White
                    orderPanel(ctrCnt).Label14.ForeColor = Color.White
                    orderPanel(ctrCnt).Label16.ForeColor = Color.White
                    orderPanel(ctrCnt).Label12.ForeColor = Color.White
                    orderPanel(ctrCnt).Label15.ForeColor = Color.White
                    Dim txtC As String
                    txtC = (Integer.Parse(text) + 1)
                    Me.lstPN2_4.Items.Add(orderPanel(ctrCnt).Name)
                End If
            Else
                ' With add_order off the new row is always appended after the last slot and keeps
                ' its default colours.
                LastPaneY = (orderPanel.Length - 1) * 72
                UpanelY = LastPaneY

                Dim newPoint_b As New Point(0, UpanelY)
                UpanelY = UpanelY + 72
                newPoint_b.Offset(-Me.pnlPrntBody.HorizontalScroll.Value, -Me.pnlPrntBody.VerticalScroll.Value)
                orderPanel(ctrCnt).Location = newPoint_b  '原本的uppanel通過
                pnlPrntBody.Controls.Add(orderPanel(ctrCnt))
                pnlPrntBody.ScrollControlIntoView(orderPanel(ctrCnt))
            End If

            '//執行排序
            If orderPanel.Length <> 0 Then '//排除卷數為0  長度從1開始 
                ' Renumbers each Label17 as the 1-based rank of its row's Y: the Ys are sorted and
                ' each is matched back to the first panel with that Y. Example: Ys 0, 144, 72 give
                ' orders 1, 3, 2.
                Dim uppt(orderPanel.Length - 1) As Integer
                Cursor.Current = Cursors.WaitCursor
                Dim iCtr_b As Integer
                Dim iCtr_c As Integer
                Dim Posy As Integer = 0
                Dim idxCtr As Integer = 0
                For iCtr_b = 0 To orderPanel.Length - 1
                    uppt(iCtr_b) = orderPanel(iCtr_b).Location.Y
                Next
                Array.Sort(uppt)
                For iCtr_c = 0 To uppt.Length - 1
                    Dim uPy As Integer = uppt(iCtr_c)
                    For iCtr_b = 0 To orderPanel.Length - 1
                        Posy = orderPanel(iCtr_b).Location.Y
                        If uPy = Posy Then
                            idxCtr = idxCtr + 1
                            orderPanel(iCtr_b).Label17.Text = idxCtr.ToString
                            Exit For
                        End If
                    Next
                Next
                Cursor.Current = Cursors.Default
            End If

            ' Scrolls the body to a fixed 72-pixel offset after every add, wherever the new row
            ' sits.
            pnlPrntBody.AutoScrollPosition = New Point(0, 72)


            ''//銃燄錴
            orderPanel(ctrCnt).Focus()
            ' gPanelNo advances so the next panel gets a fresh name; ctrCnt then equals the array
            ' length.
            gPanelNo = gPanelNo + 1
            ctrCnt = ctrCnt + 1

        Catch ex As Exception
            ' Errors raised after the ReDim leave the grown slot in the array.
            Me.lstPN2Info.Items.Add(ex.Message)
        End Try
    End Sub
    '學校用
    Public Sub orderPanel_Addpanel_school(ByVal text As String)
        ' Same steps as orderPanel_Addpanel, but rows are placed and scrolled in pnlSchool_Body;
        ' highlighted names still go to lstPN2_4.
        Dim AdCount As Integer
        If orderPanel.Length = Nothing Then Exit Sub '//排除卷數為0
        Try
            Dim MaxM = (Integer.Parse(orderPanel(Integer.Parse(text)).Label17.Text))
            AdCount = 0
            ctrCnt = orderPanel.Length
            ReDim Preserve orderPanel(ctrCnt)
            orderPanel(ctrCnt) = New DALNOLOR.puroduct
            orderPanel(ctrCnt).Name = gPanelNo
            orderPanel(ctrCnt).Label15.Text = uFname
            orderPanel(ctrCnt).purint_list.target_panel_name = gPanelNo.ToString
            AdCount = gPanelNo - ctrCnt
            orderPanel(ctrCnt).purint_list.target_ctrCnt = ctrCnt
            orderPanel(ctrCnt).purint_list.tar_Fname = uFname
            orderPanel(ctrCnt).purint_list.tar_Fpath = uFpath

            '//顯示縮圖
            Dim imgAssd As Leadtools.RasterImage
            If showThumb = True Then
                Try
                    Leadtools.Codecs.RasterCodecs.Startup()
                    imgAssd = codecs.ReadStamp(uFpath & "\" & uFname, 1)

                    If imgAssd Is Nothing Then
                        orderPanel(ctrCnt).RasterImageViewer1.Image = codecs.Load(uFpath & "\" & uFname)
                    Else
                        orderPanel(ctrCnt).RasterImageViewer1.Image = imgAssd
                        orderPanel(ctrCnt).RasterImageViewer1.Image = imgAssd
                    End If
                Catch ex As Exception
                    orderPanel(ctrCnt).RasterImageViewer1.Image = codecs.Load(uFpath & "\" & uFname)
                Finally
                    Leadtools.Codecs.RasterCodecs.Shutdown()
                End Try
            End If

            Me.orderPanel(ctrCnt).Size = New System.Drawing.Size(710, 72)

            '//增加主updown get UpanelY
            Dim LastPaneY As Integer = 0

            If add_order = True Then '//排序
                If AddSousePno = 0 Or AddSousePno + 1 = orderPanel.Length Then '//如果被選取項未增加
                    LastPaneY = (orderPanel.Length - 1) * 72
                    UpanelY = LastPaneY

                    Dim newPoint_c As New Point(0, UpanelY)
                    UpanelY = UpanelY + 72
                    ' Scroll offsets are taken from pnlSchool_Body, the panel these rows live in.
                    newPoint_c.Offset(-Me.pnlSchool_Body.HorizontalScroll.Value, -Me.pnlSchool_Body.VerticalScroll.Value)
                    orderPanel(ctrCnt).Location = newPoint_c
                    pnlSchool_Body.Controls.Add(orderPanel(ctrCnt))
                    pnlSchool_Body.ScrollControlIntoView(orderPanel(ctrCnt))

                    orderPanel(ctrCnt).BackColor = Color.Black
                    Me.orderPanel(ctrCnt).RasterImageViewer1.BackColor = Color.Black

                    orderPanel(ctrCnt).Panel1.BackColor = Color.FromArgb(143, 136, 118)
                    orderPanel(ctrCnt).Label1.ForeColor = Color.White
                    orderPanel(ctrCnt).Label2.ForeColor = Color.White
                    orderPanel(ctrCnt).Label14.ForeColor = Color.White
                    orderPanel(ctrCnt).Label16.ForeColor = Color.White
                    orderPanel(ctrCnt).Label12.ForeColor = Color.White
                    orderPanel(ctrCnt).Label15.ForeColor = Color.White
                    Me.lstPN2_4.Items.Add(orderPanel(ctrCnt).Name)
                Else '//如果被選取項被增加
                    Dim Ftext As Integer = AddSousePno
                    Dim iCtr As Integer = 0
                    Dim IptCtr As Integer = 0
                    Try
                        ' Same downward shift of rows ordered after AddSousePno, measured against
                        ' pnlSchool_Body's scroll.
                        For iCtr = (orderPanel.Length - 1) To 0 Step -1
                            '//取下一頁，原始頁
                            Dim rePn As Integer = 0
                            Dim NowProduct As String
                            For IptCtr = (orderPanel.Length - 1) To 0 Step -1
                                NowProduct = orderPanel(IptCtr).Label17.Text
                                If NowProduct = iCtr.ToString AndAlso Ftext < NowProduct Then
                                    rePn = Integer.Parse(orderPanel(IptCtr).Name)
                                    If AdCount > 0 Then
                                        AdCount = 1
                                    End If
                                    UpanelY = iCtr * 72
                                    Try    '//(排除排序順序不為順啟動增加造成上下排列錯誤)
                                        Dim newPoint_a As New Point(0, UpanelY)
                                        newPoint_a.Offset(-Me.pnlSchool_Body.HorizontalScroll.Value, -Me.pnlSchool_Body.VerticalScroll.Value)
                                        orderPanel(IptCtr).Location = newPoint_a
                                    Catch ex As Exception
                                        lstInfo.Items.Add(ex.Message)
                                    End Try
                                    Exit For
                                End If
                            Next
                        Next
                    Catch ex As Exception

                    End Try
                    ''//部分增加
                    UpanelY = MaxM * 72
                    ' Lands one slot below the row with order MaxM, as in the main version.
                    Dim newPoint As New Point(0, UpanelY)
                    UpanelY = UpanelY + 72
                    newPoint.Offset(-Me.pnlSchool_Body.HorizontalScroll.Value, -Me.pnlSchool_Body.VerticalScroll.Value)
                    orderPanel(ctrCnt).Location = newPoint
                    pnlSchool_Body.Controls.Add(orderPanel(ctrCnt))
                    pnlSchool_Body.ScrollControlIntoView(orderPanel(ctrCnt))

                    orderPanel(ctrCnt).BackColor = Color.Black
                    Me.orderPanel(ctrCnt).RasterImageViewer1.BackColor = Color.Black

                    orderPanel(ctrCnt).Panel1.BackColor = Color.FromArgb(143, 136, 118)
                    orderPanel(ctrCnt).Label1.ForeColor = Color.White
                    orderPanel(ctrCnt).Label2.ForeColor = Color.White
                    orderPanel(ctrCnt).Label14.ForeColor = Color.White
                    orderPanel(ctrCnt).Label16.ForeColor = Color.White
                    orderPanel(ctrCnt).Label12.ForeColor = Color.White
                    orderPanel(ctrCnt).Label15.ForeColor = Color.White
                    Dim txtC As String
                    txtC = (Integer.Parse(text) + 1)
                    Me.lstPN2_4.Items.Add(orderPanel(ctrCnt).Name)
                End If
            Else
                LastPaneY = (orderPanel.Length - 1) * 72
                UpanelY = LastPaneY

                Dim newPoint_b As New Point(0, UpanelY)
                UpanelY = UpanelY + 72
                newPoint_b.Offset(-Me.pnlSchool_Body.HorizontalScroll.Value, -Me.pnlSchool_Body.VerticalScroll.Value)
                orderPanel(ctrCnt).Location = newPoint_b  '原本的uppanel通過
                pnlSchool_Body.Controls.Add(orderPanel(ctrCnt))
                pnlSchool_Body.ScrollControlIntoView(orderPanel(ctrCnt))
            End If

            '//執行排序
            If orderPanel.Length <> 0 Then '//排除卷數為0  長度從1開始 
                ' Same rank-by-Y renumbering of Label17.
                Dim uppt(orderPanel.Length - 1) As Integer
                Cursor.Current = Cursors.WaitCursor
                Dim iCtr_b As Integer
                Dim iCtr_c As Integer
                Dim Posy As Integer = 0
                Dim idxCtr As Integer = 0
                For iCtr_b = 0 To orderPanel.Length - 1
                    uppt(iCtr_b) = orderPanel(iCtr_b).Location.Y
                Next
                Array.Sort(uppt)
                For iCtr_c = 0 To uppt.Length - 1
                    Dim uPy As Integer = uppt(iCtr_c)
                    For iCtr_b = 0 To orderPanel.Length - 1
                        Posy = orderPanel(iCtr_b).Location.Y
                        If uPy = Posy Then
                            idxCtr = idxCtr + 1
                            orderPanel(iCtr_b).Label17.Text = idxCtr.ToString
                            Exit For
                        End If
                    Next
                Next
                Cursor.Current = Cursors.Default
            End If

            ' Fixed 72-pixel scroll of the school body after every add.
            pnlSchool_Body.AutoScrollPosition = New Point(0, 72)


            ''//銃燄錴
            orderPanel(ctrCnt).Focus()
            gPanelNo = gPanelNo + 1
            ctrCnt = ctrCnt + 1

        Catch ex As Exception
            Me.lstPN2Info.Items.Add(ex.Message)
        End Try
    End Sub
    '刪除所有
    Public Sub orderPanel_DellAllpanel()
        Me.lstPN2_4.Items.Remove(Me.Name)

        ctrCnt = orderPanel.Length
        ' ctrCnt <> Nothing tests for a non-zero count. Panels are taken off pnlPrntBody and
        ' disposed; the array keeps its length with every slot set to Nothing, so code reading
        ' orderPanel afterwards meets null entries.
        If ctrCnt <> Nothing Then
            Dim iCtr As Integer = 0
            For iCtr = 0 To ctrCnt - 1
                Me.pnlPrntBody.Controls.Remove(orderPanel(iCtr))
                orderPanel(iCtr).Dispose()
                orderPanel(iCtr) = Nothing
            Next

            UpanelY = 0
            ctrCnt = 0

        End If
        ' All file and panel lists are cleared whether or not any panel existed.
        Me.lstPN2_2.Items.Clear()
        Me.lstPrntMain.Items.Clear()
        Me.lst_Sclool.Items.Clear()
        Me.lstPN2_6.Items.Clear()
        Me.lstPN2_4.Items.Clear()

        ' AllDel is set even when there were no panels to remove.
        AllDel = True

    End Sub
    ''' <summary>
    ''' text is a panel Name, the gPanelNo value given at creation. DelP stays False until removal
    ''' and renumbering finish; an exception leaves it False and logs to lstPN2Info. AddSousePno is
    ''' reset to 0 and then set to the removed panel's order, which the next add reads to choose
    ''' between append and insert.
    ''' </summary>
    Public Sub orderPanel_Dellpanel(ByVal text As String)
        DelP = False
        AddSousePno = Nothing
        If orderPanel.Length = Nothing Then Exit Sub
        ' With one panel left, removal becomes a full clear, which also empties every file list.
        If orderPanel.Length - 1 = 0 Then
            orderPanel_DellAllpanel()
            Exit Sub
        End If


        Try
            Dim iCt As Integer = 0
            Dim TextNo As Integer = 0
            ' If no Name matches, TextNo and AddSousePno stay 0, so the first array entry is the
            ' one removed.
            For iCt = 0 To orderPanel.Length - 1
                Dim T_name As String = ""
                T_name = orderPanel(iCt).Name
                If T_name = text Then
                    TextNo = iCt
                    AddSousePno = Integer.Parse(orderPanel(iCt).Label17.Text)
                    Exit For
                End If
            Next

            Me.lstPN2_4.Items.Remove(text)

            UpanelY = orderPanel(TextNo).Location.Y
            Dim LastPN As Integer = 0
            LastPN = Me.pnlPrntBody.VerticalScroll.Value


            ' ctrCnt becomes the count after this removal.
            ctrCnt = orderPanel.Length - 1

            Dim UftMain As String = ""
            Dim _Ctr As Integer = 0
            Dim _lintCtr As Integer = 0
            Dim Fndeq As Boolean = False
            Dim Fnam As String = ""
            Dim NewFname As String = ""

            ' Full path built as path\name; it is the key removed from both file lists below.
            UftMain = orderPanel(TextNo).purint_list.tar_Fpath & "\" & orderPanel(TextNo).purint_list.tar_Fname
            '//查詢是否同檔案

            For _Ctr = TextNo To TextNo
                ' The outer loop runs once, for the removed panel only. Sharing is judged by file
                ' name alone, so the same name in another folder counts as shared and keeps the
                ' list entries.
                Fnam = orderPanel(_Ctr).purint_list.tar_Fname
                NewFname = ""
                For _lintCtr = 0 To orderPanel.Length - 1
                    If _lintCtr <> _Ctr Then
                        NewFname = orderPanel(_lintCtr).purint_list.tar_Fname
                        If Fnam = NewFname Then
                            Fndeq = True
                            Exit For
                        End If
                    End If
                Next
                If Fndeq = True Then
                    Exit For
                End If
            Next

            '//清除同檔列表
            If Fndeq = False Then
                ' The file leaves both lists only when no other panel shares its file name.
                lstPN2_2.Items.Remove(UftMain)
                lstPN2_6.Items.Remove(UftMain)
            End If

            ' The control is detached and disposed before the array entry goes; the loops below
            ' read every remaining entry, so they rely on ArrayRemove leaving no Nothing slot.
            Me.pnlPrntBody.Controls.Remove(orderPanel(TextNo)) '從panel內移除UpDown1
            orderPanel(TextNo).Dispose()
            orderPanel(TextNo) = Nothing
            ArrayRemove(orderPanel, TextNo) '將Addpanel陣列刪除UpDown1


            '//判斷重新排列


            Dim Ftext As Integer = AddSousePno '移除的順序
            Dim iCtr As Integer = 0
            Dim IptCtr As Integer = 0
            Dim idxCtr As Integer = 0
            If orderPanel.Length >= TextNo Then
                '//取下一頁，原始頁
                Dim rePn As Integer = 0
                Dim rePn_min As Integer = TextNo
                Dim NowProduct As String
                Dim rePn_minCenter As Integer = 0
                ' Pulls each later row up one slot: the row with order Ftext+1 goes to the freed
                ' slot (Ftext-1)*72 and Ftext advances. With orders 1-5 and order 2 removed,
                ' orders 3, 4, 5 move to Y 72, 144, 216. The range ends at Length+1 because the
                ' old highest order is one more than the new count.
                For iCtr = (Ftext + 1) To orderPanel.Length + 1
                    rePn_minCenter = 0
                    For IptCtr = 0 To orderPanel.Length - 1
                        NowProduct = orderPanel(IptCtr).Label17.Text
                        rePn = Integer.Parse(orderPanel(IptCtr).Name)   '填原位
                        If NowProduct = iCtr.ToString Then
                            If rePn < rePn_min Then
                                rePn_min = rePn '//order + 1
                            End If
                            rePn_minCenter = Integer.Parse(orderPanel(IptCtr).Name)
                            UpanelY = (Ftext - 1) * 72
                            Ftext = Ftext + 1
                            Dim newPoint_a As New Point(0, UpanelY)
                            ' Same scroll correction as in the add routines, so rows land at
                            ' content positions.
                            newPoint_a.Offset(-Me.pnlPrntBody.HorizontalScroll.Value, -Me.pnlPrntBody.VerticalScroll.Value)
                            orderPanel(IptCtr).Location = newPoint_a
                            rePn_min = rePn_min + 1
                            Exit For
                        End If
                    Next
                Next
            End If

            '//重整順序
            If orderPanel.Length <> 0 Then '//排除卷數為0  長度從1開始
                Cursor.Current = Cursors.WaitCursor
                Dim MaxY As Integer = 0
                Dim PosY As Integer = 0
                Dim Ye As Integer = 0
                Dim Lip As Integer = 0
                ' Renumbers by slot rather than by sorting: for slot MaxY it adds the vertical
                ' scroll back to each displayed Y and gives the first row at MaxY*72 the order
                ' MaxY+1. Rows not sitting on a multiple of 72 keep their old number. Example:
                ' scroll 144 and displayed Y -72 give content Y 72, so order 2.
                For MaxY = 0 To orderPanel.Length - 1
                    PosY = MaxY * 72
                    For Lip = 0 To orderPanel.Length - 1
                        Ye = orderPanel(Lip).Location.Y + Me.pnlPrntBody.VerticalScroll.Value
                        If PosY = Ye Then
                            idxCtr = MaxY + 1
                            orderPanel(Lip).Label17.Text = idxCtr.ToString
                            Exit For
                        End If

                    Next
                Next
            End If

            ' Reached only when nothing above threw, so DelP True means the removal and
            ' renumbering finished.
            DelP = True

        Catch ex As Exception
            Me.lstPN2Info.Items.Add(ex.Message)
        End Try
    End Sub
#End Region

End Class
