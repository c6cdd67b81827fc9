Imports System.Net

''' <summary>
''' Album presets (custom sets, db\new_custom.xml) and the custom-set editor frmCustomSet, driven from
''' the album tab of frmMain as a studio would; the staff side (frmEditCustum, frmSendCustom_XML) is
''' opened directly, as behind the editor's staff-IP gate (the stand-in server's IPCheck answers
''' 127.0.0.1, so the gate stays shut for the program).
''' </summary>
<Collection("ui")>
Public Class PresetTests

    <Fact>
    Public Sub PresetSavedInEditorSurvivesRestartAndFillsAlbumControls()
        ' A random six-character suffix keeps this preset's name apart from presets of other runs.
        Dim name = "PRESET_" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Ui(Sub()
               Dim f = StartWithAlbums(True)
               ' The last album is taken; StartWithAlbums has already asserted more than one
               ' album, so index 0 later is sure to be a different one.
               f.ComboBox6.SelectedIndex = f.ComboBox6.Items.Count - 1
               Application.DoEvents()
               Dim album = f.ComboBox6.Text
               Dim shown = SavePresetThroughEditor(f, name)
               ' The editor must open showing the album chosen on the tab.
               Assert.Equal(album, shown("ComboBox6"))
               Assert.NotEqual("", shown("ComboBox7"))
               Assert.True(File.Exists(PresetFile), "no preset file")
               CloseMain()

               ' This start is not fresh, so the preset file saved above is kept and must be read
               ' back.
               f = StartWithAlbums(False)
               Assert.Contains(name, ComboItems(f.ComboBox13))
               f.ComboBox6.SelectedIndex = 0
               Application.DoEvents()
               ' Moving to another album first proves the preset, not leftover state, fills the
               ' controls.
               Assert.NotEqual(album, f.ComboBox6.Text)
               f.お客様専用商品名で表示ToolStripMenuItem.PerformClick()
               ' Clearing the choice first makes the next assignment a real change, so the preset
               ' is applied even if its index was already selected.
               f.ComboBox13.SelectedIndex = -1
               f.ComboBox13.SelectedIndex = f.ComboBox13.Items.IndexOf(name)
               Application.DoEvents()
               For Each c In PresetCombos
                   ' The control name is put on both sides, so a failing assertion shows which
                   ' list differs.
                   Assert.Equal(c & "=" & shown(c), c & "=" & f.Controls.Find(c, True)(0).Text)
               Next
               CloseMain()
           End Sub)
    End Sub

    <Fact>
    Public Sub SetRegisteredForTheMacComesBackFromTheEditorsFetch()
        Dim name = "LABSET_" & Guid.NewGuid().ToString("N").Substring(0, 6)
        ' The code is "9" followed by five digits, e.g. "9" & 42817 gives "942817"; Random.Next's
        ' upper bound is exclusive, so the digits run from 10000 to 99998.
        Dim code = "9" & New Random().Next(10000, 99999).ToString()
        Ui(Sub()
               ' The studio's PC makes two presets and is known to the lab under its customer code.
               Dim f = StartWithAlbums(True)
               SavePresetThroughEditor(f, name)
               SavePresetThroughEditor(f, name & "_2")
               ' The MAC address is what the lab files the set under and what frmSendCustom_XML
               ' must fill in.
               Dim mac As String = DALNOLOR.Global_Module.gMacAdress
               Assert.False(String.IsNullOrEmpty(mac), "the PC's MAC address")
               ' The Start report tells the lab's web service which MAC belongs to the customer
               ' code, so the staff search can find the PC.
               ReportToLab(code, mac)

               ' Staff: find the customer's PC, then register the preset for that MAC at once.
               Dim messages As New List(Of String)
               WithDialogs(New Dictionary(Of String, Action(Of Form)) From {
                   {"frmEditCustum", Sub(ed) Later(ed, Sub()
                                                               ed.Controls.Find("txtTcode", True)(0).Text = code
                                                               Click(ed, "Button1")
                                                               Click(ed, "Button3")
                                                           End Sub)},
                   {"frmSelectCSTM_Reserve", Sub(r) Click(r, "Button1")},
                   {"MessageBoxForm", Answer(messages)}}, Sub() Call New DALNOLOR.frmEditCustum().ShowDialog())
               ' The customer chosen in the staff editor must be the code reported above.
               Assert.Equal(code, DALNOLOR.Global_Module.TarCSTM_TokuiCode)
               Dim sentTo As String = ""
               WithDialogs(New Dictionary(Of String, Action(Of Form)) From {
                   {"frmSendCustom_XML", Sub(s) Later(s, Sub()
                                                                 ' The target is read from the send form before
                                                                 ' Button1 and Button3 are clicked, so sentTo shows
                                                                 ' whom the form would send to.
                                                                 sentTo = s.Controls.Find("TextBox1", True)(0).Text
                                                                 Click(s, "Button1")
                                                                 Click(s, "Button3")
                                                             End Sub)},
                   {"frmCSTM_Massage", Sub(m) Click(m, "Button1")},
                   {"MessageBoxForm", Answer(messages)}}, Sub() Call New DALNOLOR.frmSendCustom_XML().ShowDialog())
               Assert.Equal(mac, sentTo)
               ' The lab's folder for a PC is named by its MAC in upper case with separators
               ' dropped, e.g. "aa-bb-cc-dd-ee-ff" gives "AABBCCDDEEFF".
               Dim labSet = Path.Combine(LabRoot, "server", "machines", New String(mac.ToUpperInvariant().Where(Function(ch) Char.IsLetterOrDigit(ch)).ToArray()), "custom.xml")
               Assert.True(File.Exists(labSet) AndAlso File.ReadAllText(labSet).Contains(name), "the lab holds the set as the PC's current set")
               CloseMain()

               ' The same PC, its presets gone and another one saved since, fetches its set again in the editor (Button5).
               FreshProgramFolder()
               WriteStudios("見本写真館,123456")
               f = StartWithAlbums(False)
               SavePresetThroughEditor(f, "OLD_" & name)
               ' The first frmCustomSet is the one opened from the menu; a second one is the
               ' editor reopened after the fetch.
               Dim editors = 0
               Dim reopened As String() = {}
               WithDialogs(New Dictionary(Of String, Action(Of Form)) From {
                   {"frmCustomSet", Sub(ed)
                                        editors += 1
                                        If editors > 1 Then
                                            Later(ed, Sub()
                                                          Dim list = CType(ed.Controls.Find("ListBox1", True)(0), ListBox)
                                                          ' The reopened editor's list is taken as strings, so
                                                          ' it can be compared with the names sent to the lab.
                                                          reopened = list.Items.Cast(Of Object).Select(Function(o) o.ToString()).ToArray()
                                                          Click(ed, "Button3")
                                                      End Sub)
                                            Return
                                        End If
                                        ' the saved preset shown, then the fetch
                                        Later(ed, Sub()
                                                      ' Setting SelectedIndex raises no Click, so the
                                                      ' editor's ListBox1_Click handler is called directly
                                                      ' to show the preset, as a mouse click would.
                                                      CType(ed.Controls.Find("ListBox1", True)(0), ListBox).SelectedIndex = 0
                                                      CallHandler(ed, "ListBox1_Click", EventArgs.Empty)
                                                      Click(ed, "Button5")
                                                  End Sub)
                                    End Sub},
                   {"MessageBoxForm", Answer(messages)}}, Sub() f.お客様専用商品名を確認ToolStripMenuItem.PerformClick())
               Assert.True(editors >= 2, "the fetch reopens the editor with the fetched set")
               ' The fetched set replaces the local one: the OLD_ preset is gone and the lab's two
               ' presets come back in the order they were saved.
               Assert.Equal({name, name & "_2"}, reopened)
               Assert.Equal({name, name & "_2"}, ComboItems(f.ComboBox13))
               ' The fetched set is also written to the preset file, so it outlives this session.
               Assert.Contains(name, File.ReadAllText(PresetFile))
               CloseMain()
           End Sub)
    End Sub

    <Fact>
    Public Sub DeletingTheLastPresetRemovesTheFile()
        Dim name = "LAST_" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Ui(Sub()
               Dim f = StartWithAlbums(True)
               SavePresetThroughEditor(f, name)
               Assert.True(File.Exists(PresetFile))
               CloseMain()

               f = StartWithAlbums(False)
               Assert.Equal({name}, ComboItems(f.ComboBox13))
               ' -1 makes the count assertion fail if the editor handler never ran.
               Dim listed As Integer = -1
               WithDialogs(New Dictionary(Of String, Action(Of Form)) From {
                   {"frmCustomSet", Sub(ed) Later(ed, Sub()
                                                              Dim list = CType(ed.Controls.Find("ListBox1", True)(0), ListBox)
                                                              listed = list.Items.Count
                                                              list.SelectedIndex = list.Items.IndexOf(name)
                                                              ' Button2 deletes the selected preset, and Answer
                                                              ' says Yes to any confirmation it asks; Button3 then
                                                              ' closes the editor.
                                                              Click(ed, "Button2")
                                                              Click(ed, "Button3")
                                                          End Sub)},
                   {"MessageBoxForm", Answer(New List(Of String))}}, Sub() f.お客様専用商品名を確認ToolStripMenuItem.PerformClick())
               Assert.Equal(1, listed)
               ' Removing the only preset removes the file rather than leaving an empty one.
               Assert.False(File.Exists(PresetFile), "the preset file is deleted with the last preset")
               Assert.Empty(ComboItems(f.ComboBox13))
               CloseMain()
           End Sub)
    End Sub

    <Fact>
    Public Sub PresetFileDeliveredBesideTheSavedOneTakesItsPlaceAtStart()
        Dim name = "MINE_" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim delivered = "LAB_" & Guid.NewGuid().ToString("N").Substring(0, 6)
        ' This file's name differs from PresetFile's (new_custum against new_custom); the test
        ' places a file under this name beside the saved one.
        Dim deliveredFile = Path.Combine(AppDir, "db", "new_custum.xml")
        Ui(Sub()
               Dim f = StartWithAlbums(True)
               SavePresetThroughEditor(f, name)
               CloseMain()
               ' The delivered file is the saved file with the preset renamed, so it differs from
               ' the saved one only in the preset's name.
               File.WriteAllText(deliveredFile, File.ReadAllText(PresetFile).Replace(name, delivered))
               f = StartWithAlbums(False)
               ' At start the delivered file replaces the saved presets, so only the lab's name is
               ' offered.
               Assert.Equal({delivered}, ComboItems(f.ComboBox13))
               ' The delivered file is consumed at start, so it cannot replace later edits again.
               Assert.False(File.Exists(deliveredFile))
               CloseMain()
           End Sub)
    End Sub

    ' ---- helpers ----

    Private Shared ReadOnly Property PresetFile As String
        Get
            Return Path.Combine(AppDir, "db", "new_custom.xml")
        End Get
    End Property

    ''' <summary>Start (on a fresh folder if asked) and the album tables fetched by the menu, album tab shown.</summary>
    Private Shared Function StartWithAlbums(fresh As Boolean) As DALNOLOR.frmMain
        If fresh Then
            FreshProgramFolder()
            WriteStudios("見本写真館,123456")
        End If
        ' The menu item's dialogs are answered with an empty map, and the album tab is then shown
        ' so its combos are filled.
        Dim f = StartMain()
        WithDialogs(New Dictionary(Of String, Action(Of Form)), Sub() f.アルバム用データベースを取得ToolStripMenuItem.PerformClick())
        f.TabControl1.SelectedTab = f.TabPage5
        Application.DoEvents()
        ' Later tests pick the last album and then the first, which needs at least two albums.
        Assert.True(f.ComboBox6.Items.Count > 1, "album names from the album DB")
        Return f
    End Function

    ''' <summary>The album choices a preset holds, by the control names frmMain and frmCustomSet share.</summary>
    Private Shared ReadOnly PresetCombos As String() = {"ComboBox6", "ComboBox7", "ComboBox8", "Hyoushi_nameComboBox", "mensituComboBox", "ComboBox9", "Box_nameComboBox"}

    ''' <summary>
    ''' Button3 (カスタム登録) on the album tab, then in frmCustomSet: name, 保存する, 閉じる.
    ''' Returns the album choices the editor showed for the preset.
    ''' </summary>
    Private Shared Function SavePresetThroughEditor(f As DALNOLOR.frmMain, name As String) As Dictionary(Of String, String)
        Dim opened = False
        Dim shown As New Dictionary(Of String, String)
        WithDialogs(New Dictionary(Of String, Action(Of Form)) From {
            {"frmCustomSet", Sub(ed)
                                 opened = True
                                 For Each c In PresetCombos
                                     ' The editor's album choices are captured before the name is
                                     ' typed and saved, so they show what the editor took over
                                     ' from the tab.
                                     shown(c) = ed.Controls.Find(c, True)(0).Text
                                 Next
                                 ed.Controls.Find("TextBox1", True)(0).Text = name
                                 Click(ed, "Button1")
                                 Click(ed, "Button3")
                             End Sub}}, Sub() f.Button3.PerformClick())
        Assert.True(opened, "Button3 opens frmCustomSet")
        ' Saving must also put the new preset into the main window's preset list, ComboBox13.
        Assert.Contains(name, ComboItems(f.ComboBox13))
        Return shown
    End Function

    ''' <summary>
    ''' Runs an answer after the dialog's Shown, from its own message loop, so that the message boxes
    ''' and dialogs it opens are answered in turn.
    ''' </summary>
    Private Shared Sub Later(f As Form, body As Action)
        ' BeginInvoke queues the body on the form's message loop, so it runs only after the
        ' current handler returns, once the dialog is showing.
        f.BeginInvoke(body)
    End Sub

    ''' <summary>Answers a message box with its Yes button where it has one (else closes it) and notes its text.</summary>
    Private Shared Function Answer(messages As List(Of String)) As Action(Of Form)
        Return Sub(m)
                   ' The text of every child control plus the caption is kept, so a test can
                   ' assert on the wording of any message it got.
                   messages.Add(String.Join(" ", m.Controls.Cast(Of Control).Select(Function(c) c.Text)) & " " & m.Text)
                   ' The Yes button is found by its DialogResult, not its text, so the wording of
                   ' the button does not matter.
                   Dim yes = m.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.DialogResult = DialogResult.Yes)
                   ' The Yes click is posted so the box finishes showing before it is answered.
                   If yes IsNot Nothing Then Later(m, Sub() yes.PerformClick()) Else m.Close()
               End Sub
    End Function

    ''' <summary>The PC's report to the lab (WinApp), by which the lab knows the PC under its customer code.</summary>
    Private Shared Sub ReportToLab(code As String, mac As String)
        Using wc As New WebClient()
            ' The request data separates a key from its value with "<-#->" and pairs from each
            ' other with "<-##->"; LabRecorded searches the lab's log for the same form.
            Dim data = "Action<-#->Start<-##->Code<-#->" & code & "<-##->Ver<-#->test<-##->MacAddr<-#->" & mac
            wc.UploadValues(DALNOLOR.My.MySettings.Default.LabWebUrl & "/cgi-bin/WebObjects/ProNetAnalyzer.woa/wa/WinApp",
                            New Specialized.NameValueCollection From {{"data", data}})
        End Using
    End Sub
End Class
