''' <summary>The program's start: frmMain's Load and Shown on a fresh folder, and the settings kept over a restart.</summary>
<Collection("ui")>
Public Class StartTests

    <Fact>
    Public Sub StartFillsStudiosAndPrintCategoriesAndKeepsChoicesOverRestart()
        Ui(Sub()
               Dim f = StartAs("1234", False, "第二写真館,2345")
               Assert.Equal(2, f.cmbStName.Items.Count)
               Assert.True(f.cmbPrntCategry.Items.Count > 0, "print categories from db_print_new")
               ' The last category is chosen rather than the first, so a kept choice can be told
               ' apart from a default after the restart.
               f.cmbPrntCategry.SelectedIndex = f.cmbPrntCategry.Items.Count - 1
               Dim category As String = f.cmbPrntCategry.Text
               f.アルバム用データベースを取得ToolStripMenuItem.PerformClick()
               ' setting.xml must exist once the main form has closed, and the restart below reads
               ' the choices back from it.
               CloseMain()
               Assert.True(File.Exists(Path.Combine(AppDir, "db", "setting.xml")))

               ' Same folder, new start: everything checked next must come from what the first run
               ' kept.
               f = StartMain()
               Assert.Equal(category, f.cmbPrntCategry.Text)
               Assert.Equal("00AA11BB22CC", DALNOLOR.Global_Module.gMacAdress)
               Assert.Equal("1234", f.txtStCode.Text)
               ' The items are sorted before comparing, so only the set of items counts.
               Assert.Equal({"PHOTOBOOK_P", "PHOTOBOOK_S"}, f.ComboBox6.Items.Cast(Of String).OrderBy(Function(s) s).ToArray())
               CloseMain()
           End Sub)
    End Sub

    <Fact>
    Public Sub PrintDatabaseFetchThatFailsWithNoLocalCopyIsReportedAndARetryBringsTheLabsCopy()
        Ui(Sub()
               Dim f = StartAs("1236")
               Try
                   Dim db = Path.Combine(AppDir, "db_print_new.mdb")
                   ' With no local copy, a failed fetch has nothing to restore, so the file must
                   ' still be missing afterwards.
                   File.Delete(db)
                   ' The lab refuses the login; with no local copy there is no backup to put back.
                   Dim password = f.Ftp1.Session.Password
                   f.Ftp1.Session.Password = "wrong-password"
                   Dim messages As New List(Of String)
                   ' An empty reply table: the single message expected is only recorded.
                   WithDialogs(New Dictionary(Of String, Action(Of Form)), Sub() f.プリント用データベースを取得ToolStripMenuItem.PerformClick(), messages)
                   Assert.Equal(1, messages.Count)
                   Assert.False(File.Exists(db))
                   f.Ftp1.Session.Password = password
                   ' The retry runs with the original password.
                   f.プリント用データベースを取得ToolStripMenuItem.PerformClick()
                   Assert.True(File.Exists(db), "the lab's print database arrived")
               Finally
                   ' CloseMain sits in Finally, so a failing check does not leave the form open
                   ' for the next ui test.
                   CloseMain()
               End Try
           End Sub)
    End Sub
End Class
