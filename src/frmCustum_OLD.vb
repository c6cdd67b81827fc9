Imports System.IO
Imports System.Xml.Serialization

''' <summary>
''' 旧情報閲覧: shows the album presets kept in the old format (db\custom.xml, CustumClass) next to
''' the custom-set editor, read only. The list holds the set names; the grid the chosen set's
''' values. It belongs to the window it was opened from, so it closes with the editor.
''' </summary>
Public Class frmCustum_OLD

    Private sets() As CustumClass

    Private Sub frmCustum_OLD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim opener As Form = Form.ActiveForm
        If Me.Owner Is Nothing AndAlso opener IsNot Nothing AndAlso opener IsNot Me Then
            Me.Owner = opener
        End If

        ListBox1.Items.Clear()
        DataGridView1.Columns.Clear()
        DataGridView1.Columns.Add("item", "項目")
        DataGridView1.Columns.Add("value", "内容")
        DataGridView1.Columns(0).Width = 200
        DataGridView1.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        Dim exeDir As String = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
        Dim oldFile As String = Path.Combine(Path.Combine(exeDir, "db"), "custom.xml")
        If File.Exists(oldFile) = False Then
            Label1.Text = "旧形式のカスタム設定はありません。"
            Exit Sub
        End If

        Try
            Dim serializer As New XmlSerializer(GetType(CustumClass()))
            Dim fs As New FileStream(oldFile, FileMode.Open, FileAccess.Read)
            Try
                sets = CType(serializer.Deserialize(fs), CustumClass())
            Finally
                fs.Close()
            End Try
        Catch ex As Exception
            ' A new-format file in custom.xml does not fit CustumClass.
            sets = Nothing
            Label1.Text = "旧形式のカスタム設定を読み込めませんでした。"
            Exit Sub
        End Try

        If sets Is Nothing OrElse sets.Length = 0 Then
            Label1.Text = "旧形式のカスタム設定はありません。"
            Exit Sub
        End If

        Dim i As Integer
        For i = 0 To sets.Length - 1
            If sets(i).cutum_abmName <> "" Then
                ListBox1.Items.Add(sets(i).cutum_abmName)
            Else
                ListBox1.Items.Add("（名称なし）" & sets(i).cutum_abmHinmei)
            End If
        Next
        Label1.Text = sets.Length.ToString & "件のカスタム設定"
        ListBox1.SelectedIndex = 0
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        DataGridView1.Rows.Clear()
        If sets Is Nothing Then Exit Sub
        Dim ix As Integer = ListBox1.SelectedIndex
        If ix < 0 OrElse ix >= sets.Length Then Exit Sub

        ' One row per field of the set that holds a value, named without the cutum_ prefix.
        For Each fi As System.Reflection.FieldInfo In GetType(CustumClass).GetFields()
            Dim v As Object = fi.GetValue(sets(ix))
            If v IsNot Nothing AndAlso CStr(v) <> "" Then
                DataGridView1.Rows.Add(fi.Name.Replace("cutum_", ""), CStr(v))
            End If
        Next
    End Sub

    '閉じる
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

End Class
