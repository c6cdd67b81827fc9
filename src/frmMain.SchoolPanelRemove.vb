' Removes one school order panel from the shared orderPanel array and the scrolled body. It then
' moves the later panels up one 72-pixel slot and renumbers their order labels from their vertical
' positions; ArrayRemove rebuilds the array one element shorter in place. The same class also
' follows network availability on the UI thread and force-closes running instances of a named
' process. It looks up installed programs in the registry uninstall keys. On form close it starts
' a pending installer after backing up the database, then archives the album CSV.
Imports LeadTools
Imports LeadTools.Codecs
Imports LeadTools.ImageProcessing.Color
Imports System.Web.HttpUtility
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports System.ComponentModel
Imports System.Text
Imports Dart.PowerTCP
Imports Dart.PowerTCP.Ftp
Imports Dart.PowerTCP.SecureFtp
Imports System.Net.Mail

Imports System.Net.Sockets
Imports System.Security.Cryptography
Imports System.IO
Imports System.Xml.Serialization
Imports System.Reflection
Imports ICSharpCode.SharpZipLib.Zip
Imports System.Math

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    '２ー１０追加

    Public Sub orderPanel_Dellpanel_school(text As String)

        ' Finds the panel whose Name equals text and takes its 1-based display number from
        ' Label17, then removes the panel from the list boxes, the container and orderPanel. DelP
        ' is False on entry and is set True only after every step succeeds; any exception is
        ' logged to lstPN2Info and leaves DelP False.
        Dim x, b, a, c, d, PNlistCNT As Integer
        Dim panelObjaraystr As String
        Dim rsString As String
        Dim delFolderPass As String
        Dim delFileName As String
        Dim folderHitFlg As Boolean
        DelP = False
        AddSousePno = 0

        ' An empty array means there is nothing to remove.
        If orderPanel.Length = 0 Then
            Exit Sub
        End If

        ' With exactly one panel, orderPanel_DellAllpanel clears the whole set instead of the
        ' index-based removal below.
        If orderPanel.Length - 1 = 0 Then
            orderPanel_DellAllpanel()
            Exit Sub
        End If


        Try


            PNlistCNT = 0
            x = 0
            For a = 0 To orderPanel.Length - 1
                panelObjaraystr = ""
                panelObjaraystr = orderPanel(a).Name
                If panelObjaraystr = text Then
                    PNlistCNT = a
                    ' This display number is the point from which the renumbering below starts.
                    AddSousePno = Integer.Parse(orderPanel(a).Label17.Text)

                    Exit For
                End If
            Next
            lstPN2_4.Items.Remove(text)

            UpanelY = orderPanel(PNlistCNT).Location.Y

            x = 0
            x = pnlSchool_Body.VerticalScroll.Value
            ctrCnt = orderPanel.Length - 1

            'PNlistCNT でフォルダを持っている場合は削除
            delFolderPass = ""
            ' The folder key is tar_Fpath and tar_Fname joined with a backslash, the same string
            ' that is removed from lstPN2_2 and lstPN2_6.
            delFolderPass = orderPanel(PNlistCNT).purint_list.tar_Fpath + "\" + orderPanel(PNlistCNT).purint_list.tar_Fname

            folderHitFlg = False

            ' The check runs while the removed entry is still in the array, so that entry takes
            ' part in the tar_Fname comparison. The folder entries leave both lists only when no
            ' other entry shares the removed entry's tar_Fname.
            c = 0
            For c = PNlistCNT To PNlistCNT
                delFileName = ""
                delFileName = orderPanel(c).purint_list.tar_Fname

                d = 0
                For d = 0 To orderPanel.Length - 1
                    rsString = ""
                    If d <> c Then
                        rsString = orderPanel(d).purint_list.tar_Fname

                        If delFileName = rsString Then
                            folderHitFlg = True
                            Exit For
                        End If
                    End If
                Next

                If folderHitFlg = True Then
                    Exit For
                End If

            Next

            If folderHitFlg = False Then
                lstPN2_2.Items.Remove(delFolderPass)
                'pcu.song表示リストボックスのフォルダ削除
                lstPN2_6.Items.Remove(delFolderPass)
            End If

            ' 該当する id の panel を削除
            Me.pnlSchool_Body.Controls.Remove(Me.orderPanel(PNlistCNT))
            ' The panel is detached from pnlSchool_Body before it is disposed, and its slot is
            ' cleared before ArrayRemove copies the other references into a shorter array.
            Me.orderPanel(PNlistCNT).Dispose()

            ' panelの配列から削除
            orderPanel(PNlistCNT) = Nothing
            Call ArrayRemove(orderPanel, PNlistCNT)

            '表示順を付け直し
            If Me.orderPanel.Length >= PNlistCNT Then

                Dim AddSousePno_NO As Integer = AddSousePno
                Dim aaa_matu, ccc_matu, i2 As Integer
                Dim ddd As String
                Dim bbb_matu As Integer
                i2 = PNlistCNT

                ' Walks display numbers upward from the one after the removed panel and moves each
                ' matching panel into the slot of the number before it. Example: removing the
                ' panel labelled 3 sends the panel labelled 4 to Y = (3 - 1) * 72 = 144 and the
                ' one labelled 5 to 216. A number with no matching panel does not advance the
                ' target slot.
                For aaa_matu = AddSousePno_NO + 1 To orderPanel.Length + 1
                    bbb_matu = 0
                    For ccc_matu = 0 To orderPanel.Length - 1
                        ddd = orderPanel(ccc_matu).Label17.Text
                        bbb_matu = Integer.Parse(orderPanel(ccc_matu).Name)
                        If ddd = aaa_matu.ToString Then

                            If bbb_matu < i2 Then
                                i2 = bbb_matu

                            End If

                            bbb_matu = Integer.Parse(orderPanel(ccc_matu).Name)

                            UpanelY = (AddSousePno_NO - 1) * 72
                            AddSousePno_NO = AddSousePno_NO + 1

                            Dim p2 As New Point(0, UpanelY)

                            ' Location inside a scrolled panel is relative to the visible area, so
                            ' the logical position is shifted by both scroll offsets. The relabel
                            ' loop below adds VerticalScroll back to compare logical positions.
                            p2.Offset(-pnlSchool_Body.HorizontalScroll.Value, -pnlSchool_Body.VerticalScroll.Value)
                            orderPanel(ccc_matu).Location = p2


                            i2 = i2 + 1
                            Exit For
                        End If

                    Next

                Next

            End If

            'panelの並び直し
            If Me.orderPanel.Length <> 0 Then

                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                Dim y, h, OBJyr, PaNo As Integer
                PaNo = 0
                h = 0
                OBJyr = 0

                ' Slot y covers logical Y = y * 72, and the panel found there gets label y + 1, so
                ' labels follow screen order. Example: a panel at Location.Y 72 with the view
                ' scrolled by 144 sits at logical 216, slot 3, and gets label 4. A panel whose
                ' logical Y is not an exact multiple of 72 keeps its old label.
                For y = 0 To orderPanel.Length - 1
                    h = y * 72
                    For b = 0 To orderPanel.Length - 1
                        OBJyr = orderPanel(b).Location.Y + pnlSchool_Body.VerticalScroll.Value
                        If h = OBJyr Then
                            PaNo = y + 1
                            orderPanel(b).Label17.Text = PaNo.ToString
                            Exit For
                        End If
                    Next
                Next

            End If


            DelP = True

        Catch ex As Exception
            lstPN2Info.Items.Add(ex.Message)

        End Try
    End Sub


    '20161207
    Private Sub ArrayRemove(ByRef TargetArray() As puroduct, _
                           ByVal deleteIndex As Integer)

        ' Works from a clone, reallocates TargetArray one element shorter and copies every element
        ' except deleteIndex, in order. Example: four elements with deleteIndex 1 become elements
        ' 0, 2 and 3. deleteIndex must lie inside the array; otherwise all four are copied and the
        ' write past the new end throws.
        Dim buf() As puroduct = DirectCast(TargetArray.Clone, puroduct())

        ReDim TargetArray(buf.GetUpperBound(0) - 1)

        Dim a, b As Integer
        b = 0
        a = 0
        For b = 0 To buf.Length - 1
            If b <> deleteIndex Then
                TargetArray(a) = buf(b)
                a = a + 1
            End If
        Next b


    End Sub
    ''' <summary>
    ''' Keeps the array length but moves the last element to sortIndex and shifts the elements from
    ''' sortIndex onward one place toward the end. Example: A, B, C, D with sortIndex 1 becomes A,
    ''' D, B, C. When sortIndex is past the last index, the first loop copies everything and the
    ''' second never runs, so the order is unchanged.
    ''' </summary>
    Private Sub ArraySort(ByRef TargetArray() As puroduct, ByVal sortIndex As Integer)

        Dim buf() As puroduct = DirectCast(TargetArray.Clone, puroduct())

        ReDim TargetArray(buf.GetUpperBound(0))

        Dim a, b As Integer
        Dim ChangeFlg As Boolean
        b = 0
        a = 0
        ChangeFlg = False
        For b = 0 To buf.Length - 1
            If b <> sortIndex Then
                TargetArray(a) = buf(b)
                a = a + 1
            Else
                ' The last element takes the sortIndex slot, and a then points past it, so the
                ' second loop resumes there.
                TargetArray(a) = buf(buf.Length - 1)
                a = a + 1
                Exit For
            End If
        Next b

        For b = a To buf.Length - 1
            If b <> sortIndex Then
                ' Reading buf(b - 1) shifts each later element one place down; the original last
                ' element is not copied again because it already sits at sortIndex.
                TargetArray(a) = buf(b - 1)
                a = a + 1
            End If
        Next b

    End Sub

    'OFF1016
    Private Sub NetworkChange_NetworkAvailabilityChanged(ByVal sender As Object, ByVal e As System.Net.NetworkInformation.NetworkAvailabilityEventArgs)

        ' The event can arrive on a non-UI thread, so the handler calls itself again through
        ' Invoke with the same arguments before it touches any control.
        If Me.InvokeRequired Then
            Dim d As New System.Net.NetworkInformation.NetworkAvailabilityChangedEventHandler(AddressOf Me.NetworkChange_NetworkAvailabilityChanged)
            Me.Invoke(d, New Object() {sender, e})
        Else

            ' netwoek_Ok and btnPrintSend change together, so sending is enabled only while the
            ' network is up; each change is logged with the current time.
            If e.IsAvailable = True Then
                ToolStripStatusLabel2.Text = "ネットワーク接続が有効になりました。"
                netwoek_Ok = True
                btnPrintSend.Enabled = True
                lstPN2Info.Items.Add("ネットワーク接続が有効になりました。" + Now)
            Else
                ToolStripStatusLabel2.Text = "ネットワーク接続が無効になりました。"
                netwoek_Ok = False
                btnPrintSend.Enabled = False
                lstPN2Info.Items.Add("ネットワーク接続がが無効になりました。" + Now)
            End If

        End If

    End Sub
    ''' <summary>
    ''' Finds every process whose name matches gTarApplN without its extension and asks it to close
    ''' its main window. It kills the process when the second CloseMainWindow call returns False.
    ''' Any exception shows a message, and End then terminates this application.
    ''' </summary>
    Private Sub Kill_Appl()

        Try
            gTarApplN = "PRO-NET 2.exe" 'プロセス名

            Dim myProcess As Process 'プロセスクラス
            Dim myProcessArray() As Process = Nothing  'プロセスクラスの配列

            myProcessArray = Process.GetProcessesByName(System.IO.Path.GetFileNameWithoutExtension(gTarApplN)) '起動している場合は対象のプロセス

            'foreach構文で列挙する
            For Each myProcess In myProcessArray
                '起動していれば、閉じて、強制終了する
                myProcess.CloseMainWindow()
                If Not myProcess.CloseMainWindow() Then
                    myProcess.Kill()
                End If
                myProcess.Close() 'プロセスを閉じる
                myProcess.Dispose() 'プロセスを破棄する
            Next

        Catch ex As Exception
            MessageBox.Show("アプリケーションの強制終了に失敗しました。")
            End
        End Try

    End Sub

    'OFF1019

    Private Function getInstallList(ByVal appName As String) As Boolean

        ' Searches the Uninstall subkeys under HKEY_LOCAL_MACHINE for a DisplayName containing
        ' appName, using the case-sensitive String.Contains, and stops at the first hit. Subkeys
        ' without a DisplayName are skipped.
        Dim regkey As Microsoft.Win32.RegistryKey
        Dim regkey2UCs As Microsoft.Win32.RegistryKey
        Dim name As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall"
        Dim nameWow64 As String = "SOFTWARE\Wow6432Node\Microsoft\Windows\CurrentVersion\Uninstall"

        Dim Key2DNs As String() = Nothing

        regkey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(name, False)
        Key2DNs = regkey.GetSubKeyNames()

        Dim key2DN As String
        Dim displayName As String
        Dim installFlg As Boolean = False
        For Each key2DN In Key2DNs
            regkey2UCs = regkey.OpenSubKey(key2DN)
            If Not regkey2UCs.GetValue("DisplayName") Is Nothing Then
                displayName = regkey2UCs.GetValue("DisplayName").ToString()
                If displayName.Contains(appName) Then
                    installFlg = True
                    Exit For
                End If
            End If
        Next

        '64bitOSではWindows32のレジストリキーも読み込む
        If IntPtr.Size = 8 AndAlso installFlg = False Then
            ' IntPtr.Size is 8 only in a 64-bit process, where 32-bit installers register under
            ' Wow6432Node. That view is scanned only when the first pass found nothing.
            name = nameWow64

            regkey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(name, False)
            Key2DNs = regkey.GetSubKeyNames()

            For Each key2DN In Key2DNs
                regkey2UCs = regkey.OpenSubKey(key2DN)
                If Not regkey2UCs.GetValue("DisplayName") Is Nothing Then
                    displayName = regkey2UCs.GetValue("DisplayName").ToString()
                    If displayName.Contains(appName) Then
                        installFlg = True
                        Exit For
                    End If
                End If
            Next
        End If

        Return installFlg

    End Function

    ''' <summary>
    ''' When verUp is set, checks for setup.exe on the desktop and then in InsTemp. The two checks
    ''' are independent, so both installers start when both files exist. The album CSV is archived
    ''' last unless an installer block returned early.
    ''' </summary>
    Private Sub frmMain_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        'OFF1019
        Dim setupFile As String
        Dim setupFileTemp As String

        If verUp = True Then
            setupFile = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) + "\setup.exe"
            If File.Exists(setupFile) = True Then
                Try
                    'install.txt作成（"0"を書き込む）
                    Dim appPass1 As String = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
                    Call chackRightChar(appPass1)
                    DName = DName + "install.txt"
                    appPass1 = DName
                    ' install.txt is written at the path held in DName with the text "0" in
                    ' Shift_JIS. A failure here is swallowed and does not stop the installer
                    ' launch.
                    Dim entryWriter As New StreamWriter(appPass1, False, System.Text.Encoding.GetEncoding("shift_jis"))
                    entryWriter.Write("0")
                    entryWriter.Close()
                Catch ex As Exception
                End Try

                Try
                    'dbをバックアップへ移動
                    If File.Exists(g_dbPath + "\" + g_db_file) Then
                        ' File.Move throws if the backup already exists, so an existing backup is
                        ' deleted first. On any other failure the Catch shows the message and
                        ' returns, so neither the installer starts nor the CSV is archived.
                        If File.Exists(g_dbPath + "\db\backup_" + g_db_file) Then
                            File.Delete(g_dbPath + "\db\backup_" + g_db_file)
                        End If
                        File.Move(g_dbPath + "\" + g_db_file, g_dbPath + "\db\backup_" + g_db_file)
                    End If
                    Process.Start(setupFile)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                End Try
            End If

            setupFileTemp = InsTemp + "\setup.exe"

            If File.Exists(setupFileTemp) = True Then
                Try
                    'install.txt作成（"0"を書き込む）
                    Dim appPass1 As String = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
                    Call chackRightChar(appPass1)
                    DName = DName + "install.txt"
                    appPass1 = DName
                    Dim entryWriter As New StreamWriter(appPass1, False, System.Text.Encoding.GetEncoding("shift_jis"))
                    entryWriter.Write("0")
                    entryWriter.Close()
                Catch ex As Exception
                End Try

                Try
                    'db（バックアップ）を削除
                    Try
                        ' Unlike the desktop case, failures while backing up the database are
                        ' swallowed here, so the installer in InsTemp still starts. Only an
                        ' exception from Process.Start reaches the outer Catch and returns.
                        If File.Exists(g_dbPath + "\" + g_db_file) Then
                            If File.Exists(g_dbPath + "\db\backup_" + g_db_file) Then
                                Try
                                    ' When a backup already exists, the delete and the move share
                                    ' one Try, so a failed delete leaves the database where it is.
                                    File.Delete(g_dbPath + "\db\backup_" + g_db_file)
                                    File.Move(g_dbPath + "\" + g_db_file, g_dbPath + "\db\backup_" + g_db_file)
                                Catch ex As Exception
                                End Try
                            Else
                                File.Move(g_dbPath + "\" + g_db_file, g_dbPath + "\db\backup_" + g_db_file)
                            End If
                        End If
                    Catch ex As Exception

                    End Try

                    Process.Start(setupFileTemp)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                End Try
            End If
        End If

        Dim purint_CSV_file As String
        Dim purint_CSV_file_old As String
        purint_CSV_file = gCSVfile + "\album_data.csv"
        purint_CSV_file_old = OLD_CSVfile + "\album_data.csv"
        If File.Exists(purint_CSV_file) = True Then
            ' File.Move throws if the destination exists, so the previously archived
            ' album_data.csv in OLD_CSVfile is deleted first.
            If File.Exists(purint_CSV_file_old) = True Then
                File.Delete(purint_CSV_file_old)
            End If
            File.Move(purint_CSV_file, purint_CSV_file_old)
        End If

    End Sub
End Class
