' Rebuilds the album order form from the product chosen in ComboBox6 as one cascade of lookups.
' The size, page, cover, inner texture, lamination and template choices become comma-wrapped keys
' for the stages after them. Each stage runs a DataTable.Select over a table of ALBUM_DBDataSet,
' fills a combo box with the distinct values it finds (via CheckSameItem) and selects the first or
' remembered one. Most stages also set their label from the first row's LABEL or a fixed fallback,
' and show or hide their controls. Because later filters read the Text of combo boxes filled
' earlier, the order of the blocks is part of the logic. Every stage has its own Try block whose
' failures are only appended to lstInfo, so the cascade carries on with whatever the controls
' still hold.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    '######################################################################################


    Private Sub Quely_ALL_ALBUM()
        ' The product name drives every stage. The quantity stages also read ComboBox6.Text
        ' directly, through Old_Order_NUM.
        Dim Search_Name As String = ComboBox6.Text '商品名 

        Dim Option_name As String

        ' An empty product selection falls back to a fixed default name, so the cascade always has
        ' a product to search for.
        If Search_Name = "" Then Search_Name = "スタジオアルバム"
        ' Wrapping in commas turns the name into a whole-entry key for comma-separated columns.
        ' For example, "A" becomes ",A,", so LIKE '%,A,%' matches ",B,A," but not ",AB,". After
        ' this line Search_Name always holds at least ",,", so every later Search_Name <> "" test
        ' is true.
        Search_Name = "," & Search_Name & ","

        Dim Old_Suuryou_name As String
        Dim Search_CSV_DATA_ALBUM_AL_SIZE() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_SIZERow
        Dim Search_CSV_DATA_ALBUM_AL_PAGE() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_PAGERow
        Dim Search_CSV_DATA_ALBUM_AL_HYOU_AUTOADD() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDRow
        Dim Search_CSV_DATA_ALBUM_AL_HYOU_ID() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_IDRow
        Dim Search_CSV_DATA_ALBUM_AL_BOX() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOXRow
        Dim Search_CSV_DATA_ALBUM_AL_MINI() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINIRow
        Dim Search_CSV_DATA_ALBUM_AL_HYOU_COL() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_COLRow
        Dim Search_CSV_DATA_ALBUM_AL_HYOU_TEMP() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPRow
        Dim Search_CSV_DATA_ALBUM_AL_OPT() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPTRow
        Dim Search_CSV_DATA_ALBUM_AL_ORDER_NUM() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ORDER_NUMRow
        Dim Search_CSV_DATA_ALBUM_AL_HYOU_SECOL() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLRow
        Dim Search_CSV_DATA_ALBUM_AL_BASE_COL() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BASE_COLRow
        Dim Search_CSV_DATA_ALBUM_AL_ORDER_NUM_WK() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ORDER_NUMRow
        Dim Search_CSV_DATA_ALBUM_AL_IN_MEN() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_MENRow
        Dim Search_CSV_DATA_ALBUM_AL_IN_UVMEN() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_UVMENRow
        Dim Search_CSV_DATA_ALBUM_AL_BB_STYLE() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BB_STYLERow
        Dim Search_CSV_DATA_ALBUM_AL_ALBUM_CODE() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ALBUM_CODERow
        Dim Search_CSV_DATA_ALBUM_AL_HYOU() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOURow
        Dim Search_CSV_DATA_ALBUM_AL_HYOU_WK() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOURow

        Dim i As Integer
        Dim Sapline As String
        Try

            If Search_Name <> "" Then
                ' This LIKE has no % wildcards, so only size rows whose ALBM_NM is exactly the
                ' comma-wrapped product are returned. Later stages use '%...%' instead and also
                ' accept a product listed among others.
                Search_CSV_DATA_ALBUM_AL_SIZE = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_SIZE.Select("ALBM_NM LIKE '" & Search_Name & "'", SortPater)


                ' When no size rows match, ComboBox7 keeps its previous items, text and
                ' visibility. The size key built below then comes from that earlier selection.
                If Search_CSV_DATA_ALBUM_AL_SIZE.Length > 0 Then
                    lbl_ALBUM_AL_SIZE.Visible = True
                    ComboBox7.Visible = True

                    i = 0
                    ComboBox7.Items.Clear()
                    Dim NewSz_Name As String = ""
                    For i = 0 To Search_CSV_DATA_ALBUM_AL_SIZE.Length - 1
                        ' GetSizeName turns each stored SZ_NM into the text shown in the list, and
                        ' CheckSameItem keeps repeated sizes out of it.
                        NewSz_Name = GetSizeName(Search_CSV_DATA_ALBUM_AL_SIZE(i).SZ_NM)
                        If CheckSameItem(ComboBox7, NewSz_Name) = False Then ComboBox7.Items.Add(NewSz_Name)
                    Next
                    ComboBox7.Text = ComboBox7.Items.Item(0)
                End If
            Else
                lbl_ALBUM_AL_SIZE.Visible = False
                ComboBox7.Visible = False
            End If
        Catch ex As Exception
            Me.lstInfo.Items.Add(ex.Message)
        End Try

        ' The displayed size is passed back through GetSizeCher, and the result, wrapped in
        ' commas, becomes Sapline. Sapline is the size key for every later size-dependent filter.
        Dim AlbumSz_Name As String = GetSizeCher(ComboBox7.Text)

        Sapline = AlbumSz_Name
        Sapline = "," & Sapline & ","

        Try
            ' Sapline always holds at least its two commas, so this condition depends on
            ' Search_Name alone.
            If Search_Name <> "" And Sapline <> "" Then

                ' Pages match when their SZ_NM lists the chosen size, or when SZ_NM is exactly
                ' ",0,", which makes a row apply to every size.
                Search_CSV_DATA_ALBUM_AL_PAGE = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_PAGE.Select("ALBM_NM LIKE '%" & Search_Name & "%' AND (SZ_NM LIKE '%" & Sapline & "%' OR SZ_NM = ',0,')", SortPater)

                If Search_CSV_DATA_ALBUM_AL_PAGE.Length > 0 Then

                    ComboBox8.Visible = True
                    lbl_ALBUM_AL_PAGE.Visible = True
                    Dim checkPage As Boolean
                    Dim oldPage_i As Integer
                    checkPage = False
                    i = 0
                    ComboBox8.Items.Clear()
                    Dim Page_Name1 As String = ""
                    Dim NEPage As String
                    Dim arrPage As Boolean
                    Dim arrPageName() As String
                    arrPage = False
                    ' arrPageName gets one slot per page row, so it can be sorted on its own
                    ' without disturbing the row array.
                    ReDim arrPageName(Search_CSV_DATA_ALBUM_AL_PAGE.Length - 1)
                    ' Only the first row decides whether the page names are treated as "nnP"
                    ' counts. If a later row's name does not parse as a number once its P is
                    ' removed, Int32.Parse throws. The Catch below then logs the error and
                    ' ComboBox8 is left partly filled.
                    If Search_CSV_DATA_ALBUM_AL_PAGE(0).PG_NM.Contains("P") = True Then
                        For i = 0 To Search_CSV_DATA_ALBUM_AL_PAGE.Length - 1
                            NEPage = Search_CSV_DATA_ALBUM_AL_PAGE(i).PG_NM
                            NEPage = NEPage.Replace("P", "")
                            ' Padding to three digits makes the string sort numeric. For example,
                            ' "8P", "120P" and "24P" become "008", "120" and "024", which sort and
                            ' display as 8P, 24P, 120P. A four-digit count such as "1000" stays
                            ' unpadded and sorts before "120".
                            NEPage = NEPage.PadLeft(3, "0"c)
                            arrPageName(i) = NEPage
                        Next
                        Array.Sort(arrPageName)
                        For i = 0 To arrPageName.Length - 1
                            ' Int32.Parse drops the padding again, so "008" becomes 8 and is shown
                            ' as "8P".
                            Page_Name1 = Int32.Parse(arrPageName(i)) & "P"
                            If CheckSameItem(ComboBox8, Page_Name1) = False Then ComboBox8.Items.Add(Page_Name1)
                        Next
                    Else
                        ' Page names without a P are added in the row order given by SortPater,
                        ' with duplicates skipped.
                        For i = 0 To Search_CSV_DATA_ALBUM_AL_PAGE.Length - 1
                            If CheckSameItem(ComboBox8, Search_CSV_DATA_ALBUM_AL_PAGE(i).PG_NM) = False Then ComboBox8.Items.Add(Search_CSV_DATA_ALBUM_AL_PAGE(i).PG_NM)
                        Next
                    End If

                    ' OldPage is restored only if the rebuilt list still offers it. Otherwise the
                    ' first page is chosen. For example, a previous "24P" survives a size change
                    ' only if the new size also has 24P.
                    If OldPage <> "" Then
                        oldPage_i = 0
                        For oldPage_i = 0 To ComboBox8.Items.Count - 1
                            If ComboBox8.Items.Item(oldPage_i) = OldPage Then
                                checkPage = True
                                Exit For
                            End If
                        Next
                        If checkPage = True Then
                            ComboBox8.Text = OldPage
                        Else
                            ComboBox8.Text = ComboBox8.Items.Item(0)
                        End If
                    Else
                        ComboBox8.Text = ComboBox8.Items.Item(0)
                    End If
                Else
                    ComboBox8.Visible = False
                    lbl_ALBUM_AL_PAGE.Visible = False
                End If
            End If


        Catch ex As Exception
            Me.lstInfo.Items.Add(ex.Message)
        End Try

        'Custom Variables

        Dim Opt1_Name As String = ""
        ' grpOption1 and ComboBox15 are refreshed later in this method, so this reads the color
        ' chosen by the previous run. When the group is hidden, Opt1_Name stays "" and the filter
        ' below becomes CLR_NM LIKE '%%'.
        If grpOption1.Visible = True Then Opt1_Name = ComboBox15.Text

        Try
            If Search_Name <> "" Then
                ' Opt1_Name is not comma-wrapped here, so CLR_NM matches on any substring. A
                ' CLR_NM of exactly '0' matches every color. With "ID DESC", the newest row
                ' supplies both the first list entry and the label.
                Search_CSV_DATA_ALBUM_AL_BASE_COL = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BASE_COL.Select("ALBM_NM LIKE '%" & Search_Name & "%' AND (CLR_NM LIKE '%" & Opt1_Name & "%' OR CLR_NM  = '0')", "ID DESC")

                If Search_CSV_DATA_ALBUM_AL_BASE_COL.Length > 0 Then

                    lbl_ALBUM_AL_BASE_COL.Visible = True
                    ComboBox2.Visible = True

                    i = 0
                    ComboBox2.Items.Clear()

                    For i = 0 To Search_CSV_DATA_ALBUM_AL_BASE_COL.Length - 1
                        If CheckSameItem(ComboBox2, Search_CSV_DATA_ALBUM_AL_BASE_COL(i).BS_COL) = False Then ComboBox2.Items.Add(Search_CSV_DATA_ALBUM_AL_BASE_COL(i).BS_COL)
                    Next
                    ComboBox2.Text = ComboBox2.Items.Item(0)

                    If Search_CSV_DATA_ALBUM_AL_BASE_COL(0).LABEL <> "" Then
                        lbl_ALBUM_AL_BASE_COL.Text = Search_CSV_DATA_ALBUM_AL_BASE_COL(0).LABEL
                    Else
                        lbl_ALBUM_AL_BASE_COL.Text = "土台紙色"
                    End If

                Else
                    lbl_ALBUM_AL_BASE_COL.Visible = False
                    ComboBox2.Visible = False
                    ' When no base colors apply, the code box is blanked, so no code from an
                    ' earlier product stays on the form.
                    txt_ALBUM_AL_BASE_COL_CODE.Text = ""
                End If
            End If
        Catch ex As Exception
            Me.lstInfo.Items.Add(ex.Message)
        End Try


        Dim Old_Order_NUM As String

        ' Old_Order_NUM is the raw product text without commas or the default name. An empty
        ' ComboBox6 therefore searches for an empty ALBM_NM here, while the other stages use the
        ' default.
        Old_Order_NUM = ComboBox6.Text

        Try
            If Search_Name <> "" Then

                ' LIKE without wildcards compares the whole ALBM_NM with the plain product name.
                ' When no row matches, the quantity labels and controls are left as they were
                ' until the second quantity lookup further down.
                Search_CSV_DATA_ALBUM_AL_ORDER_NUM_WK = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ORDER_NUM.Select("ALBM_NM LIKE '" & Old_Order_NUM & "'")

                If Search_CSV_DATA_ALBUM_AL_ORDER_NUM_WK.Length > 0 Then

                    If Search_CSV_DATA_ALBUM_AL_ORDER_NUM_WK(0).LABEL <> "" Then
                        lbl_DATA_ALBUM_AL_ORDER_NUM.Text = Search_CSV_DATA_ALBUM_AL_ORDER_NUM_WK(0).LABEL
                    Else
                        lbl_DATA_ALBUM_AL_ORDER_NUM.Text = "数量"
                    End If

                    If Search_CSV_DATA_ALBUM_AL_ORDER_NUM_WK(0).UNIT_NM <> "" Then
                        lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT.Text = Search_CSV_DATA_ALBUM_AL_ORDER_NUM_WK(0).UNIT_NM
                    Else
                        lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT.Text = "冊"
                    End If

                    ' TYPE picks the quantity input. An empty TYPE shows ComboBox4. "1" and "2"
                    ' show TextBox13 preset to "1" or "0". Any other value leaves both controls
                    ' untouched in this block.
                    If Search_CSV_DATA_ALBUM_AL_ORDER_NUM_WK(0).TYPE = "" Then
                        ComboBox4.Visible = True
                        TextBox13.Visible = False

                    ElseIf Search_CSV_DATA_ALBUM_AL_ORDER_NUM_WK(0).TYPE = "1" Then
                        ComboBox4.Visible = False
                        TextBox13.Visible = True
                        TextBox13.Text = "1"

                    ElseIf Search_CSV_DATA_ALBUM_AL_ORDER_NUM_WK(0).TYPE = "2" Then
                        ComboBox4.Visible = False
                        TextBox13.Visible = True
                        TextBox13.Text = "0"

                    End If
                End If
            End If
        Catch ex As Exception
            Me.lstInfo.Items.Add(ex.Message)
        End Try


        Try
            If Search_Name <> "" And Sapline <> "" Then
                ' Covers use the same size rule as pages, so a cover row with SZ_NM ",0," is
                ' offered for every size.
                Search_CSV_DATA_ALBUM_AL_HYOU = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU.Select("ALBM_NM LIKE '%" & Search_Name & "%' AND (SZ_NM LIKE '%" & Sapline & "%' OR SZ_NM = ',0,')", SortPater)

                If Search_CSV_DATA_ALBUM_AL_HYOU.Length > 0 Then

                    lbl_DATA_ALBUM_AL_HYOU.Visible = True
                    Hyoushi_nameComboBox.Visible = True

                    i = 0
                    Hyoushi_nameComboBox.Items.Clear()

                    For i = 0 To Search_CSV_DATA_ALBUM_AL_HYOU.Length - 1
                        If CheckSameItem(Hyoushi_nameComboBox, Search_CSV_DATA_ALBUM_AL_HYOU(i).CVR_NM) = False Then Hyoushi_nameComboBox.Items.Add(Search_CSV_DATA_ALBUM_AL_HYOU(i).CVR_NM)
                    Next

                    If Search_CSV_DATA_ALBUM_AL_HYOU(0).LABEL <> "" Then
                        lbl_DATA_ALBUM_AL_HYOU.Text = Search_CSV_DATA_ALBUM_AL_HYOU(0).LABEL
                    Else
                        lbl_DATA_ALBUM_AL_HYOU.Text = "表紙"
                    End If
                    ' The first cover becomes the current one, and its text feeds Hyou_Col and the
                    ' exclusion checks further down.
                    Hyoushi_nameComboBox.Text = Hyoushi_nameComboBox.Items.Item(0)

                Else
                    lbl_DATA_ALBUM_AL_HYOU.Visible = False
                    Hyoushi_nameComboBox.Visible = False
                    ' Clearing the items as well as hiding the box means Hyou_Col below is built
                    ' from whatever text remains after the clear.
                    Hyoushi_nameComboBox.Items.Clear()
                End If
            Else
                Hyoushi_nameComboBox.Visible = False
                lbl_DATA_ALBUM_AL_HYOU.Visible = False

            End If
        Catch ex As Exception
            Me.lstInfo.Items.Add(ex.Message)
        End Try


        Dim Hyou_Col As String
        Hyou_Col = Hyoushi_nameComboBox.Text
        ' Hyou_Col is taken only after the cover list has been rebuilt, so all later cover filters
        ' follow the freshly chosen cover.
        Hyou_Col = "," & Hyou_Col & ","


        Try
            If Search_Name <> "" Then
                ' CVR_NM is compared with the plain cover text by "=", so cover rows hold one
                ' cover name each. Because no sort is given, the option code comes from the first
                ' match in table order.
                Search_CSV_DATA_ALBUM_AL_HYOU_WK = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU.Select("ALBM_NM LIKE '%" & Search_Name & "%' AND (SZ_NM LIKE '%" & Sapline & "%' OR SZ_NM = ',0,') AND CVR_NM = '" & Hyoushi_nameComboBox.Text & "'")

                If Search_CSV_DATA_ALBUM_AL_HYOU_WK.Length > 0 Then
                    txt_DATA_ALBUM_AL_HYOU.Text = Search_CSV_DATA_ALBUM_AL_HYOU_WK(0).OPTION_CD
                Else
                    txt_DATA_ALBUM_AL_HYOU.Text = ""
                End If
            End If
        Catch ex As Exception
            Me.lstInfo.Items.Add(ex.Message)
        End Try


        Try
            If Search_Name <> "" Then
                ' Auto-add rows need a comma-wrapped match on product, size and cover, with no
                ' ",0," catch-all. When nothing matches, both the name and the code boxes are
                ' blanked.
                Search_CSV_DATA_ALBUM_AL_HYOU_AUTOADD = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADD.Select("ALBM_NM LIKE '%" & Search_Name & "%' AND SZ_NM LIKE '%" & Sapline & "%' AND CVR_NM LIKE '%" & Hyou_Col & "%'")

                If Search_CSV_DATA_ALBUM_AL_HYOU_AUTOADD.Length > 0 Then
                    txt_DATA_ALBUM_AL_HYOU_AUTOADD_NM.Text = Search_CSV_DATA_ALBUM_AL_HYOU_AUTOADD(0).ADD_OPTN_NM
                    txt_DATA_ALBUM_AL_HYOU_AUTOADD_CODE.Text = Search_CSV_DATA_ALBUM_AL_HYOU_AUTOADD(0).OPTION_CD
                Else
                    txt_DATA_ALBUM_AL_HYOU_AUTOADD_NM.Text = ""
                    txt_DATA_ALBUM_AL_HYOU_AUTOADD_CODE.Text = ""
                End If
            End If
        Catch ex As Exception
            Me.lstInfo.Items.Add(ex.Message)
        End Try

        Try
            If Search_Name <> "" And Sapline <> "" Then

                ' CVR_NM LIKE '%!%' also fetches rows that carry a "!" exclusion entry. The loop
                ' then drops them only for the cover they name.
                Search_CSV_DATA_ALBUM_AL_IN_MEN = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_MEN.Select("ALBM_NM LIKE '" & Search_Name & "' AND (SZ_NM LIKE '%" & Sapline & "%' OR SZ_NM = ',0,') AND (CVR_NM LIKE '%" & Hyou_Col & "%' OR CVR_NM = ',0,' OR CVR_NM LIKE '%!%')", "ID DESC")

                If Search_CSV_DATA_ALBUM_AL_IN_MEN.Length > 0 Then

                    mensituComboBox.Visible = True
                    lbl_ALBUM_AL_IN_MEN.Visible = True

                    i = 0
                    mensituComboBox.Items.Clear()
                    Dim texrName As String = ""
                    For i = 0 To Search_CSV_DATA_ALBUM_AL_IN_MEN.Length - 1
                        Dim CVR_NM As String = Search_CSV_DATA_ALBUM_AL_IN_MEN(i).CVR_NM
                        If CheckSameItem(mensituComboBox, Search_CSV_DATA_ALBUM_AL_IN_MEN(i).TXTR_NM) = False Then
                            ' An entry ",!X," keeps a texture out when the current cover is X. For
                            ' example, with cover "Cloth", a row whose CVR_NM is ",!Cloth," is
                            ' skipped, but the same row is offered under any other cover.
                            If CVR_NM.Contains(",!" & Hyoushi_nameComboBox.Text & ",") = False Then
                                mensituComboBox.Items.Add(Search_CSV_DATA_ALBUM_AL_IN_MEN(i).TXTR_NM)
                            End If
                        End If
                    Next

                    ' The label comes from row 0 even if that row was excluded from the list. If
                    ' every row was excluded, the Items.Item(0) read below throws, and the error
                    ' is only logged.
                    If Search_CSV_DATA_ALBUM_AL_IN_MEN(0).LABEL <> "" Then
                        lbl_ALBUM_AL_IN_MEN.Text = Search_CSV_DATA_ALBUM_AL_IN_MEN(0).LABEL
                    Else
                        lbl_ALBUM_AL_IN_MEN.Text = "中面質"
                    End If
                    mensituComboBox.Text = mensituComboBox.Items.Item(0)

                Else
                    mensituComboBox.Visible = False
                    lbl_ALBUM_AL_IN_MEN.Visible = False
                    txt_ALBUM_AL_IN_MEN_CODE.Text = ""
                End If

            End If
        Catch ex As Exception
            Me.lstInfo.Items.Add(ex.Message)
        End Try


        Dim Mensitu_name As String

        Mensitu_name = mensituComboBox.Text
        ' The chosen texture, wrapped in commas, filters the lamination, binding style and album
        ' code lookups.
        Mensitu_name = "," & Mensitu_name & ","

        Try
            If Search_Name <> "" And Sapline <> "" Then
                ' Laminations must fit the size, the texture and the cover, with ",0," acting as a
                ' catch-all in each column. The same "!" exclusion rule is used as for textures.
                Search_CSV_DATA_ALBUM_AL_IN_UVMEN = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_UVMEN.Select("ALBM_NM LIKE '" & Search_Name & "' AND (SZ_NM LIKE '%" & Sapline & "%' OR SZ_NM = ',0,') AND (TXTR_NM LIKE '%" & Mensitu_name & "%' OR TXTR_NM =',0,') AND (CVR_NM LIKE '%" & Hyou_Col & "%' OR CVR_NM = ',0,' OR CVR_NM LIKE '%!%')", SortPater)

                If Search_CSV_DATA_ALBUM_AL_IN_UVMEN.Length > 0 Then

                    ComboBox9.Visible = True
                    lbl_ALBUM_AL_IN_UVMEN.Visible = True

                    i = 0
                    ComboBox9.Items.Clear()
                    Dim texrName As String = ""
                    For i = 0 To Search_CSV_DATA_ALBUM_AL_IN_UVMEN.Length - 1
                        Dim CVR_NM As String = Search_CSV_DATA_ALBUM_AL_IN_UVMEN(i).CVR_NM
                        If CheckSameItem(ComboBox9, Search_CSV_DATA_ALBUM_AL_IN_UVMEN(i).LMNT_NM) = False Then
                            If CVR_NM.Contains(",!" & Hyoushi_nameComboBox.Text & ",") = False Then
                                ComboBox9.Items.Add(Search_CSV_DATA_ALBUM_AL_IN_UVMEN(i).LMNT_NM)
                            End If
                        End If
                    Next

                    If Search_CSV_DATA_ALBUM_AL_IN_UVMEN(0).LABEL <> "" Then
                        lbl_ALBUM_AL_IN_UVMEN.Text = Search_CSV_DATA_ALBUM_AL_IN_UVMEN(0).LABEL
                    Else
                        lbl_ALBUM_AL_IN_UVMEN.Text = "中ページラミネート"
                    End If
                    ComboBox9.Text = ComboBox9.Items.Item(0)

                Else
                    ComboBox9.Visible = False
                    lbl_ALBUM_AL_IN_UVMEN.Visible = False
                    txt_ALBUM_AL_IN_UVMEN_CODE.Text = ""
                End If


            End If
        Catch ex As Exception
            Me.lstInfo.Items.Add(ex.Message)

        End Try

        Dim In_UV_MEN_Name As String = ComboBox9.Text
        ' The lamination key is built after ComboBox9 has been refilled or hidden. A hidden box
        ' still passes its last text on to the album code and minibook filters.
        In_UV_MEN_Name = "," & In_UV_MEN_Name & ","


        ' Option_name is never assigned before this point. VB compares a Nothing string as equal
        ' to "", so this always limits binding styles to rows whose ALBM_OPTION_NM is '0'.
        If Option_name = "" Then Option_name = " AND ALBM_OPTION_NM = '0'"
        Try
            If Search_Name <> "" And Sapline <> "" Then


                ' Here the LMNT_NM column is matched against the texture key, not the lamination
                ' key. Sizes are read from ALBM_SZ in this table.
                Search_CSV_DATA_ALBUM_AL_BB_STYLE = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BB_STYLE.Select("ALBM_NM LIKE '" & Search_Name & "' AND (ALBM_SZ LIKE '%" & Sapline & "%' OR ALBM_SZ = ',0,') AND (LMNT_NM LIKE '%" & Mensitu_name & "%' OR LMNT_NM =',0,')" & Option_name, "ID DESC")


                If Search_CSV_DATA_ALBUM_AL_BB_STYLE.Length > 0 Then
                    cmb_DATA_ALBUM_AL_BB_STYLE.Visible = True
                    lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Visible = True
                    i = 0
                    cmb_DATA_ALBUM_AL_BB_STYLE.Items.Clear()
                    Dim Bind_Name As String = ""
                    For i = 0 To Search_CSV_DATA_ALBUM_AL_BB_STYLE.Length - 1
                        If CheckSameItem(cmb_DATA_ALBUM_AL_BB_STYLE, Search_CSV_DATA_ALBUM_AL_BB_STYLE(i).STYLE_NM) = False Then cmb_DATA_ALBUM_AL_BB_STYLE.Items.Add(Search_CSV_DATA_ALBUM_AL_BB_STYLE(i).STYLE_NM)
                    Next

                    If Search_CSV_DATA_ALBUM_AL_BB_STYLE(0).LABEL <> "" Then
                        lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Text = Search_CSV_DATA_ALBUM_AL_BB_STYLE(0).LABEL
                    Else
                        lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Text = "製本スタイル"
                    End If
                    cmb_DATA_ALBUM_AL_BB_STYLE.Text = cmb_DATA_ALBUM_AL_BB_STYLE.Items.Item(0)


                Else
                    cmb_DATA_ALBUM_AL_BB_STYLE.Visible = False
                    lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Visible = False
                    txt_DATA_ALBUM_AL_BB_STYLE_code.Text = ""
                End If
            End If
        Catch ex As Exception
            Me.lstInfo.Items.Add(ex.Message)
        End Try

        ' The page key is taken after ComboBox8 was rebuilt, so the album code, minibook and
        ' option filters use the current page.
        Dim Page_name As String = ComboBox8.Text

        Page_name = "," & Page_name & ","


        Try
            If Search_Name <> "" And Sapline <> "" Then

                ' The album code must agree with all six selections at once, and any column may
                ' hold ",0," to accept every value. Because no sort is given, the codes come from
                ' the first matching row in table order.
                Search_CSV_DATA_ALBUM_AL_ALBUM_CODE = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ALBUM_CODE.Select("ALBM_NM LIKE '" & Search_Name & "' AND (ALBM_SZ LIKE '%" & Sapline & "%' OR ALBM_SZ = ',0,') AND (PG_NM LIKE '%" & Page_name & "%' OR PG_NM = ',0,') AND (TXTR_NM LIKE '%" & Mensitu_name & "%' OR TXTR_NM = ',0,') AND (LMNT_NM LIKE '%" & In_UV_MEN_Name & "%' OR LMNT_NM = ',0,') AND (CVR_NM LIKE '%" & Hyou_Col & "%' OR CVR_NM = ',0,')")

                If Search_CSV_DATA_ALBUM_AL_ALBUM_CODE.Length > 0 Then
                    DATA_ALBUM_AL_ALBUM_CODE.Text = Search_CSV_DATA_ALBUM_AL_ALBUM_CODE(0).ALBM_CD
                    DATA_ALBUM_AL_ALBUM_CODE_2.Text = Search_CSV_DATA_ALBUM_AL_ALBUM_CODE(0).RPRNT_CD
                Else
                    DATA_ALBUM_AL_ALBUM_CODE.Text = ""
                    DATA_ALBUM_AL_ALBUM_CODE_2.Text = ""

                End If


            End If
        Catch ex As Exception
            Me.lstInfo.Items.Add(ex.Message)
        End Try


        Dim OptCode_Hyou1_Name As String = ""


        Try
            ' When the cover option code is empty, txt_DATA_ALBUM_AL_HYOU_ID is cleared.
            If Search_Name <> "" And txt_DATA_ALBUM_AL_HYOU.Text <> "" Then
                OptCode_Hyou1_Name = txt_DATA_ALBUM_AL_HYOU.Text

                ' The cover ID is found from the cover option code set above together with the
                ' comma-wrapped cover. It does not depend on the product or size directly.
                Search_CSV_DATA_ALBUM_AL_HYOU_ID = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_ID.Select("OPTION_CD = '" & OptCode_Hyou1_Name & "' AND CVR_NM LIKE '%" & Hyou_Col & "%'")

                If Search_CSV_DATA_ALBUM_AL_HYOU_ID.Length > 0 Then
                    txt_DATA_ALBUM_AL_HYOU_ID.Text = Search_CSV_DATA_ALBUM_AL_HYOU_ID(0).CVR_ID
                Else
                    txt_DATA_ALBUM_AL_HYOU_ID.Text = ""
                End If

            Else
                txt_DATA_ALBUM_AL_HYOU_ID.Text = ""
            End If
        Catch ex As Exception
            Me.lstInfo.Items.Add(ex.Message)
        End Try


        'Box Variables
        Try
            If Search_Name <> "" And Sapline <> "" Then

                ' "ID ASC" makes the oldest matching box row the default choice. When no boxes
                ' apply, only the group is hidden and Box_nameComboBox keeps its old items.
                Search_CSV_DATA_ALBUM_AL_BOX = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOX.Select("ALBM_NM LIKE '%" & Search_Name & "%' AND (ALBM_SZ LIKE '%" & Sapline & "%' OR ALBM_SZ = ',0,')", "ID ASC")

                If Search_CSV_DATA_ALBUM_AL_BOX.Length > 0 Then
                    GroupBox2.Visible = True

                    Box_nameComboBox.Items.Clear()
                    i = 0
                    Dim BOX_Name As String = ""
                    For i = 0 To Search_CSV_DATA_ALBUM_AL_BOX.Length - 1
                        If CheckSameItem(Box_nameComboBox, Search_CSV_DATA_ALBUM_AL_BOX(i).BOX_NM) = False Then Box_nameComboBox.Items.Add(Search_CSV_DATA_ALBUM_AL_BOX(i).BOX_NM)
                    Next
                    Box_nameComboBox.Text = Box_nameComboBox.Items.Item(0)
                Else

                    GroupBox2.Visible = False
                End If

            End If
        Catch ex As Exception
            Me.lstInfo.Items.Add(ex.Message)
        End Try


        Try
            If Search_Name <> "" And Sapline <> "" Then
                ' Minibooks depend on the product, size, page and lamination keys. An empty result
                ' also hides ComboBox12.
                Search_CSV_DATA_ALBUM_AL_MINI = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINI.Select("ALBM_NM LIKE '%" & Search_Name & "%' AND (ALBM_SZ LIKE '%" & Sapline & "%' OR ALBM_SZ = ',0,') AND (PG_NM LIKE '%" & Page_name & "%'  OR PG_NM = ',0,') AND (IN_UVMEN_NM LIKE '%" & In_UV_MEN_Name & "%' OR IN_UVMEN_NM = ',0,')", "ID ASC")


                If Search_CSV_DATA_ALBUM_AL_MINI.Length > 0 Then

                    i = 0
                    GroupBox4.Visible = True
                    MinibookComboBox.Items.Clear()
                    For i = 0 To Search_CSV_DATA_ALBUM_AL_MINI.Length - 1
                        If CheckSameItem(MinibookComboBox, Search_CSV_DATA_ALBUM_AL_MINI(i).MNBK_NM) = False Then MinibookComboBox.Items.Add(Search_CSV_DATA_ALBUM_AL_MINI(i).MNBK_NM)
                    Next
                    MinibookComboBox.Text = MinibookComboBox.Items.Item(0)


                Else

                    GroupBox4.Visible = False
                    MinibookComboBox.Items.Clear()
                    ComboBox12.Visible = False
                End If
            End If
        Catch ex As Exception
            Me.lstInfo.Items.Add(ex.Message)
        End Try

        'Hyoushi color
        Try
            ' Hyou_Col always holds at least its two commas, so this test reduces to the
            ' Search_Name check.
            If Search_Name <> "" And Sapline <> "" And Hyou_Col <> "" Then
                ' Here ALBM_NM = ',0,' lets a color row apply to every product, which the earlier
                ' stages do not allow.
                Search_CSV_DATA_ALBUM_AL_HYOU_COL = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_COL.Select("(ALBM_NM LIKE '%" & Search_Name & "%' OR ALBM_NM = ',0,') AND (SZ_NM LIKE '%" & Sapline & "%' OR SZ_NM = ',0,') AND (CVR_NM LIKE '%" & Hyou_Col & "%' OR CVR_NM = ',0,')", "ID DESC")

                If Search_CSV_DATA_ALBUM_AL_HYOU_COL.Length > 0 Then

                    grpOption1.Visible = True
                    i = 0
                    ComboBox15.Items.Clear()
                    For i = 0 To Search_CSV_DATA_ALBUM_AL_HYOU_COL.Length - 1
                        If CheckSameItem(ComboBox15, Search_CSV_DATA_ALBUM_AL_HYOU_COL(i).CLR_NM) = False Then ComboBox15.Items.Add(Search_CSV_DATA_ALBUM_AL_HYOU_COL(i).CLR_NM)
                    Next

                    If Search_CSV_DATA_ALBUM_AL_HYOU_COL(0).LABEL <> "" Then
                        grpOption1.Text = Search_CSV_DATA_ALBUM_AL_HYOU_COL(0).LABEL
                    Else
                        grpOption1.Text = "テンプレート"
                    End If
                    ' This selection is what the base-color filter near the top reads on the next
                    ' run, while grpOption1 stays visible.
                    ComboBox15.Text = ComboBox15.Items.Item(0)

                Else
                    txt_DATA_ALBUM_AL_HYOU_COL.Text = ""
                    txt_DATA_ALBUM_AL_HYOU_COL_CODE.Text = ""
                    grpOption1.Text = "テンプレート"
                    ComboBox15.Items.Clear()
                    grpOption1.Visible = False
                End If
            Else
                ComboBox15.Items.Clear()
                grpOption1.Visible = False
            End If

        Catch ex As Exception
            Me.lstInfo.Items.Add(ex.Message)
        End Try

        'Initial Templates
        Try
            If Search_Name <> "" And Sapline <> "" Then

                ' When Search_Name and Sapline are set (always the case here), a template row
                ' applies to every product, size or cover through ",0,", the same way cover colors
                ' do.
                Search_CSV_DATA_ALBUM_AL_HYOU_TEMP = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_TEMP.Select("(ALBM_NM LIKE '%" & Search_Name & "%' OR ALBM_NM = ',0,') AND (SZ_NM LIKE '%" & Sapline & "%' OR SZ_NM = ',0,') AND (CVR_NM LIKE '%" & Hyou_Col & "%' OR CVR_NM = ',0,')", "ID DESC")


                If Search_CSV_DATA_ALBUM_AL_HYOU_TEMP.Length > 0 Then

                    grpOption2.Visible = True
                    i = 0
                    ComboBox1.Items.Clear()
                    For i = 0 To Search_CSV_DATA_ALBUM_AL_HYOU_TEMP.Length - 1
                        If CheckSameItem(ComboBox1, Search_CSV_DATA_ALBUM_AL_HYOU_TEMP(i).TMP_NM) = False Then ComboBox1.Items.Add(Search_CSV_DATA_ALBUM_AL_HYOU_TEMP(i).TMP_NM)
                    Next

                    If Search_CSV_DATA_ALBUM_AL_HYOU_TEMP(0).LABEL <> "" Then
                        grpOption2.Text = Search_CSV_DATA_ALBUM_AL_HYOU_TEMP(0).LABEL
                    Else
                        grpOption2.Text = "バリエーション"
                    End If
                    ' The first template becomes current, and its text feeds the option and spine
                    ' color filters below.
                    ComboBox1.Text = ComboBox1.Items.Item(0)

                Else
                    txt_DATA_ALBUM_AL_HYOU_TEMP.Text = ""
                    txt_DATA_ALBUM_AL_HYOU_TEMP_CODE.Text = ""
                    grpOption2.Text = "バリエーション"
                    ComboBox1.Items.Clear()
                    grpOption2.Visible = False
                End If
            End If
        Catch ex As Exception
            Me.lstInfo.Items.Add(ex.Message)
        End Try
        ' Only the option table is reloaded from the database before it is queried. Every other
        ' stage filters the rows already held in ALBUM_DBDataSet.
        Me.Dbo_CSV_DATA_ALBUM_AL_OPTTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT)

        Dim Col_Name As String

        Col_Name = ComboBox2.Text
        Col_Name = "," & Col_Name & ","


        ' The template key is matched against the LMNT_NM column of the option table.
        Dim TMP1_Name As String = ComboBox1.Text
        TMP1_Name = "," & TMP1_Name & ","

        Try
            If Search_Name <> "" And Sapline <> "" Then

                ' Options must agree with product, size, page, cover, template and base color,
                ' with ",0," as a catch-all in each column. Rows with a "!" cover entry are
                ' fetched and then screened per cover below.
                Search_CSV_DATA_ALBUM_AL_OPT = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT.Select("(ALBM_NM LIKE '%" & Search_Name & "%' OR ALBM_NM = ',0,') AND (ALBM_SZ LIKE '%" & Sapline & "%' OR ALBM_SZ = ',0,') AND (PG_NM LIKE '%" & Page_name & "%' OR PG_NM = ',0,') AND (CVR_NM LIKE '%" & Hyou_Col & "%' OR CVR_NM = ',0,' OR CVR_NM LIKE '%!%') AND (LMNT_NM LIKE '%" & TMP1_Name & "%' OR LMNT_NM = ',0,') AND (DODAISI_COL LIKE '%" & Col_Name & "%' OR DODAISI_COL = ',0,')", SortPater)


                If Search_CSV_DATA_ALBUM_AL_OPT.Length > 0 Then
                    ' ReDim without Preserve gives 13 fresh entries each time. The snapshot
                    ' therefore holds only what is ticked now, and nothing from earlier runs.
                    ReDim Old_Chek(12)
                    Dim old_i As Integer = 0

                    For i = 0 To 11
                        ' Only slots with both a name and a code are saved. They are packed from
                        ' index 0, so filled slots 0 and 3 end up in Old_Chek(0) and Old_Chek(1).
                        If optNameTxt(i).Text <> "" And optCodeTxt(i).Text <> "" Then
                            Old_Chek(old_i).t_name = optNameTxt(i).Text
                            Old_Chek(old_i).t_code = optCodeTxt(i).Text
                            old_i = old_i + 1
                        End If
                    Next
                    ' The snapshot is taken before AllOpt_Erase is called. From here on, only
                    ' Old_Chek is read to decide what to restore.
                    AllOpt_Erase()


                    Dim j As Integer = 0
                    Dim Opt_No As Integer = 0
                    For j = 0 To Search_CSV_DATA_ALBUM_AL_OPT.Length - 1

                        ' Rows with an empty option name add no checkbox, but the restore loop
                        ' below still runs for them.
                        If Search_CSV_DATA_ALBUM_AL_OPT(j).ALBM_OPTION_NM <> "" Then

                            Dim Old_CVR_NM As String = Search_CSV_DATA_ALBUM_AL_OPT(j).CVR_NM


                            Dim k As Integer = 0
                            Dim No_Name As Boolean = False
                            ' Visible checkbox text is the de-duplication key, so the same option
                            ' name from several rows occupies only one slot.
                            For k = 0 To 11
                                If optCheck(k).Visible = True Then
                                    If optCheck(k).Text = Search_CSV_DATA_ALBUM_AL_OPT(j).ALBM_OPTION_NM Then
                                        No_Name = True
                                        Exit For
                                    End If
                                End If
                            Next

                            ' A new option takes the next free slot, Opt_No, unless its CVR_NM
                            ' excludes the current cover with ",!cover,". In that case no slot is
                            ' used.
                            If No_Name = False Then
                                If Old_CVR_NM.Contains(",!" & Hyoushi_nameComboBox.Text & ",") = False Then
                                    optCheck(Opt_No).Visible = True
                                    optCheck(Opt_No).Text = Search_CSV_DATA_ALBUM_AL_OPT(j).ALBM_OPTION_NM
                                    Opt_No = Opt_No + 1
                                End If

                            End If

                            Dim ii As Integer = 0

                            ' A saved choice comes back only when its name equals the newest
                            ' slot's text. For example, if "Wrap" with code "W1" was ticked before
                            ' and becomes slot 0 now, slot 0 is checked and gets "Wrap" and "W1"
                            ' back. A saved name that no longer appears is dropped.
                            For ii = 0 To 11
                                Dim Old_name As String = ""
                                Dim Old_Code As String = ""
                                Old_name = Old_Chek(ii).t_name
                                Old_Code = Old_Chek(ii).t_code

                                If Old_name <> "" Then
                                    ' This check reads the slot most recently handed out,
                                    ' Opt_No - 1.
                                    If Opt_No > 0 AndAlso optCheck(Opt_No - 1).Text = Old_name Then
                                        optCheck(Opt_No - 1).Checked = True
                                        optNameTxt(Opt_No - 1).Text = Old_name
                                        optCodeTxt(Opt_No - 1).Text = Old_Code
                                        Exit For
                                    End If

                                End If
                            Next
                        End If
                    Next
                Else
                    ' With no matching options, the controls go through AllOpt_Erase and no
                    ' snapshot is taken.
                    AllOpt_Erase()
                End If
            End If

        Catch ex As Exception
            Me.lstInfo.Items.Add(ex.Message)
        End Try


        Old_Suuryou_name = ComboBox6.Text
        Dim Sss As String

        ' This second quantity lookup uses "=" and runs after the first one, so its visibility
        ' settings win. For example, TYPE "1" ends with TextBox13 shown and set to "1". Any TYPE
        ' value other than "", "1" and "2" falls back to the combo box.
        Try
            If Search_Name <> "" Then

                ' The product text is not comma-wrapped here, so ALBM_NM must hold exactly that
                ' one plain name.
                Sss = "ALBM_NM = '" & Old_Order_NUM & "'"

                Search_CSV_DATA_ALBUM_AL_ORDER_NUM = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ORDER_NUM.Select(Sss)

                If Search_CSV_DATA_ALBUM_AL_ORDER_NUM.Length > 0 Then

                    If Search_CSV_DATA_ALBUM_AL_ORDER_NUM(0).TYPE = "" Then
                        ComboBox4.Visible = True
                        TextBox13.Text = "0"
                        TextBox13.Visible = False
                    ElseIf Search_CSV_DATA_ALBUM_AL_ORDER_NUM(0).TYPE = "1" Then
                        ComboBox4.Visible = False
                        TextBox13.Text = "1"
                        TextBox13.Visible = True
                    ElseIf Search_CSV_DATA_ALBUM_AL_ORDER_NUM(0).TYPE = "2" Then
                        ComboBox4.Visible = False
                        TextBox13.Text = "0"
                        TextBox13.Visible = True
                    Else
                        ComboBox4.Visible = True
                        TextBox13.Text = "0"
                        TextBox13.Visible = False
                    End If

                    ' A custom label first resets the unit to the fixed default. The UNIT_NM check
                    ' below then replaces it when the row has its own unit.
                    If Search_CSV_DATA_ALBUM_AL_ORDER_NUM(0).LABEL <> "" Then
                        lbl_DATA_ALBUM_AL_ORDER_NUM.Text = Search_CSV_DATA_ALBUM_AL_ORDER_NUM(0).LABEL
                        lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT.Text = "冊"
                    Else
                        lbl_DATA_ALBUM_AL_ORDER_NUM.Text = "数量"
                    End If

                    If Search_CSV_DATA_ALBUM_AL_ORDER_NUM(0).UNIT_NM <> "" Then
                        lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT.Text = Search_CSV_DATA_ALBUM_AL_ORDER_NUM(0).UNIT_NM
                    Else
                        lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT.Text = "冊"
                    End If
                Else
                    ' With no quantity row, the form falls back to the default labels and the
                    ' combo box input, so nothing from an earlier product is left behind.
                    lbl_DATA_ALBUM_AL_ORDER_NUM.Text = "数量"
                    lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT.Text = "冊"
                    ComboBox4.Visible = True
                    TextBox13.Text = "0"
                    TextBox13.Visible = False
                End If
            End If
        Catch ex As Exception
            Me.lstInfo.Items.Add(ex.Message)
        End Try


        Dim TMP_Bes_Name As String = ComboBox1.Text
        ' ComboBox1 is not changed after the template stage, so this key equals the one used for
        ' options.
        TMP_Bes_Name = "," & TMP_Bes_Name & ","

        Try
            If Search_Name <> "" And Sapline <> "" Then
                ' Spine colors depend on the product, size, cover and template. Each of these
                ' columns accepts ",0," as a catch-all, and the newest row supplies the first
                ' entry and the label.
                Search_CSV_DATA_ALBUM_AL_HYOU_SECOL = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_SECOL.Select("(ALBM_NM LIKE '%" & Search_Name & "%' OR ALBM_NM = ',0,') AND (SZ_NM LIKE '%" & Sapline & "%' OR SZ_NM = ',0,') AND (CVR_NM LIKE '%" & Hyou_Col & "%' OR CVR_NM = ',0,') AND (TMP_NM LIKE '%" & TMP_Bes_Name & "%' OR TMP_NM = ',0,')", "ID DESC")
                If Search_CSV_DATA_ALBUM_AL_HYOU_SECOL.Length > 0 Then
                    grpOption3.Visible = True

                    i = 0

                    ComboBox10.Items.Clear()
                    For i = 0 To Search_CSV_DATA_ALBUM_AL_HYOU_SECOL.Length - 1
                        If CheckSameItem(ComboBox10, Search_CSV_DATA_ALBUM_AL_HYOU_SECOL(i).BK_CLR_NM) = False Then ComboBox10.Items.Add(Search_CSV_DATA_ALBUM_AL_HYOU_SECOL(i).BK_CLR_NM)
                    Next
                    If Search_CSV_DATA_ALBUM_AL_HYOU_SECOL(0).LABEL <> "" Then
                        grpOption3.Text = Search_CSV_DATA_ALBUM_AL_HYOU_SECOL(0).LABEL
                    Else
                        grpOption3.Text = "背表紙色"
                    End If
                    ComboBox10.Text = ComboBox10.Items.Item(0)
                Else
                    txt_DATA_ALBUM_AL_HYOU_SECOL.Text = ""
                    txt_DATA_ALBUM_AL_HYOU_SECOL_CODE.Text = ""
                    grpOption3.Text = "背表紙色"
                    ComboBox10.Items.Clear()
                    ' Clearing the text boxes and restoring the fallback caption means the next
                    ' product that has spine colors starts from the default label.
                    grpOption3.Visible = False
                End If
            End If
        Catch ex As Exception
            Me.lstInfo.Items.Add(ex.Message)
        End Try

    End Sub
End Class
