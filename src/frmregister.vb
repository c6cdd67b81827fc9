' Collects a studio's registration details (name, customer code, email address and network adapter
' MAC address), validates them, and writes them into Global_Module fields that frmMain also
' displays. Load fills the boxes from those globals and from a WMI query of the network adapters,
' and fills lstCustomUser from Global_Module.CustomCode. Button1 checks each field in turn and
' stops with a message box at the first failure. When the code matches a listed custom user and a
' St_Auth entry, Button1 offers a password-protected special mode that ends in frmMain.set_ini and
' Application.Restart. Any close, from either button or the window frame, runs FormClosed, which
' copies the boxes back into the globals.
Imports System.Management
Imports System.Text.RegularExpressions

Public Class frmregister

    ''' <summary>
    ''' Writes the MAC address of each IP-enabled adapter into TextBox4 in turn, so when several
    ''' qualify, the last one WMI returns is what remains. When none qualify, the box is left as it
    ''' was.
    ''' </summary>
    Private Sub EnumNetworkAdapters()
        Dim macAdress As String
        ' The WMI filter drops adapters with no MAC, and the IPEnabled test below drops adapters
        ' without an active IP configuration.
        Dim s As New System.Management.ManagementObjectSearcher("SELECT * FROM Win32_NetworkAdapterConfiguration WHERE MACAddress is not null")
        Dim moc As System.Management.ManagementObjectCollection = s.Get()
        Dim mo As System.Management.ManagementObject

        For Each mo In moc
            If CBool(mo("IPEnabled")) = True Then
                macAdress = mo("MacAddress")
                TextBox4.Text = macAdress
            End If
        Next

    End Sub
    Function checkAdrr(ByVal Param)

        Dim regEmail As New Regex("\b[-\w.]+@[-\w.]+\.[-\w]+\b")

        Return regEmail.IsMatch(Param)

    End Function

    ''' <summary>
    ''' Closing here skips all validation, but FormClosed still runs and copies whatever is in the
    ''' boxes into the globals.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Validates in a fixed order (name, code, email, MAC), and at the first failure shows a
    ''' message and returns with the form still open. Only a full pass reaches the Close calls at
    ''' the end. str_tmp carries the bare studio code used later to match lstCustomUser and St_Auth.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim flg As Boolean
        Dim ip_txt As String = String.Empty
        Dim ip_len As Integer
        Dim str_tmp As String
        Dim St_Code As String

        ' gUseOffice starts false on every click, and only the password branch for the listed
        ' codes sets it again. It decides pnl_inner's visibility and which path FormClosed takes.
        Global_Module.gUseOffice = False

        If TextBox1.Text <> "" Then
            Global_Module.gStName = TextBox1.Text
            ' The main window title changes as soon as the name is accepted, even if a later check
            ' fails.
            frmMain.Text = "PRO-NET for Windows Ver:" & Application.ProductVersion & "  " & Global_Module.gStName & "様用"
            setting_ok = True
        Else
            MessageBox.Show("写真館名を入力して下さい。")
            setting_ok = False
            Exit Sub
        End If

        Global_Module.outsourcing = False
        ' A hyphen separates a code from trailing text in entries longer than four characters.
        ip_txt = "-"

        ip_len = 0
        str_tmp = ""
        If TextBox2.Text <> "" Then
            St_Code = TextBox2.Text
            Select Case St_Code
                ' These codes are accepted only after frmPasswd leaves gInnerPassWd equal to a
                ' fixed value. str_tmp stays empty for them, so the lstCustomUser match below
                ' finds nothing unless the list holds an empty item.
                Case "9701", "9702", "9707", "9711", "9712", "9721", "9722", "9723", "9724"

                    Dim mypad As New frmPasswd
                    mypad.ShowDialog()
                    If Global_Module.gInnerPassWd = "INNER_PASSWORD" Then
                        Global_Module.gStCode = St_Code
                        setting_ok = True
                        Global_Module.gUseOffice = True
                    Else
                        MessageBox.Show("パスワードが違います。この得意先コードの使用はできません。")
                        Global_Module.gInnerPassWd = ""
                        Global_Module.gUseOffice = False
                        ' The earlier code goes back into the box, which FormClosed takes on any close.
                        TextBox2.Text = Global_Module.gStCode
                        setting_ok = False
                        Exit Sub

                    End If
                Case Else
                    Global_Module.gInnerPassWd = ""
                    Global_Module.gUseOffice = False
                    ' Longer entries are accepted in two shapes: a code followed by a hyphen, or
                    ' any text starting with G.
                    If St_Code.Length > 4 Then
                        ip_len = St_Code.IndexOf(ip_txt)
                        ' IndexOf returns -1 when there is no hyphen and 0 when the hyphen comes
                        ' first, and both fall through to the G test. For example, "1234 - Studio"
                        ' gives ip_len 5, gStCode keeps the whole text, and gRealSTcode and
                        ' str_tmp become "1234".
                        If ip_len > 0 Then
                            Global_Module.gStCode = St_Code
                            str_tmp = St_Code.Substring(0, ip_len)
                            str_tmp = str_tmp.Trim
                            Global_Module.gRealSTcode = ""
                            ip_len = Global_Module.gStCode.IndexOf(ip_txt)
                            If ip_len > 0 Then
                                Global_Module.gRealSTcode = Global_Module.gStCode.Substring(0, ip_len)
                                Global_Module.gRealSTcode = Global_Module.gRealSTcode.Trim
                            Else
                                Global_Module.gRealSTcode = Global_Module.gStCode
                            End If


                        Else
                            Dim tmp_char As String = ""
                            tmp_char = St_Code.Substring(0, 1)
                            ' A G code is kept whole and sets outsourcing. str_tmp stays empty, so
                            ' the code is never matched against lstCustomUser.
                            If tmp_char = "G" Then
                                Global_Module.gStCode = St_Code
                                Global_Module.gRealSTcode = Global_Module.gStCode
                                Global_Module.outsourcing = True
                            Else
                                MessageBox.Show("コードは4桁以内です。確認して下さい。")
                                setting_ok = False
                                Exit Sub
                            End If
                        End If
                    Else
                        ' Codes of up to four characters must parse as an Integer, and any parse
                        ' failure lands in the Catch and the generic input message. The parsed
                        ' value is discarded and the text is stored, so "0123" keeps its leading
                        ' zero, and a signed entry such as "-12" also passes.
                        Try
                            flg = True

                            Dim chknum As Integer

                            chknum = Integer.Parse(St_Code)

                            ' Returns with the form open and the cursor placed in the code box.
                            If isOneByteChar(St_Code) = False Then
                                MessageBox.Show("得意先コードに全角文字が含まれいます。" & vbCrLf & _
                                "ご確認下さい。")
                                TextBox2.Focus()
                                Exit Sub
                            End If
                        Catch ex As System.Exception
                            flg = False
                        End Try

                        If flg = False Then
                            MessageBox.Show("入力内容に不備があります。" & vbCrLf & _
                            "再度ご入力お願いいたします。")
                            setting_ok = False
                            Exit Sub
                        Else
                            Global_Module.gStCode = St_Code
                            str_tmp = St_Code
                            Global_Module.gRealSTcode = St_Code
                            setting_ok = True
                        End If

                    End If

            End Select

        Else
            MessageBox.Show("写真館コードを入力して下さい。")
            setting_ok = False
            Exit Sub
        End If

        If TextBox3.Text <> "" Then

            ' The address is trimmed before both checks, so surrounding spaces never cause a
            ' rejection.
            Global_Module.gemailAdress = TextBox3.Text.Trim
            If isOneByteChar(Global_Module.gemailAdress) = True Then
            Else
                MessageBox.Show("メールアドレスに全角文字が含まれいます。" & vbCrLf & _
                "ご確認下さい。")
                TextBox3.Focus()
                Exit Sub
            End If

            Global_Module.gChckMadrr = True
            If checkAdrr(Global_Module.gemailAdress) = False Then
                Global_Module.gChckMadrr = False
                MessageBox.Show("メールアドレスが不適切です。")
                setting_ok = False
                Exit Sub
            Else
                Global_Module.gChckMadrr = True
            End If
            setting_ok = True
        Else
            MessageBox.Show("メールアドレスを入力して下さい。")
            setting_ok = False
            Exit Sub
        End If

        ' TextBox4 is normally filled by EnumNetworkAdapters at Load, so an empty box here means
        ' no IP-enabled adapter was found and no saved address existed.
        If TextBox4.Text <> "" Then
            Global_Module.gMacAdress = TextBox4.Text
            setting_ok = True
        Else
            MessageBox.Show("ネットワーク接続の設定に不備があります。確認をお願いします。")
            setting_ok = False
            Exit Sub
        End If

        If Global_Module.gUseOffice = True Then
            frmMain.pnl_inner.Visible = True
        Else
            frmMain.pnl_inner.Visible = False
        End If

        ' setting_ok is true on every path that reaches this line, since each failure above
        ' returns first.
        If setting_ok = True Then
            Dim Check_Max As Integer
            Dim Work_STcode As String
            Dim i As Integer
            Dim Work_AuthSTcode As String
            Dim studio_str As String
            Dim FlgStudioOK As Boolean

            ' Each list entry is compared with str_tmp. A match then also needs a St_Auth entry
            ' with the same studioCode before the special mode is offered.
            If lstCustomUser.Items.Count > 0 Then
                Dim Flg_FindCustom As Boolean = False

                For Check_Max = 0 To lstCustomUser.Items.Count - 1
                    Work_STcode = CStr(lstCustomUser.Items(Check_Max))
                    If Work_STcode = str_tmp Then
                        Flg_FindCustom = True
                        i = 0
                        Work_AuthSTcode = ""
                        studio_str = ""
                        FlgStudioOK = False
                        ' If St_Auth is Nothing, reading Length throws, and the Catch treats the
                        ' code as not authorised.
                        Try
                            If St_Auth.Length > 0 Then
                                For i = 0 To St_Auth.Length - 1
                                    Work_AuthSTcode = St_Auth(i).studioCode
                                    If Work_AuthSTcode = str_tmp Then
                                        FlgStudioOK = True
                                        Exit For
                                    End If
                                Next

                            End If

                        Catch ex As System.Exception
                            FlgStudioOK = False
                        End Try

                        If FlgStudioOK = True Then
                            Select Case MessageBox.Show("専用モードがご使用になれます。専用モード使用の為、パスワード認証を行いますか？", _
                                   "専用モードがご使用可能です", MessageBoxButtons.YesNo, _
                                   MessageBoxIcon.Information)
                                Case Windows.Forms.DialogResult.Yes
                                    Dim myAuth As New frmAuthentication
                                    myAuth.ShowDialog()
                                    ' A failed frmAuthentication result leaves the loop without
                                    ' saving anything, and the form then closes as usual.
                                    If Auth_OK = False Then
                                        Exit For
                                    End If

                                    ' Repeats the copy that FormClosed performs, so the globals
                                    ' and st_kind hold the box values before set_ini runs.
                                    If Global_Module.gUseOffice = False Then

                                        ' Reading Length of a Nothing array throws, and the Catch
                                        ' then creates a one-element st_kind so the Member_Num
                                        ' writes below have an array to index.
                                        Try
                                            If st_kind.Length > 0 Then
                                            End If

                                        Catch ex As System.Exception
                                            ReDim st_kind(0)
                                        End Try

                                        If TextBox2.Text <> "" Then
                                            Global_Module.gStCode = TextBox2.Text
                                            frmMain.txtStCode.Text = Global_Module.gStCode

                                            ' A Member_Num of -1 means no st_kind entry is
                                            ' written.
                                            If Global_Module.Member_Num > -1 Then
                                                Global_Module.st_kind(Global_Module.Member_Num).g_StudioCode = Global_Module.gStCode
                                            End If

                                        Else
                                            Global_Module.gStCode = ""
                                        End If
                                    Else
                                        Global_Module.gStCode = TextBox2.Text
                                        frmMain.txtStCode.Text = Global_Module.gStCode
                                    End If

                                    If TextBox1.Text <> "" Then
                                        Global_Module.gStName = TextBox1.Text
                                        frmMain.cmbStName.Text = Global_Module.gStName

                                        If Global_Module.Member_Num > -1 Then
                                            Global_Module.st_kind(Global_Module.Member_Num).g_StudioName = Global_Module.gStName
                                        End If
                                    Else
                                        Global_Module.gStName = ""
                                    End If

                                    If TextBox3.Text <> "" Then
                                        Global_Module.gemailAdress = TextBox3.Text
                                    Else
                                        Global_Module.gemailAdress = ""
                                    End If

                                    Global_Module.gMacAdress = TextBox4.Text
                                    str_tmp = Global_Module.gMacAdress

                                    ' Colons are removed from the address, so "00:1A:2B:3C:4D:5E"
                                    ' becomes "001A2B3C4D5E". Hyphen-separated text passes through
                                    ' unchanged.
                                    Global_Module.gMacAdress = ""
                                    Dim Temp_Str() As String = str_tmp.Split(":")
                                    For i = 0 To Temp_Str.Length - 1
                                        Global_Module.gMacAdress = Global_Module.gMacAdress & Temp_Str(i)
                                    Next

                                    ' Or evaluates all three tests, and any empty value stops the
                                    ' sub before set_ini and the restart.
                                    If Global_Module.gStCode = "" Or Global_Module.gStName = "" Or Global_Module.gemailAdress = "" Then
                                        MessageBox.Show("お客様情報に不備が有ります。ご確認下さい。")
                                        Exit Sub
                                    End If

                                    frmMain.set_ini()
                                    Application.Restart()

                                    Exit For

                                Case Windows.Forms.DialogResult.No
                                    ' Declining, like having no matching list entry, turns
                                    ' gUseCustmSP off. When it was on, the user is told that a
                                    ' restart is needed to return to normal mode.
                                    If Global_Module.gUseCustmSP = True Then
                                        MessageBox.Show("通常モードに戻るにはPRONETを再起動して下さい。")
                                    End If
                                    Global_Module.gUseCustmSP = False

                                    Exit For
                                Case Else
                                    Exit For
                            End Select
                        End If
                    End If
                Next 'Check_Max
                If Flg_FindCustom = False Then
                    If Global_Module.gUseCustmSP = True Then
                        MessageBox.Show("通常モードに戻るにはPRONETを再起動して下さい。")
                    End If
                    Global_Module.gUseCustmSP = False
                End If
            End If

            Me.Close()
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Code page 932 (Shift-JIS) encodes half-width characters in one byte and full-width ones in
    ''' two. Equal byte and character counts therefore mean no full-width characters: "ab1" gives 3
    ''' bytes for 3 characters, while "ａb" gives 3 bytes for 2. An empty string returns True.
    ''' </summary>
    Private Function isOneByteChar(ByVal str As String) As Boolean

        'シフトJISに変換
        Dim bytes As Byte() = System.Text.Encoding.GetEncoding(932).GetBytes(str)

        If bytes.Length = str.Length Then
            Return True
        Else
            Return False
        End If

    End Function


    ''' <summary>
    ''' Runs on every close, after the form has already closed, so the final message only informs
    ''' and cannot keep the form open. gStCode takes the box text as typed, even after a failed
    ''' check, so "1234 - Studio" is stored whole. With gUseOffice set, the code and name are copied
    ''' even when empty.
    ''' </summary>
    Private Sub frmregister_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim tmp_char As String
        Dim i As Integer

        If Global_Module.gUseOffice = False Then

            ' This is the same Nothing guard on st_kind as in Button1_Click.
            Try
                If st_kind.Length > 0 Then
                End If

            Catch ex As System.Exception
                ReDim st_kind(0)
            End Try


            If TextBox2.Text <> "" Then
                Global_Module.gStCode = TextBox2.Text
                frmMain.txtStCode.Text = Global_Module.gStCode

                If Global_Module.Member_Num > -1 Then
                    Global_Module.st_kind(Global_Module.Member_Num).g_StudioCode = Global_Module.gStCode
                End If
            Else
                Global_Module.gStCode = ""
            End If

            If TextBox1.Text <> "" Then
                Global_Module.gStName = TextBox1.Text
                frmMain.cmbStName.Text = Global_Module.gStName

                If Global_Module.Member_Num > -1 Then
                    Global_Module.st_kind(Global_Module.Member_Num).g_StudioName = Global_Module.gStName
                End If
            Else
                Global_Module.gStName = ""
            End If
        Else
            Global_Module.gStCode = TextBox2.Text
            frmMain.txtStCode.Text = Global_Module.gStCode

            Global_Module.gStName = TextBox1.Text
            frmMain.cmbStName.Text = Global_Module.gStName

        End If

        If TextBox3.Text <> "" Then
            Global_Module.gemailAdress = TextBox3.Text
        Else
            Global_Module.gemailAdress = ""
        End If

        ' Same colon removal as in Button1_Click, so gMacAdress ends up without separators even
        ' though TextBox4 shows the separated WMI form.
        Global_Module.gMacAdress = TextBox4.Text
        tmp_char = Global_Module.gMacAdress

        Global_Module.gMacAdress = ""
        Dim Temp_Str() As String = tmp_char.Split(":")
        For i = 0 To Temp_Str.Length - 1
            Global_Module.gMacAdress = Global_Module.gMacAdress & Temp_Str(i)
        Next

        If Global_Module.gStCode = "" Or Global_Module.gStName = "" Or Global_Module.gemailAdress = "" Then
            MessageBox.Show("お客様情報に不備が有ります。ご確認下さい。")
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' The boxes are filled from the saved globals, and EnumNetworkAdapters then runs again. A MAC
    ''' found by WMI therefore replaces the saved gMacAdress in TextBox4, and the saved value stays
    ''' only when no IP-enabled adapter is found.
    ''' </summary>
    Private Sub frmregister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        EnumNetworkAdapters()

        If Global_Module.gStCode <> "" Then
            TextBox2.Text = Global_Module.gStCode

        Else
            TextBox2.Text = ""

        End If
        If Global_Module.gStName <> "" Then
            TextBox1.Text = Global_Module.gStName

        Else
            TextBox1.Text = ""

        End If

        If Global_Module.gMacAdress <> "" Then
            TextBox4.Text = Global_Module.gMacAdress

        Else
            TextBox4.Text = ""

        End If

        If Global_Module.gemailAdress <> "" Then
            TextBox3.Text = Global_Module.gemailAdress
        Else
            TextBox3.Text = ""
        End If

        Call EnumNetworkAdapters()

        ' The list is cleared and rebuilt only when CustomCode has entries. Otherwise its current
        ' items are left untouched.
        If Global_Module.CustomCode.Length > 0 Then
            Dim u As Integer
            lstCustomUser.Items.Clear()

            For u = 0 To Global_Module.CustomCode.Length - 1
                lstCustomUser.Items.Add(Global_Module.CustomCode(u))
            Next

        End If

    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
End Class
