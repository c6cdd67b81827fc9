''' <summary>The program's start: frmMain's Load and Shown on a fresh folder, and the settings kept over a restart.</summary>
<Collection("ui")>
Public Class StartTests

    <Fact>
    Public Sub StartFillsStudiosAndPrintCategoriesAndKeepsChoicesOverRestart()
        Ui(Sub()
               FreshProgramFolder()
               WriteStudios("見本写真館,123456", "第二写真館,234567")
               Dim f = StartMain()
               Assert.Equal(2, f.cmbStName.Items.Count)
               Assert.True(f.cmbPrntCategry.Items.Count > 0, "print categories from db_print_new")
               f.cmbPrntCategry.SelectedIndex = f.cmbPrntCategry.Items.Count - 1
               Dim category As String = f.cmbPrntCategry.Text
               CloseMain()
               Assert.True(File.Exists(Path.Combine(AppDir, "db", "setting.xml")))

               f = StartMain()
               Assert.Equal(category, f.cmbPrntCategry.Text)
               CloseMain()
           End Sub)
    End Sub
End Class
