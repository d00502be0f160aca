''' <summary>
''' The small tool windows as the main menu opens them: the number game, the software remover on
''' the stand-in registry, and the English-Greek dictionary.
''' </summary>
Public Class SmallWindowsTests

    ''' <summary>
    ''' Key path relative to the registry folder; P10 checks its subfolders, such as backuphelper,
    ''' to see whether a program's key is still there.
    ''' </summary>
    Private Const UninstallKey As String = "LocalMachine/software/microsoft/windows/currentversion/uninstall"

    ''' <summary>
    ''' Lays a fresh copy of the stand-in's uninstall key (stubs/registry) in the registry folder
    ''' that MONO_REGISTRY_PATH names (tests/run sets it; a run without it gets a temporary one),
    ''' and returns that folder.
    ''' </summary>
    Private Function FreshRegistry() As String
        Dim folder As String = Environment.GetEnvironmentVariable("MONO_REGISTRY_PATH")
        ' Without the variable, a fixed folder under the temp folder is used and the variable is
        ' set for this process, so the program started in the same process reads that folder.
        If folder Is Nothing Then
            folder = IO.Path.Combine(IO.Path.GetTempPath(), "LanbeTec.Tests.registry")
            Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", folder)
        End If
        ' Removing the key folder recursively clears what an earlier call copied, including an
        ' entry P10 uninstalled, so each test starts from the same three programs.
        If IO.Directory.Exists(IO.Path.Combine(folder, UninstallKey)) Then IO.Directory.Delete(IO.Path.Combine(folder, UninstallKey), True)
        ' The source folder is found four levels above the folder holding the test binaries.
        Dim stub As String = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "registry"))
        For Each file As String In IO.Directory.GetFiles(stub, "values.xml", IO.SearchOption.AllDirectories)
            ' Substring keeps the path below the source folder with its leading separator, so
            ' stubs/registry/LocalMachine/.../backuphelper/values.xml lands at
            ' folder/LocalMachine/.../backuphelper/values.xml.
            Dim target As String = folder & file.Substring(stub.Length)
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(target))
            IO.File.Copy(file, target)
        Next
        Return folder
    End Function

    <Fact>
    Public Sub P8_NumberGameGuessesTheNumberFromTheSetsThatHoldIt()
        Dim before As Integer = ErrorCount()
        RunProgram(Sub(main)
                       Dim game = OpenFromMenu(Of frmCanIGuessYourNumber)(main.mnuCanIGuessYourNumber)
                       Assert.EndsWith("the button I CAN NOT SEE IT if you can not see it.", game.lblSubtitle.Text)
                       game.btnPlay.PerformClick()
                       ' Read from the first set, the answers match the bits of 13: seen, not
                       ' seen, seen, seen give 1 + 4 + 8, and the last three sets are not seen.
                       For Each seen As Boolean In {True, False, True, True, False, False, False}
                           If seen Then game.btnISeeIt.PerformClick() Else game.btnICanNotSeeIt.PerformClick()
                       Next
                       Assert.Equal("The number is 13", game.lblMessage.Text)
                       game.btnPlay.PerformClick()
                       ' Denying all seven sets yields the message for seven wrong answers instead
                       ' of a number.
                       For i As Integer = 1 To 7
                           game.btnICanNotSeeIt.PerformClick()
                       Next
                       Assert.Equal("You did not answered correctly" & vbCrLf & "for the 7 sets of numbers", game.lblMessage.Text)
                       game.Close()
                   End Sub)
        ' Counted after RunProgram returns, so errors raised while the windows close are counted
        ' too.
        Assert.Equal(before, ErrorCount())
    End Sub

    <Fact>
    Public Sub P9_SoftwareRemoverListsTheInstalledProgramsAndShowsOnesDetails()
        FreshRegistry()
        RunProgram(Sub(main)
                       Dim remover = OpenFromMenu(Of frmSoftwareRemover)(main.mnuSoftwareRemover)
                       ' The names are sorted before comparing, so the order in which the list is
                       ' filled does not matter.
                       Assert.Equal({"Backup Helper", "Music Tag Editor", "Photo Album Viewer"}, remover.Lstbox_App.Items.Cast(Of String)().OrderBy(Function(name) name))
                       Assert.Equal("3 applications found", remover.lblCount.Text)
                       ' Selecting by index raises the list's selection change, which fills the
                       ' detail boxes checked below.
                       remover.Lstbox_App.SelectedIndex = remover.Lstbox_App.Items.IndexOf("Music Tag Editor")
                       Assert.Equal("Music Tag Editor", remover.txtApplicationName.Text)
                       Assert.Equal("1.0.7", remover.txtVersion.Text)
                       Assert.Equal("Example Audio Works", remover.txtPublisher.Text)
                       Assert.Equal("C:\Program Files\Music Tag Editor", remover.txtPath.Text)
                       remover.Close()
                   End Sub)
    End Sub

    <Fact>
    Public Sub P10_UninstallRunsTheUnInstallStringAndTheListLosesTheProgram()
        Dim registry As String = FreshRegistry()
        Dim texts As New List(Of String)
        RunProgram(Sub(main)
                       Dim remover = OpenFromMenu(Of frmSoftwareRemover)(main.mnuSoftwareRemover)
                       remover.Lstbox_App.SelectedIndex = remover.Lstbox_App.Items.IndexOf("Backup Helper")
                       ' PerformClick blocks while the confirmation box is modal; the timer's
                       ' ticks run inside that modal loop, answer Yes and record the text.
                       ' Disposing it right after the click stops it from answering later boxes.
                       Using answer As Timer = AnswerMessageBoxes(DialogResult.Yes, texts)
                           remover.btnUninstall.PerformClick()
                       End Using
                       Assert.Equal({"Are you sure you want to UnInstall?"}, texts)
                       ' Key folders carry lower-case names without spaces, so Backup Helper is
                       ' checked as backuphelper; the other key must survive.
                       Assert.False(IO.Directory.Exists(IO.Path.Combine(registry, UninstallKey, "backuphelper")))
                       Assert.True(IO.Directory.Exists(IO.Path.Combine(registry, UninstallKey, "musictageditor")))
                       Assert.Equal({"Music Tag Editor", "Photo Album Viewer"}, remover.Lstbox_App.Items.Cast(Of String)().OrderBy(Function(name) name))
                       remover.Close()
                   End Sub)
    End Sub

    <Fact>
    Public Sub P12_DictionaryListsTheGreekWordsOfTheTypedWord()
        Dim before As Integer = ErrorCount()
        RunProgram(Sub(main)
                       Dim dictionary = OpenFromMenu(Of frmEnglishGreekDictionary)(main.mnuEnglishGreekDictionary)
                       ' The word is typed capitalised but the row shows water in lower case, so
                       ' the lookup does not depend on case.
                       dictionary.txtWord.Text = "Water"
                       dictionary.btnFindTranslation.PerformClick()
                       Assert.Equal({"water νερό"}, dictionary.lsvResult.Items.Cast(Of ListViewItem)().Select(Function(item) item.Text & " " & item.SubItems(1).Text))
                       dictionary.txtWord.Text = "xylophonist"
                       dictionary.btnFindTranslation.PerformClick()
                       ' An unknown word leaves the list empty, and the unchanged error count
                       ' shows that it raised no handled exception.
                       Assert.Empty(dictionary.lsvResult.Items)
                       dictionary.Close()
                   End Sub)
        Assert.Equal(before, ErrorCount())
    End Sub

End Class
