''' <summary>
''' What the tests share: running the program as Sub Main starts it, reading the error count,
''' answering a modal message box, and a temporary folder.
''' </summary>
Public Module TestHelpers

    ''' <summary>
    ''' Runs Sub Main; once its main window is up, runs work on it inside the message loop, then
    ''' closes the window so that Main returns. A failure inside work is thrown again here.
    ''' </summary>
    Public Sub RunProgram(ByVal work As Action(Of frmMain))
        Dim failure As Exception = Nothing
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               t.Stop()
                               Dim main As frmMain = Application.OpenForms.OfType(Of frmMain)().First()
                               Try
                                   work(main)
                               Catch ex As Exception
                                   failure = ex
                               End Try
                               main.Close()
                           End Sub
        t.Start()
        MainModule.Main()
        t.Dispose()
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>
    ''' Clicks a menu item of the main window and returns the window it opened.
    ''' </summary>
    Public Function OpenFromMenu(Of T As Form)(ByVal menuItem As ToolStripMenuItem) As T
        menuItem.PerformClick()
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    ''' <summary>
    ''' The shared error window that HandleException fills.
    ''' </summary>
    Public Function ErrorWindow() As frmErrorMessage
        Return CType(GetType(frmMain).Assembly.GetType("LanbeTec.MainModule").GetField("MyfrmErrorMessage", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing), frmErrorMessage)
    End Function

    Public Function ErrorCount() As Integer
        Return CInt(ErrorWindow().lblNumberOfErrors.Text)
    End Function

    ''' <summary>
    ''' A new empty folder under the temp folder, removed by the caller.
    ''' </summary>
    Public Function NewTempFolder() As String
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "LanbeTecTests" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>
    ''' Answers every message box that opens, until the returned timer is disposed, with result.
    ''' The text of each box is added to texts.
    ''' </summary>
    Public Function AnswerMessageBoxes(ByVal result As DialogResult, Optional ByVal texts As List(Of String) = Nothing) As Timer
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                   If f.Modal AndAlso f.GetType().Name.Contains("MessageBox") Then
                                       If texts IsNot Nothing Then texts.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                                       f.DialogResult = result
                                   End If
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

End Module
