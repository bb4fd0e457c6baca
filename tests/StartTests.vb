Imports System.IO

Public Class StartTests
    <Fact>
    Public Sub FirstStartMakesTheDataFolderAndDatabase()
        ' A new HOME folder means the data folder does not exist yet; the test expects the program
        ' to make it directly under HOME.
        Dim home = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Dim start As New ProcessStartInfo("mono", """" & Path.Combine(ProgramFolder, "valnevik.exe") & """") With {.UseShellExecute = False}
        start.EnvironmentVariables("HOME") = home
        Dim database = Path.Combine(home, "VALNEVIK 檔案", "valnevik.accdb")
        Using program = Process.Start(start)
            Dim waited = Stopwatch.StartNew()
            ' Polls every 200 ms for up to 60 seconds, stopping early if the program exits.
            While Not File.Exists(database) AndAlso waited.Elapsed.TotalSeconds < 60 AndAlso Not program.HasExited
                Threading.Thread.Sleep(200)
            End While
            ' The two extra seconds let a failure just after the copy show up as an exited
            ' process.
            Threading.Thread.Sleep(2000)
            Dim running = Not program.HasExited
            If running Then program.Kill()
            Assert.True(running, "the program stopped")
        End Using
        ' The database the program made must be a byte-for-byte copy of the template.
        Assert.Equal(File.ReadAllBytes(Path.Combine(ProgramFolder, "valnevik.accdb")), File.ReadAllBytes(database))
    End Sub

    <Fact>
    Public Sub CatalogListsWhatTheDatabaseHoldsAndHidesWhenClosed()
        RunOnLibrary(Sub()
                         Assert.True(frmCatalog.Visible)
                         Assert.Equal({"史記"}, Texts(frmCatalog.lstTree))
                         Assert.Equal({"詞典"}, Texts(frmCatalog.lstDictionary))
                         Assert.Equal({"黃帝情境"}, Texts(frmCatalog.lstContext))
                         Assert.Equal({"人物範本"}, Texts(frmCatalog.lstContextTemplate))
                         Assert.Equal({"五帝本紀", "夏本紀"}, Texts(frmCatalog.lstDoc))
                         Assert.Equal("1.", frmCatalog.optFdTree2_1_Context.Text)

                         Dim catalog = frmCatalog
                         ' Closing the catalog only hides it: the same instance stays undisposed,
                         ' and its menu item reads 開啟目錄夾 until it is clicked again.
                         catalog.Close()
                         Application.DoEvents()
                         Assert.False(catalog.Visible Or catalog.IsDisposed)
                         Assert.Equal("開啟目錄夾", MDICDP.FileCatalogMenuItem.Text)
                         Click(MDICDP.FileCatalogMenuItem)
                         Assert.True(catalog.Visible)
                     End Sub)
    End Sub
End Class
