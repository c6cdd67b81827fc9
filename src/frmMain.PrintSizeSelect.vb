' When a size is picked in the size combo box, the matching size row for the current list id is
' found, the size binding source is moved to it, and the surface and laminate combo boxes are
' rebuilt from the size's link tables. The surface that was shown before is kept if the new size
' still offers it. The shared helpers delete a directory tree whose path contains a given
' substring, after first recursively clearing read-only attributes so the recursive delete can
' succeed.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs only for a non-empty size text. The previous surface is captured before the combos are
    ''' cleared, then the size row, surfaces and laminates are resolved in that order because the
    ''' later lookups need the size id.
    ''' </summary>
    Private Sub cmbPrntSize_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPrntSize.SelectedIndexChanged

        'サイズコンボボックスから値が選択された時
        If cmbPrntSize.Text <> "" Then
            Dim strPrntSerface As String = ""
            Dim strPrntSize As String
            Dim strPrntListid As String

            Dim intlaminateId As Integer
            Dim intprintsurfaceid As Integer
            Dim intprintsizeid As Integer
            Dim UP_flag As Boolean = False

            ' Saved here because the surface combo is cleared below; it is used to restore the
            ' same surface if the new size still links to it.
            If cmbPrntSerface.Text <> "" Then
                strPrntSerface = cmbPrntSerface.Text
            End If

            strPrntListid = ""
            strPrntListid = IdTextBox.Text

            strPrntSize = ""
            strPrntSize = cmbPrntSize.Text

            Dim int01 As Integer = 0
            Dim int02 As Integer = 0
            Dim int03 As Integer = 0

            Dim drFind() As Order_set_print.tb_print_sizeRow


            intlaminateId = 0
            ' Single quotes in the size name are doubled so the filter expression stays valid,
            ' while list_id is inserted unquoted, so the id box is expected to hold a number.
            drFind = Me.Order_set_print.tb_print_size.Select("name = '" & strPrntSize.Replace("'", "''") & "' AND list_id = " & strPrntListid)
            If drFind.Length <> 0 Then
                cmbPrntSerface.Items.Clear()
                cmbPrntRami.Items.Clear()

                Dim strcp1 As String = IdTextBox.Text
                ' Takes the id of the first row whose list_id text equals the id box; if none
                ' matches, intprintsizeid stays 0 and the link lookups below use size 0.
                For int01 = 0 To drFind.Length - 1
                    Dim strcp2 As String = ""

                    strcp2 = drFind(int01).list_id

                    If strcp1 = strcp2 Then
                        intprintsizeid = drFind(int01).id
                        Exit For
                    End If
                Next

                Try
                    Dim intrecord As Integer = 0
                    ' Repositioning the binding source refreshes bound controls such as
                    ' LabelTextBox1, whose text then becomes the size caption; errors are written
                    ' to the info list instead of stopping the handler.
                    intrecord = Me.Tb_print_sizeBindingSource.Find("id", intprintsizeid)
                    Me.Tb_print_sizeBindingSource.Position = intrecord
                    If LabelTextBox1.Text <> "" Then
                        Me.lblPN2_7.Text = LabelTextBox1.Text
                    Else
                        Me.lblPN2_7.Text = "サイズ"
                    End If

                Catch ex As Exception
                    Me.lstPN2Info.Items.Add(ex.Message)
                End Try


                '面のコンボボックス
                Dim drFindSurface() As Order_set_print.tb_print_size_surface_linkRow
                Dim drSurface As Order_set_print.tb_print_surfaceRow
                ' Link rows are sorted by id, so the combo order follows link order; surface ids
                ' with no row in tb_print_surface are skipped.
                drFindSurface = Me.Order_set_print.tb_print_size_surface_link.Select("size_id = " & intprintsizeid, "id")
                If drFindSurface.Length <> 0 Then
                    For int02 = 0 To drFindSurface.Length - 1
                        Dim strPrntSurface As String = ""
                        intprintsurfaceid = drFindSurface(int02).surface_id

                        drSurface = Me.Order_set_print.tb_print_surface.FindByid(intprintsurfaceid)

                        If drSurface IsNot Nothing Then
                            strPrntSurface = drSurface.name
                            cmbPrntSerface.Items.Add(strPrntSurface)
                            If strPrntSurface = strPrntSerface Then
                                UP_flag = True
                            End If

                        End If
                    Next
                Else
                    lblPN2_l8.Text = "面質"
                End If

                If cmbPrntSerface.Items.Count <> 0 Then
                    ' Defaults to the first surface, then switches to the previous one when it was
                    ' found, e.g. previous "A" with items {"B","A"} ends on "A".
                    cmbPrntSerface.Text = cmbPrntSerface.Items(0)
                    If UP_flag = True Then
                        cmbPrntSerface.Text = strPrntSerface
                    End If
                Else
                    ' Placeholder shown when the size has no surfaces.
                    cmbPrntSerface.Text = "----------"
                End If


                '裏のコンボボックス
                Dim dr_laminate_link() As Order_set_print.tb_print_size_laminate_linkRow
                Dim dr_laminate As Order_set_print.tb_print_laminateRow
                dr_laminate_link = Me.Order_set_print.tb_print_size_laminate_link.Select("size_id = " & intprintsizeid, "id")
                If dr_laminate_link.Length <> 0 Then
                    For int03 = 0 To dr_laminate_link.Length - 1
                        Dim strPrntSurface As String = ""
                        intlaminateId = dr_laminate_link(int03).laminate_id

                        dr_laminate = Me.Order_set_print.tb_print_laminate.FindByid(intlaminateId)

                        If dr_laminate IsNot Nothing Then
                            strPrntSurface = dr_laminate.name
                            ' An empty laminate name triggers a reload of the laminate table and a
                            ' second lookup; load errors are ignored and the item is added even if
                            ' the name is still empty.
                            If strPrntSurface = "" Then
                                Try
                                    Me.Tb_print_laminateTableAdapter.Fill(Me.Order_set_print.tb_print_laminate)
                                Catch ex As Exception

                                End Try

                                dr_laminate = Me.Order_set_print.tb_print_laminate.FindByid(intlaminateId)
                                If dr_laminate IsNot Nothing Then
                                    strPrntSurface = dr_laminate.name
                                End If
                                cmbPrntRami.Items.Add(strPrntSurface)
                            Else
                                cmbPrntRami.Items.Add(strPrntSurface)
                            End If
                        End If
                    Next
                Else
                    Me.lblPN2_9.Text = "ラミネート"

                End If

                ' The first laminate is always selected, with no restore of the earlier choice.
                ' With none, the laminate id, name and code boxes are cleared alongside the
                ' placeholder.
                If cmbPrntRami.Items.Count <> 0 Then
                    cmbPrntRami.Text = cmbPrntRami.Items(0)
                Else
                    cmbPrntRami.Text = "----------"
                    Me.IdTextBox2.Text = ""
                    Me.NameTextBox1.Text = ""
                    Me.CodeTextBox1.Text = ""
                End If

            End If
        End If
    End Sub
    ''' <summary>
    ''' ディレクトリに指定パターンが含まれている時は削除
    ''' </summary>
    Public Shared Sub DeleteDirectory(ByVal dir As String)

        ' The match is case-sensitive, so "Temp" or "temp" qualifies but "TEMP" does not.
        ' Attributes are cleared first because read-only entries make the recursive delete fail.
        If dir.Contains("Temp") Or dir.Contains("temp") Then
            Dim dirInfo As New System.IO.DirectoryInfo(dir)
            'すべてのサブディレクトリとファイルについて
            '読み取り専用属性をはずす
            RemoveReadonlyAttribute(dirInfo)
            '削除する
            dirInfo.Delete(True)
        End If

    End Sub

    Public Shared Sub DeleteDirectory_Resize(ByVal dir As String)

        ' Same pattern, but any path containing "mini" anywhere, case-sensitively, is deleted with
        ' its whole tree.
        If dir.Contains("mini") Then
            Dim dirInfo As New System.IO.DirectoryInfo(dir)
            'すべてのサブディレクトリとファイルについて
            '読み取り専用属性をはずす
            RemoveReadonlyAttribute(dirInfo)
            '削除する
            dirInfo.Delete(True)
        End If

    End Sub

    ''' <summary>
    ''' 指定されたDirectoryInfoのサブディレクトリとファイルのReadOnly属性をはずす
    ''' </summary>
    ''' <param name="dirInfo">属性をはずすSystem.IO.DirectoryInfo</param>
    Public Shared Sub RemoveReadonlyAttribute(ByVal dirInfo As System.IO.DirectoryInfo)
        '//ディレクトリの属性を取得
        '//ReadOnly属性がついている時は、ReadOnly属性をはずす
        If (dirInfo.Attributes And IO.FileAttributes.ReadOnly) = IO.FileAttributes.ReadOnly Then

            ' Setting Normal replaces every attribute, not just ReadOnly, so flags such as Hidden
            ' are cleared too.
            dirInfo.Attributes = IO.FileAttributes.Normal
            '//"読み取り専用"をはずす場合
            '// IO.FileAttributes.Normalを指定する
        End If
        '// ディレクトリ内のすべてのファイルの属性を取得
        For Each fi As IO.FileInfo In dirInfo.GetFiles()
            '//ReadOnly属性がついている時は、ReadOnly属性をはずす
            If (fi.Attributes And IO.FileAttributes.ReadOnly) = IO.FileAttributes.ReadOnly Then
                fi.Attributes = IO.FileAttributes.Normal
                '//ファイルのReadOnly属性をはずす場合
                '// IO.FileAttributes.Normalを指定する
            End If
        Next
        '//サブディレクトリに対して再帰的に呼び出す
        For Each di As IO.DirectoryInfo In dirInfo.GetDirectories()
            ' Depth-first recursion: each directory's own files are handled before its
            ' subdirectories, covering the whole tree.
            RemoveReadonlyAttribute(di)
        Next
    End Sub


End Class
