''' <summary>
''' Checks the main window and the shared error handling. P1 runs inside RunProgram and checks that
''' window titles follow the language chosen in the main menu. P13 calls HandleException directly,
''' outside any running program, and reads the shared error window and its counter through
''' ErrorWindow and ErrorCount.
''' </summary>
Public Class ProgramTests

    <Fact>
    Public Sub P1_MainWindowOpensToolWindowsAndSwitchesLanguage()
        RunProgram(Sub(main)
                       Assert.Equal(CurrentVersion, main.Text)
                       Dim english = OpenFromMenu(Of frmWebPagePhotographer)(main.mnuWebPagePhotographer)
                       Assert.Equal("Web Page Photographer", english.Text)
                       english.Close()
                       main.mnuGreek.PerformClick()
                       Dim greek = OpenFromMenu(Of frmWebPagePhotographer)(main.mnuWebPagePhotographer)
                       Assert.Equal("Φωτογράφος ιστοσελίδων", greek.Text)
                       greek.Close()
                       main.mnuEnglish.PerformClick()
                       Assert.Equal("Tools", main.mnuTools.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub P13_HandleExceptionShowsTheErrorAndCountsIt()
        ' The count is read first because the error window is shared, so earlier failures in the
        ' same process may already have raised it.
        Dim before As Integer = ErrorCount()
        Try
            Throw New InvalidOperationException("first failure")
        Catch ex As Exception
            HandleException(ex)
        End Try
        Dim window As frmErrorMessage = ErrorWindow()
        Assert.True(window.Visible)
        Assert.Contains("first failure", window.lblLastErrorMessage.Text)
        Assert.Equal(before + 1, ErrorCount())
        window.Close()
        Assert.False(window.Visible)
        Try
            Throw New ArgumentException("second failure")
        Catch ex As Exception
            HandleException(ex)
        End Try
        ' The same window instance comes back visible after being closed, and the count grows by
        ' one per call.
        Assert.True(window.Visible)
        Assert.Contains("second failure", window.lblLastErrorMessage.Text)
        Assert.Equal(before + 2, ErrorCount())
        window.Hide()
    End Sub

End Class
