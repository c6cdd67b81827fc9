' Drives the school-order selection on frmMain as a cascade of combo boxes over the
' order_set_school dataset. Choosing a category writes its list id into IdTextBox14, and that
' fills the size list. Choosing a size fills the surface and laminate lists from the size link
' tables. Each choice moves a binding source to the matching row and copies its code into the
' size, surface or option code box. The set-order button must come last: it copies the chosen
' texts and the combined code into each order panel whose number is listed in lstPN2_4. Two
' photo-run buttons, a tab guard, a drag-enter handler and an FTP cancel button share this partial
' class.
Imports System.Data
Imports Dart.Ftp
Imports Dart.PowerTCP.SecureFtp

Imports System.Runtime.InteropServices 'API定義 ADD 2014/08/18 Read-Ahead 

Imports System.Security.Cryptography
Imports Leadtools.WinForms

Partial Public Class frmMain

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the extra option controls only for the ID photo category. For any real category, it
    ''' clears the three code boxes and looks up the category row by name.
    ''' </summary>
    Private Sub cmbSchool_ctgry_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSchool_ctgry.SelectedIndexChanged

        '証明写真用のパラメータをいじる
        If cmbSchool_ctgry.Text = "証明写真" Then Label44.Visible = True : cmbSchool_Option.Visible = True Else Label44.Visible = False : cmbSchool_Option.Visible = False


        ' The prompt text is the combo's unselected state, so nothing is looked up or cleared for
        ' it.
        If cmbSchool_ctgry.Text <> "カテゴリーをお選びください" Then
            txt_school_Sizecode.Text = "" : txt_school_Optioncode.Text = "" : txt_school_SurfaceCode.Text = ""

            cmbSchool_Size.Enabled = True
            cmbSchool_srfc.Enabled = True
            cmbSchool_Option.Enabled = True

            Dim tarStr As String = ""
            tarStr = cmbSchool_ctgry.Text

            ' Single quotes are doubled so a category name containing an apostrophe still forms a
            ' valid Select filter. Rows are sorted by id, so the first match is used when names
            ' repeat.
            Dim rowL() As order_set_school.tb_school_listRow = Order_set_school.tb_school_list.Select("name = '" & tarStr.Replace("'", "''") & "'", "id")
            If rowL.Length <> 0 Then
                Try
                    ' Blanking IdTextBox14 first makes the later assignment a real text change, so
                    ' IdTextBox14_TextChanged fires even when the same category is chosen again.
                    ' The blank pass exits early in that handler.
                    IdTextBox14.Text = ""
                    NameTextBox3.Text = ""

                    IdTextBox14.Text = rowL(0).id.ToString
                    NameTextBox3.Text = rowL(0).name

                Catch ex As Exception
                    lstPN2Info.Items.Add(ex.Message)
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the size list from tb_school_size rows whose list_id equals the category id now in
    ''' IdTextBox14. It also empties the surface and option lists, which the size handler refills
    ''' later.
    ''' </summary>
    Private Sub IdTextBox14_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IdTextBox14.TextChanged
        Dim idNo As Integer = 0
        ' An empty box is the transient state written by the category handler. Parse runs only
        ' after this check.
        If IdTextBox14.Text = "" Then Exit Sub
        idNo = Integer.Parse(IdTextBox14.Text)

        If idNo = 0 Then MsgBox("カテゴリーを指定してください。", MsgBoxStyle.Information, "注意") : Exit Sub

        Try
            Dim rowL() As order_set_school.tb_school_sizeRow = Order_set_school.tb_school_size.Select("list_id = '" & CStr(idNo) & "'", "id")
            If rowL.Length <> 0 Then
                cmbSchool_Size.Items.Clear()
                cmbSchool_srfc.Items.Clear()
                cmbSchool_Option.Items.Clear()

                Dim tarStr As String = ""
                Dim YN As Boolean = False

                Dim s As Integer
                Dim t As Integer

                ' Adds each non-empty size name once, in id order. For example, rows named A, B, A
                ' and an empty name give the items A and B.
                For s = 0 To rowL.Length - 1
                    tarStr = rowL(s).name

                    If cmbSchool_Size.Items.Count <> 0 Then
                        YN = False
                        For t = 0 To cmbSchool_Size.Items.Count - 1
                            If cmbSchool_Size.Items(t) = tarStr Then YN = True : Exit For
                        Next

                        If YN = False Then
                            If rowL(s).name <> "" Then
                                cmbSchool_Size.Items.Add(rowL(s).name)
                                YN = False
                            End If
                        End If
                    Else
                        If rowL(s).name <> "" Then cmbSchool_Size.Items.Add(rowL(s).name)
                    End If
                Next

                ' When no size name qualifies, the dashed text stands in as the visible "none"
                ' value.
                If cmbSchool_Size.Items.Count <> 0 Then
                    cmbSchool_Size.Text = cmbSchool_Size.Items(0)
                Else
                    cmbSchool_Size.Text = "----------"
                End If
            End If

        Catch ex As Exception
            lstPN2Info.Items.Add(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Finds the size row for the chosen name within the current category. It puts that row's code
    ''' into txt_school_Sizecode, then lists the surfaces and laminates linked to that size id.
    ''' </summary>
    Private Sub cmbSchool_Size_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSchool_Size.SelectedIndexChanged
        ' An empty size text means the list was just cleared, so all later work is skipped.
        If cmbSchool_Size.Text = "" Then Exit Sub
        txt_school_Sizecode.Text = "" : txt_school_Optioncode.Text = "" : txt_school_SurfaceCode.Text = ""


        Dim tarStr As String = ""
        tarStr = cmbSchool_Size.Text

        Dim s As Integer = 0
        Dim t As Integer = 0
        Dim v As Integer = 0


        ' tarPCode is cleared on every size, surface or option choice.
        tarPCode = ""

        ' Size names can repeat across categories, so this filter matches every category. The loop
        ' below keeps only the row whose list_id equals the current category id.
        Dim rowL() As order_set_school.tb_school_sizeRow = Order_set_school.tb_school_size.Select("name = '" & tarStr.Replace("'", "''") & "'")
        If rowL.Length = 0 Then Exit Sub


        cmbSchool_srfc.Items.Clear()
        cmbSchool_Option.Items.Clear()

        cmbSchool_srfc.Text = ""
        cmbSchool_Option.Text = ""

        'ID取得
        Dim howM As Integer = 0
        ' howM stays 0 when no matching row has the current category id.
        Dim idStr As String = IdTextBox14.Text
        For s = 0 To rowL.Length - 1
            Dim bufStr As String = ""
            bufStr = rowL(s).list_id
            If idStr = bufStr Then howM = CInt(rowL(s).id) : Exit For
        Next

        If cmbSchool_Size.Text = "その他" Then
            MessageBox.Show("※添付メモにサイズをご記入下さい")
        End If

        'サイズコード
        Try
            Dim pos As Integer = 0
            ' Moving the binding source position is what makes CodeTextBox7 show this size's code.
            ' The text is read only after the move.
            pos = Tb_school_sizeBindingSource.Find("id", howM)
            Tb_school_sizeBindingSource.Position = pos

            ' Both an empty code and "0" count as no size code.
            If CodeTextBox7.Text <> "" And CodeTextBox7.Text <> "0" Then
                txt_school_Sizecode.Text = CodeTextBox7.Text
            Else
                txt_school_Sizecode.Text = ""
            End If

        Catch ex As Exception
            lstPN2Info.Items.Add(ex.Message)
        End Try

        '========== サーフェイス ==========
        Dim rowS() As order_set_school.tb_school_size_surface_linkRow = Order_set_school.tb_school_size_surface_link.Select("size_id = " & howM, "id")
        Dim idInt As Integer = 0
        If rowS.Length <> 0 Then
            For t = 0 To rowS.Length - 1
                Dim surStr As String = ""
                idInt = CInt(rowS(t).surface_id)
                Dim surfaceRowD As order_set_school.tb_school_surfaceRow = Order_set_school.tb_school_surface.FindByid(idInt)
                If surfaceRowD IsNot Nothing Then
                    surStr = surfaceRowD.name
                    cmbSchool_srfc.Items.Add(surStr)
                End If
            Next
        End If

        If cmbSchool_srfc.Items.Count <> 0 Then
            cmbSchool_srfc.Text = cmbSchool_srfc.Items(0)
        Else
            cmbSchool_srfc.Text = "----------"
        End If

        '========== ラミネート ==========
        Dim rowLM() As order_set_school.tb_school_size_laminate_linkRow = Order_set_school.tb_school_size_laminate_link.Select("size_id = " & howM, "id")
        If rowLM.Length <> 0 Then
            For v = 0 To rowLM.Length - 1
                Dim LamiStr As String = ""
                idInt = CInt(rowLM(v).laminate_id)
                Dim LaminateRowD As order_set_school.tb_school_laminateRow = Order_set_school.tb_school_laminate.FindByid(idInt)
                If LaminateRowD IsNot Nothing Then
                    LamiStr = LaminateRowD.name
                    cmbSchool_Option.Items.Add(LamiStr)
                End If
            Next
        End If

        ' The dashed text here is later treated as "no laminate" by the set-order button.
        If cmbSchool_Option.Items.Count <> 0 Then
            cmbSchool_Option.Text = cmbSchool_Option.Items(0)
        Else
            cmbSchool_Option.Text = "----------"
        End If

    End Sub

    ''' <summary>
    ''' Finds the laminate linked to the size id in IdTextBox15 whose name equals the chosen option
    ''' text. It copies that laminate's code from CodeTextBox9 into txt_school_Optioncode.
    ''' </summary>
    Private Sub cmbSchool_Option_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSchool_Option.SelectedIndexChanged
        Dim tarStr As String = ""

        Dim sizeID As String = ""
        sizeID = IdTextBox15.Text

        tarStr = cmbSchool_Option.Text

        Dim u As Integer = 0

        Dim idInt As String = ""

        tarPCode = ""

        txtGoodCode.Text = ""

        '========== ラミネート ==========
        Dim rowL() As order_set_school.tb_school_size_laminate_linkRow = Order_set_school.tb_school_size_laminate_link.Select("size_id = " & sizeID)
        If rowL.Length <> 0 Then
            For u = 0 To rowL.Length - 1
                Dim bufStr As String = ""
                idInt = rowL(u).laminate_id
                Dim laminateRowD As order_set_school.tb_school_laminateRow = Order_set_school.tb_school_laminate.FindByid(idInt)
                If laminateRowD IsNot Nothing Then
                    bufStr = laminateRowD.name
                    If bufStr = tarStr Then
                        'コードを取り出す
                        Try
                            Dim pos As Integer = 0
                            ' As with sizes, CodeTextBox9 is read after the laminate binding
                            ' source moves to the matched id.
                            pos = Tb_school_laminateBindingSource.Find("id", idInt)
                            Tb_school_laminateBindingSource.Position = pos

                            If CodeTextBox9.Text <> "" Then
                                txt_school_Optioncode.Text = CodeTextBox9.Text
                            Else
                                txt_school_Optioncode.Text = ""
                            End If

                        Catch ex As Exception
                            lstPN2Info.Items.Add(ex.Message)
                        End Try
                    End If
                End If
            Next
        Else
            '無必要な場合はコードも消えるようにする 2014/04/28
            txt_school_Optioncode.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the option handler for surfaces. It matches the chosen surface name among surfaces
    ''' linked to the size id in IdTextBox15, then copies CodeTextBox8 into txt_school_SurfaceCode.
    ''' </summary>
    Private Sub cmbSchool_srfc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSchool_srfc.SelectedIndexChanged

        ' Clearing first means a surface name with no match leaves no stale code behind.
        txt_school_SurfaceCode.Text = ""

        Dim tarStr As String = ""

        Dim sizeID As String = ""
        sizeID = IdTextBox15.Text

        tarStr = cmbSchool_srfc.Text

        tarPCode = ""

        Dim rowS() As order_set_school.tb_school_size_surface_linkRow = Order_set_school.tb_school_size_surface_link.Select("size_id = " & sizeID)
        If rowS.Length <> 0 Then
            Dim s As Integer
            Dim idInt As String = ""
            For s = 0 To rowS.Length - 1
                Dim bufStr As String = ""
                idInt = rowS(s).surface_id
                Dim surfaceRowD As order_set_school.tb_school_surfaceRow = Order_set_school.tb_school_surface.FindByid(idInt)
                If surfaceRowD IsNot Nothing Then
                    bufStr = surfaceRowD.name
                    If bufStr = tarStr Then

                        'コードを取り出す
                        Try
                            Dim pos As Integer = 0
                            ' CodeTextBox8 is read after the surface binding source position
                            ' changes.
                            pos = Tb_school_surfaceBindingSource.Find("id", idInt)
                            Tb_school_surfaceBindingSource.Position = pos

                            If CodeTextBox8.Text <> "" Then
                                txt_school_SurfaceCode.Text = CodeTextBox8.Text
                            Else
                                txt_school_SurfaceCode.Text = ""
                            End If

                        Catch ex As Exception
                            lstPN2Info.Items.Add(ex.Message)
                        End Try
                    End If
                End If
            Next
        Else
            '無必要な場合はコードも消えるようにする 2014/04/28
            txt_school_SurfaceCode.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Applies the current selection to every order panel whose number is listed in lstPN2_4. It
    ''' requires a chosen category and at least one listed panel.
    ''' </summary>
    Private Sub btnSchool_SetOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSchool_SetOrder.Click

        If cmbSchool_ctgry.Text = "カテゴリーをお選びください" Then
            MsgBox("発注内容が決まっていません。ご確認ください。", MsgBoxStyle.Information, "注意")
            Exit Sub
        End If

        Dim i As Integer = 0

        If Me.lstPN2_4.Items.Count <> 0 Then
            For i = 0 To Me.lstPN2_4.Items.Count - 1                    '선택 수가 있는 경우

                ' Each list item is a panel number. It is matched against orderPanel names parsed
                ' as integers.
                Dim glc As Integer = Integer.Parse(lstPN2_4.Items(i))


                Dim u As Integer

                For u = 0 To Me.orderPanel.Length - 1                '保持しているパネル数分ループ    〜を個々で設定する
                    Dim getText As String = ""
                    getText = Me.orderPanel(u).Name

                    If glc = Integer.Parse(getText) Then

                        ' Old labels and codes are blanked before the new values are written, so
                        ' nothing carries over from an earlier order.
                        Me.orderPanel(u).Label16.Text = ""
                        Me.orderPanel(u).Label2.Text = ""
                        Me.orderPanel(u).purint_list.tar_sizeCode = ""
                        Me.orderPanel(u).purint_list.tar_surfaceCode = ""
                        Me.orderPanel(u).purint_list.tar_Optionode = ""
                        Me.orderPanel(u).purint_list.target_laminate = ""


                        Me.orderPanel(u).Label2.Text = Me.cmbSchool_ctgry.Text
                        ' Builds the summary line from size, surface and quantity. For example,
                        ' sizes A, surface B and quantity 3 give "A B 3枚".
                        Me.orderPanel(u).Label14.Text = Me.cmbSchool_Size.Text & " " & Me.cmbSchool_srfc.Text & " " & Me.cmbSchool_Qntity.Text & "枚"

                        Me.orderPanel(u).purint_list.target_category = Me.cmbSchool_ctgry.Text
                        Me.orderPanel(u).purint_list.target_size = Me.cmbSchool_Size.Text
                        Me.orderPanel(u).purint_list.target_surface = Me.cmbSchool_srfc.Text
                        Me.orderPanel(u).purint_list.target_laminate = Me.cmbSchool_Option.Text
                        Me.orderPanel(u).purint_list.target_quantity = Me.cmbSchool_Qntity.Text


                        '========= 注文コード ==========
                        Dim GoodCode As String = ""

                        '--------------- サイズ、サーフェスコードが必須 ---------------
                        If txt_school_Sizecode.Text <> "" And txt_school_SurfaceCode.Text <> "" Then
                            ' The order code joins size, optional option and surface codes with
                            ' commas. For example, 12, 5 and 7 give "12,5,7", and with no option
                            ' code it is "12,7". It is stored only when both size and surface
                            ' codes are present.
                            GoodCode = txt_school_Sizecode.Text & ","
                            If txt_school_Optioncode.Text <> "" Then GoodCode = GoodCode & txt_school_Optioncode.Text & ","
                            GoodCode = GoodCode & txt_school_SurfaceCode.Text

                            orderPanel(u).purint_list.tar_sizeCode = GoodCode
                        Else
                            GoodCode = "9999,9999,11"
                        End If

                        ' The prompt text and the dashed "none" text both count as no laminate and
                        ' leave the label and target_laminate empty.
                        If Me.cmbSchool_Option.Text = "ラミネートをお選び下さい" Or Me.cmbSchool_Option.Text = "----------" Then
                            Me.orderPanel(u).purint_list.target_laminate = ""
                            Me.orderPanel(u).Label16.Text = ""
                        Else
                            ' target_laminate already holds the option text from above. Here only
                            ' the label shows it, and tar_Optionode stays empty.
                            Me.orderPanel(u).Label16.Text = Me.cmbSchool_Option.Text
                            Me.orderPanel(u).purint_list.tar_Optionode = ""
                        End If

                        Dim iro As System.Drawing.Color = Me.orderPanel(u).Panel3.BackColor
                        ' A red panel background is reset to DimGray once the panel has an order.
                        If iro = Color.Red Then
                            Me.orderPanel(u).Panel3.BackColor = Color.DimGray   '選択されている場合レッドになる
                        End If

                        ' Only the first panel whose name matches this number is updated.
                        Exit For                                            '発見されたらEXIT
                    End If
                Next
            Next
        Else
            MessageBox.Show("画像が選ばれていません。")
            Exit Sub
        End If
        ' Focus returns to the school panel body after all listed panels are processed.
        Me.pnlSchool_Body.Focus()

    End Sub

    ''' <summary>
    ''' Empties lst_Sclool and shows it whenever a drag enters the school panel body.
    ''' </summary>
    Private Sub pnlSchool_Body_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles pnlSchool_Body.DragEnter
        Me.lst_Sclool.Items.Clear()
        Me.lst_Sclool.Visible = True
    End Sub

    ''' <summary>
    ''' Passes the print category to the modal photo-run dialog through CheckGoodsName. After the
    ''' dialog closes, CheckGoodsName is cleared, and both photo-run buttons are set to the applied
    ''' or unapplied look from sendPhotoRun and MakePhotoRunData_Orignal.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        '2014/04/30
        CheckGoodsName = ""
        CheckGoodsName = cmbPrntCategry.Text
        Dim frm As New frmPhotoRunOrdervb
        ' ShowDialog blocks until the dialog closes, so the flags read below reflect what happened
        ' in it.
        frm.ShowDialog()
        Dim sendPhotoRun_Check As Boolean
        Dim MakePhotoRunData_Orignal_Check As Boolean
        CheckGoodsName = ""
        sendPhotoRun_Check = sendPhotoRun
        MakePhotoRunData_Orignal_Check = MakePhotoRunData_Orignal
        ' Button7 and Button8 are always updated together, so both show the same state whichever
        ' one opened the dialog.
        If sendPhotoRun_Check = True Or MakePhotoRunData_Orignal_Check = True Then
            Button7.Text = "フォトランお申し込み 済み"
            Button8.Text = "フォトランお申し込み 済み"
            Button7.ForeColor = System.Drawing.Color.CornflowerBlue
            Button8.ForeColor = System.Drawing.Color.CornflowerBlue
        Else
            Button7.Text = "フォトランのお申し込み"
            Button8.Text = "フォトランのお申し込み"
            Button7.ForeColor = System.Drawing.SystemColors.ControlText
            Button8.ForeColor = System.Drawing.SystemColors.ControlText
        End If
    End Sub
    ''' <summary>
    ''' While FF_send or delga_send is set and firstView is False, every tab except index 1 is
    ''' refused with a message.
    ''' </summary>
    Private Sub TabControl1_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles TabControl1.Selecting
        If (FF_send = True Or delga_send = True) Then
            If ((e.TabPageIndex <> 1) AndAlso (firstView = False)) Then ' 0: 매뉴 1 : 앨범 2 : パート２ 3:パート3

                MessageBox.Show("アルバムのみご利用いただけます。")
                e.Cancel = True
                Return

            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the canceled flag for other code to check. If ftpstart is set, it also calls AbortData
    ''' on Ftp1.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        canceled = True ' subject to change with user actions
        If ftpstart = True Then Ftp1.AbortData()
    End Sub

    ''' <summary>
    ''' Same flow as Button7_Click, except the category passed to the dialog comes from ComboBox6.
    ''' </summary>
    Private Sub Button8_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        '2014/04/30
        CheckGoodsName = ""
        CheckGoodsName = ComboBox6.Text
        Dim frm As New frmPhotoRunOrdervb
        frm.ShowDialog()
        Dim sendPhotoRun_Check As Boolean
        Dim MakePhotoRunData_Orignal_Check As Boolean
        CheckGoodsName = ""
        sendPhotoRun_Check = sendPhotoRun
        MakePhotoRunData_Orignal_Check = MakePhotoRunData_Orignal
        If sendPhotoRun_Check = True Or MakePhotoRunData_Orignal_Check = True Then
            Button7.Text = "フォトランお申し込み 済み"
            Button8.Text = "フォトランお申し込み 済み"
            Button7.ForeColor = System.Drawing.Color.CornflowerBlue
            Button8.ForeColor = System.Drawing.Color.CornflowerBlue
        Else
            Button7.Text = "フォトランのお申し込み"
            Button8.Text = "フォトランのお申し込み"
            Button7.ForeColor = System.Drawing.SystemColors.ControlText
            Button8.ForeColor = System.Drawing.SystemColors.ControlText

        End If
    End Sub
End Class
