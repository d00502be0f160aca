''' <summary>
''' The periodic table window as the main menu opens it: element information (P5), the label
''' switch (P6) and the colourings by group, phase and density (P7).
''' </summary>
Public Class PeriodicTableTests

    ''' <summary>
    ''' Clicks iron (bPT26) and then hydrogen (bPT1), checking the eight information lines and that
    ''' the second click replaces the text.
    ''' </summary>
    <Fact>
    Public Sub P5_ClickingAnElementShowsItsInformation()
        RunProgram(Sub(main)
                       Dim errors As Integer = ErrorCount()
                       Dim table = OpenFromMenu(Of frmPeriodicTableOfTheElements)(main.mnuPeriodicTable)
                       Assert.Equal("Periodic Table Of The Elements", table.Text)
                       table.bPT26.PerformClick()
                       ' With StringSplitOptions.None empty pieces are kept, so a trailing line
                       ' break would add a ninth, empty entry and fail the length check.
                       Dim lines As String() = table.TextBox1.Text.Split({vbCrLf}, StringSplitOptions.None)
                       ' CStr formats 7.874 with the current culture, so the expected density
                       ' carries the running machine's decimal separator.
                       Dim expected As String() = {"26", "Iron", "Fe", "[Ar] 3d6 4s2", "Transition Metal", CStr(7.874), "1811", "3134"}
                       Assert.Equal(expected.Length, lines.Length)
                       For i As Integer = 0 To expected.Length - 1
                           ' The leading space means each value must follow the label padding
                           ' whole, so a line ending in 126 would not pass for 26.
                           Assert.EndsWith(" " & expected(i), lines(i))
                       Next
                       table.bPT1.PerformClick()
                       ' The trailing vbCrLf makes sure the symbol is exactly H, not the start of
                       ' a longer one.
                       Assert.Contains("Symbol:                H" & vbCrLf, table.TextBox1.Text)
                       Assert.Equal(errors, ErrorCount())
                       table.Close()
                   End Sub)
    End Sub

    <Fact>
    Public Sub P6_LabelsButtonSwitchesBetweenSymbolsAndNumbers()
        RunProgram(Sub(main)
                       Dim table = OpenFromMenu(Of frmPeriodicTableOfTheElements)(main.mnuPeriodicTable)
                       Assert.Equal("H", table.bPT1.Text)
                       ' The button's own caption reads N while numbers are shown and L while
                       ' symbols are.
                       table.PT_btnLabels.PerformClick()
                       Assert.Equal("1", table.bPT1.Text)
                       Assert.Equal("118", table.bPT118.Text)
                       Assert.Equal("N", table.PT_btnLabels.Text)
                       table.PT_btnLabels.PerformClick()
                       Assert.Equal("H", table.bPT1.Text)
                       Assert.Equal("Og", table.bPT118.Text)
                       Assert.Equal("L", table.PT_btnLabels.Text)
                       table.Close()
                   End Sub)
    End Sub

    <Fact>
    Public Sub P7_ColoursByGroupPhaseAndDensityWithTheThreshold()
        RunProgram(Sub(main)
                       Dim errors As Integer = ErrorCount()
                       Dim table = OpenFromMenu(Of frmPeriodicTableOfTheElements)(main.mnuPeriodicTable)
                       table.cbo_Colors.SelectedIndex = 1
                       ' Colours are compared as ARGB integers because Color equality also
                       ' compares names, so a system colour never equals a FromArgb value of the
                       ' same shade.
                       Assert.Equal(Color.FromArgb(128, 128, 255).ToArgb(), table.bPT3.BackColor.ToArgb())

                       table.cbo_Colors.SelectedIndex = 2
                       Assert.Equal("300", table.PT_txtScroll.Text)
                       Assert.Equal(Color.FromArgb(192, 192, 255).ToArgb(), table.bPT8.BackColor.ToArgb())
                       Assert.Equal(Color.FromArgb(0, 53, 98).ToArgb(), table.bPT26.BackColor.ToArgb())
                       ' The box reads Maximum minus Value, so Value = Maximum - 2000 makes it
                       ' show 2000, and element 26 then changes from (0,53,98) to (27,80,180).
                       MoveScrollBar(table.PT_ScrollBar, table.PT_ScrollBar.Maximum - 2000)
                       Assert.Equal("2000", table.PT_txtScroll.Text)
                       Assert.Equal(Color.FromArgb(27, 80, 180).ToArgb(), table.bPT26.BackColor.ToArgb())

                       table.cbo_Colors.SelectedIndex = 3
                       ' Phase colouring sets the box to 1 and leaves element 104 in the default
                       ' control colour.
                       Assert.Equal("1", table.PT_txtScroll.Text)
                       Assert.Equal(Color.FromArgb(192, 192, 255).ToArgb(), table.bPT1.BackColor.ToArgb())
                       Assert.Equal(Color.FromArgb(128, 128, 255).ToArgb(), table.bPT26.BackColor.ToArgb())
                       Assert.Equal(SystemColors.Control.ToArgb(), table.bPT104.BackColor.ToArgb())
                       Assert.Equal(errors, ErrorCount())
                       table.Close()
                   End Sub)
    End Sub

    ''' <summary>
    ''' Moves the scroll bar as dragging its thumb does: sets Value, then raises Scroll.
    ''' </summary>
    Private Sub MoveScrollBar(ByVal bar As ScrollBar, ByVal value As Integer)
        bar.Value = value
        ' Setting Value alone raises no Scroll event, so the protected OnScroll is invoked through
        ' reflection; Value is set first so that handlers read the new position.
        GetType(ScrollBar).GetMethod("OnScroll", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(bar, {New ScrollEventArgs(ScrollEventType.ThumbPosition, value)})
    End Sub

End Class
