Imports System.IO

''' <summary>
''' The library's controls, each on a shown form, called as a calling program would.
''' </summary>
Public Class LibraryControlTests

    ''' <summary>
    ''' The control as it is drawn on the screen.
    ''' </summary>
    Private Function Shot(ByVal c As Control) As Bitmap
        ' Refresh paints at once and DoEvents handles pending messages, so the screen shows the
        ' current state before it is copied.
        c.Refresh()
        Application.DoEvents()
        Dim bmp As New Bitmap(c.Width, c.Height)
        Using g As Graphics = Graphics.FromImage(bmp)
            ' The image is copied from the screen, not from the control, so the form must be shown
            ' and not covered by other windows.
            g.CopyFromScreen(c.PointToScreen(Point.Empty), Point.Empty, c.Size)
        End Using
        Return bmp
    End Function

    <Fact>
    Public Sub L1_FocusColours()
        Using f As New Form
            Dim other As New Button
            ' The controls are of different types but share the same Fenvira_ property names. The
            ' loop reaches them through Object, by late binding.
            Dim controls() As Control = {New JalvoNia, New Fenvira_ComboBox, New Fenvira_ListBox, New Fenvira_TextBox, New Fenvira_ListView, New Fenvira_NumericUpDown, New Fenvira_DateTimePicker, New Fenvira_RichTextBox}
            f.Controls.Add(other)
            f.Controls.AddRange(controls)
            f.Show()
            For Each c As Object In controls
                c.Fenvira_ActiveControlColor = Color.Yellow
                c.Fenvira_NotActiveControlColor = Color.White
                ' Focusing the control must switch its back colour to the active colour, and
                ' focusing the other button must switch it back to the inactive one. DoEvents lets
                ' the focus events run before each check.
                c.Focus()
                Application.DoEvents()
                Assert.Equal(Color.Yellow, CType(c, Control).BackColor)
                other.Focus()
                Application.DoEvents()
                Assert.Equal(Color.White, CType(c, Control).BackColor)
                ' With the switch turned off, focusing the control must leave the inactive colour
                ' in place.
                c.Fenvira_ActiveControlColorEnable = False
                c.Focus()
                Application.DoEvents()
                Assert.Equal(Color.White, CType(c, Control).BackColor)
                ' The designer saves the switch turned off, since on is its default.
                Assert.True(ComponentModel.TypeDescriptor.GetProperties(c)("Fenvira_ActiveControlColorEnable").ShouldSerializeValue(c), c.GetType().Name)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub L2_ComboBoxItemHelpers()
        Dim folder As String = NewTempFolder()
        Try
            File.WriteAllText(Path.Combine(folder, "a.txt"), "")
            Directory.CreateDirectory(Path.Combine(folder, "b"))
            Using f As New Form
                Dim box As New Fenvira_ComboBox
                f.Controls.Add(box)
                f.Show()
                ' The combo box is filled with the full paths of both the file and the folder;
                ' they are sorted before comparing.
                Assert.True(box.Fenvira_LoadFoldersAndFiles(folder))
                Assert.Equal({Path.Combine(folder, "a.txt"), Path.Combine(folder, "b")}, box.Items.Cast(Of String)().OrderBy(Function(s) s))
                ' A folder that does not exist gives False.
                Assert.False(box.Fenvira_LoadFoldersAndFiles(Path.Combine(folder, "missing")))
                box.Items.Clear()
                box.Fenvira_AddIfItDoesNotExists("One")
                ' "one" is not added after "One", so the check for an existing item ignores case.
                box.Fenvira_AddIfItDoesNotExists("one")
                box.Fenvira_AddIfItDoesNotExists("Two")
                box.Fenvira_AddIfItDoesNotExists("Three")
                Assert.Equal({"One", "Two", "Three"}, box.Items.Cast(Of String)())
                Dim list As String = Path.Combine(folder, "list.txt")
                ' Saving and loading back must give the same three items in the same order.
                box.Fenvira_SaveFile(list)
                box.Items.Clear()
                box.Fenvira_LoadFile(list)
                Assert.Equal({"One", "Two", "Three"}, box.Items.Cast(Of String)())
                box.SelectedIndex = 1
                ' After "One" moves up to index 0, moving down restores the order only if the
                ' selection followed the moved item.
                box.Fenvira_MoveSelectedItemUp()
                Assert.Equal({"Two", "One", "Three"}, box.Items.Cast(Of String)())
                box.Fenvira_MoveSelectedItemDown()
                Assert.Equal({"One", "Two", "Three"}, box.Items.Cast(Of String)())
                ' With nothing selected, moving does nothing.
                box.SelectedIndex = -1
                box.Fenvira_MoveSelectedItemDown()
                Assert.Equal({"One", "Two", "Three"}, box.Items.Cast(Of String)())
                box.SelectedIndex = 1
                ' "Two" goes last and then first. The selection follows it both times, and it is
                ' still the selected item at the end.
                box.Fenvira_MoveSelectedItemLast()
                Assert.Equal({"One", "Three", "Two"}, box.Items.Cast(Of String)())
                box.Fenvira_MoveSelectedItemFirst()
                Assert.Equal({"Two", "One", "Three"}, box.Items.Cast(Of String)())
                Assert.Equal("Two", box.SelectedItem)
            End Using
        Finally
            Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub L3_ColorsList()
        Using f As New Form
            Dim box As New Fenvira_ComboBox_ColorsList
            f.Controls.Add(box)
            f.Show()
            ' The normal list holds named colours such as Red, but no system colours such as
            ' Control and no Transparent.
            Assert.Contains("Red", box.Items.Cast(Of String)())
            Assert.DoesNotContain("Control", box.Items.Cast(Of String)())
            Assert.DoesNotContain("Transparent", box.Items.Cast(Of String)())
            ' The selection is painted and messages are handled before Fenvira_CurrentColor is
            ' read.
            box.SelectedItem = "Red"
            box.Refresh()
            Application.DoEvents()
            Assert.Equal(Color.Red, box.Fenvira_CurrentColor)
            ' Turning Fenvira_NormalColors off swaps the list: system colours appear and Red is
            ' gone.
            box.Fenvira_NormalColors = False
            Assert.Contains("Control", box.Items.Cast(Of String)())
            Assert.DoesNotContain("Red", box.Items.Cast(Of String)())
        End Using
    End Sub

    <Fact>
    Public Sub L4_FontsList()
        Using f As New Form
            Dim box As New Fenvira_ComboBox_FontsList
            f.Controls.Add(box)
            f.Show()
            ' The expected list is every installed family that has a regular style, in
            ' FontFamily.Families order.
            Dim families As String() = FontFamily.Families.Where(Function(ff) ff.IsStyleAvailable(FontStyle.Regular)).Select(Function(ff) ff.Name).ToArray()
            Assert.Equal(families, box.Items.Cast(Of Object)().Select(Function(i) i.ToString()))
            ' The chosen family differs from the box's current font, so a change of font can be
            ' seen.
            Dim name As String = families.First(Function(n) n <> box.Font.Name)
            ' The user picks with the mouse: the mouse-up ends the loading phase.
            GetType(Control).GetMethod("OnMouseUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)})
            ' Selecting after the mouse-up must set the box's own font to the chosen family.
            box.SelectedIndex = Array.IndexOf(families, name)
            Assert.Equal(name, box.Font.Name)
        End Using
    End Sub

    <Fact>
    Public Sub L5_RotatedLabel()
        Using f As New Form
            ' Eight wide letters in black on white make a run of ink much wider than it is tall.
            Dim label As New Fenvira_Label_Rotated With {.Size = New Size(120, 120), .Fenvira_Text = "WWWWWWWW", .BackColor = Color.White, .Fenvira_TextColor = Color.Black}
            f.Controls.Add(label)
            f.Show()
            Dim flat As Rectangle = InkBounds(Shot(label))
            label.Fenvira_Angle = 90
            Dim upright As Rectangle = InkBounds(Shot(label))
            ' Unrotated, the ink must be over three times wider than it is high; at 90 degrees,
            ' over three times higher than it is wide. The rectangle serves as the failure
            ' message.
            Assert.True(flat.Width > 3 * flat.Height, flat.ToString())
            Assert.True(upright.Height > 3 * upright.Width, upright.ToString())
        End Using
    End Sub

    ''' <summary>
    ''' The smallest rectangle that holds every dark pixel.
    ''' </summary>
    Private Function InkBounds(ByVal bmp As Bitmap) As Rectangle
        ' left and top start past the far edge and right and bottom at -1, so the first dark pixel
        ' sets all four. With no dark pixel at all, the result has negative width and height.
        Dim left As Integer = bmp.Width, top As Integer = bmp.Height, right As Integer = -1, bottom As Integer = -1
        For x As Integer = 0 To bmp.Width - 1
            For y As Integer = 0 To bmp.Height - 1
                ' Brightness below 0.5 counts as ink, which separates black text from a white
                ' background.
                If bmp.GetPixel(x, y).GetBrightness() < 0.5 Then
                    left = Math.Min(left, x) : right = Math.Max(right, x)
                    top = Math.Min(top, y) : bottom = Math.Max(bottom, y)
                End If
            Next
        Next
        ' FromLTRB treats right and bottom as exclusive, hence the + 1: a single dark pixel at (5,
        ' 5) gives a 1 by 1 rectangle.
        Return Rectangle.FromLTRB(left, top, right + 1, bottom + 1)
    End Function

    <Fact>
    Public Sub L6_ThumbnailList()
        Dim folder As String = NewTempFolder()
        Try
            Dim colours() As Color = {Color.Red, Color.Lime, Color.Blue}
            Dim files As New List(Of String)
            For Each c As Color In colours
                Using bmp As New Bitmap(40, 40)
                    Using g As Graphics = Graphics.FromImage(bmp)
                        g.Clear(c)
                    End Using
                    ' Each file is named after its colour, such as Red.png, and the list keeps the
                    ' order red, lime, blue.
                    files.Add(Path.Combine(folder, c.Name & ".png"))
                    bmp.Save(files.Last(), Imaging.ImageFormat.Png)
                End Using
            Next
            Using f As New Form With {.ClientSize = New Size(300, 400)}
                ' IntegralHeight False keeps the list at the given 200 pixels instead of shrinking
                ' it to whole rows.
                Dim list As New Fenvira_ListBox_Thumbnail With {.Size = New Size(200, 200), .IntegralHeight = False, .ThumbHeight = 60}
                f.Controls.Add(list)
                f.Show()
                list.Fenvira_LoadImages(files.ToArray())
                Assert.Equal(3, list.Items.Count)
                Dim drawn As Bitmap = Shot(list)
                For i As Integer = 0 To 2
                    Dim row As Rectangle = list.GetItemRectangle(i)
                    ' The centre of each item's rectangle must show the colour of the image loaded
                    ' at that index, so the items stay in file order.
                    Assert.Equal(colours(i).ToArgb(), drawn.GetPixel(row.Left + row.Width \ 2, row.Top + row.Height \ 2).ToArgb())
                Next
            End Using
        Finally
            Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub L9_PictureBoxLoadCropFilters()
        Dim folder As String = NewTempFolder()
        Try
            Dim file As String = Path.Combine(folder, "p.png")
            Using bmp As New Bitmap(4, 4)
                Using g As Graphics = Graphics.FromImage(bmp)
                    g.Clear(Color.White)
                End Using
                ' A single coloured pixel at (2, 1) on white, so the crop result can be checked by
                ' where that pixel ends up.
                bmp.SetPixel(2, 1, Color.FromArgb(200, 100, 50))
                bmp.Save(file, Imaging.ImageFormat.Png)
            End Using
            Using f As New Form
                Dim box As New Fenvira_PictureBox
                f.Controls.Add(box)
                f.Show()
                ' A missing file gives False.
                Assert.False(box.Fenvira_LoadPictureFromFile(Path.Combine(folder, "missing.png")))
                Assert.True(box.Fenvira_LoadPictureFromFile(file))
                ' Cropping from (2, 1) with width 2 and height 3 leaves a 2 by 3 image whose
                ' top-left pixel is the coloured one.
                box.Fenvira_Crop(2, 1, 2, 3)
                Assert.Equal(New Size(2, 3), box.Image.Size)
                Assert.Equal(Color.FromArgb(200, 100, 50).ToArgb(), CType(box.Image, Bitmap).GetPixel(0, 0).ToArgb())
                ' The negative is 255 minus each channel, and grayscale is expected as 125 for
                ' this colour. The RGB filter with green switched off keeps red and blue and
                ' zeroes green.
                Assert.Equal(Color.FromArgb(55, 155, 205).ToArgb(), CType(box.Fenvira_Filters_Negative(), Bitmap).GetPixel(0, 0).ToArgb())
                Assert.Equal(Color.FromArgb(125, 125, 125).ToArgb(), CType(box.Fenvira_Filters_Grayscale(), Bitmap).GetPixel(0, 0).ToArgb())
                Assert.Equal(Color.FromArgb(200, 0, 50).ToArgb(), CType(box.Fenvira_Filter_RGB(True, False, True), Bitmap).GetPixel(0, 0).ToArgb())
            End Using
        Finally
            Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub L11_RichTextBoxClipboardAndStyles()
        Using f As New Form
            Dim box As New Fenvira_RichTextBox With {.Text = "hello world"}
            f.Controls.Add(box)
            f.Show()
            ' Cutting "world" (from index 6, length 5) leaves "hello ", and pasting at 0 puts it
            ' in front.
            box.Select(6, 5)
            box.Fenvira_Clipboard_Cut()
            Assert.Equal("hello ", Typed(box))
            box.Select(0, 0)
            box.Fenvira_Clipboard_Paste()
            Assert.Equal("worldhello ", Typed(box))
            ' In "worldhello ", the 5 characters from index 5 are "hello"; they are copied and
            ' pasted at the start.
            box.Select(5, 5)
            box.Fenvira_Clipboard_Copy()
            box.Select(0, 0)
            box.Fenvira_Clipboard_Paste()
            Assert.Equal("helloworldhello ", Typed(box))
            box.Select(0, 5)
            ' Each Change call toggles one style flag on the selection, so four calls set all four
            ' flags and a second bold call clears only bold.
            box.Fenvira_Selected_Font_BoldChange()
            box.Fenvira_Selected_Font_ItalicChange()
            box.Fenvira_Selected_Font_UnderlineChange()
            box.Fenvira_Selected_Font_StrikeoutChange()
            Assert.Equal(FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline Or FontStyle.Strikeout, box.SelectionFont.Style)
            box.Fenvira_Selected_Font_BoldChange()
            Assert.Equal(FontStyle.Italic Or FontStyle.Underline Or FontStyle.Strikeout, box.SelectionFont.Style)
            ' Regular clears every style flag.
            box.Fenvira_Selected_Font_Regular()
            Assert.Equal(FontStyle.Regular, box.SelectionFont.Style)
            ' A selection keeps its own family and size.
            box.SelectionFont = New Font("DejaVu Serif", 14)
            box.Fenvira_Selected_Font_BoldChange()
            Assert.Equal({"DejaVu Serif", "14", "Bold"}, {box.SelectionFont.Name, box.SelectionFont.Size.ToString(), box.SelectionFont.Style.ToString()})
        End Using
    End Sub

    <Fact>
    Public Sub L12_RichTextBoxFindAndReplace()
        Using f As New Form
            Dim box As New Fenvira_RichTextBox With {.Text = "cat dog cat bird cat"}
            f.Controls.Add(box)
            f.Show()
            Dim rewritten As Integer = 0
            ' Counts the TextChanged events raised while the matches are processed.
            AddHandler box.TextChanged, Sub() rewritten += 1
            box.Fenvira_FindAndChangeBackColor("cat", Color.Yellow, False, False)
            ' Mono draws no highlight, but each match is selected and rewritten once, in turn.
            Assert.Equal(3, rewritten)
            ' The last match starts at 17, so SelectionStart ends at 17 + 3 = 20, just past that
            ' match and at the end of the text.
            Assert.Equal(20, box.SelectionStart)
            Assert.Equal("cat dog cat bird cat", Typed(box))
            ' Replacing with a longer word and then a shorter one checks that every occurrence is
            ' replaced whichever way the length changes.
            box.Fenvira_ReplaceText("cat", "tiger")
            Assert.Equal("tiger dog tiger bird tiger", Typed(box))
            box.Fenvira_ReplaceText("tiger", "ox")
            Assert.Equal("ox dog ox bird ox", Typed(box))
        End Using
    End Sub

    ''' <summary>
    ''' The text without the line feed that Mono's RichTextBox adds at its end after an edit.
    ''' </summary>
    Private Function Typed(ByVal box As RichTextBox) As String
        ' Only line feeds at the very end are trimmed; line feeds inside the text are kept.
        Return box.Text.TrimEnd(ControlChars.Lf)
    End Function

End Class
