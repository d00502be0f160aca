Imports System.IO

''' <summary>
''' The helper classes as a calling program uses them: the graphics filters, the file system, disks,
''' fonts, network, printer, system information, the sokoban levels and the reversi board.
''' </summary>
Public Class HelperClassTests

    ''' <summary>
    ''' A 24bpp bitmap whose pixel (x, y) is colour(x, y).
    ''' </summary>
    Private Shared Function MakeBitmap(ByVal width As Integer, ByVal height As Integer, ByVal colour As Func(Of Integer, Integer, Color)) As Bitmap
        ' Pixels are set one at a time with SetPixel, which is slow but fine for these sizes: the
        ' largest bitmap in the tests is 64 by 64.
        Dim bmp As New Bitmap(width, height, Imaging.PixelFormat.Format24bppRgb)
        For x As Integer = 0 To width - 1
            For y As Integer = 0 To height - 1
                bmp.SetPixel(x, y, colour(x, y))
            Next
        Next
        Return bmp
    End Function

    ''' <summary>
    ''' Red and green tell where a pixel came from: red is 4 x column, green 4 x row.
    ''' </summary>
    Private Shared Function Where(ByVal x As Integer, ByVal y As Integer) As Color
        ' Each channel must stay within 0 to 255, so x and y may go up to 63 only, and the
        ' geometric tests use 64 by 64 bitmaps, whose last pixel gives (252, 252, 0). Dividing a
        ' read-back red or green by 4 recovers the source column or row.
        Return Color.FromArgb(x * 4, y * 4, 0)
    End Function

    ''' <summary>
    ''' An 8bpp indexed bitmap whose pixel (x, y) is palette entry index(x, y).
    ''' </summary>
    Private Shared Function MakeIndexedBitmap(ByVal width As Integer, ByVal height As Integer, ByVal palette() As Color, ByVal index As Func(Of Integer, Integer, Byte)) As Bitmap
        Dim bmp As New Bitmap(width, height, Imaging.PixelFormat.Format8bppIndexed)
        ' Palette returns a copy, so its entries are filled in and the copy is assigned back;
        ' changing bmp.Palette.Entries directly would not take effect.
        Dim entries As Imaging.ColorPalette = bmp.Palette
        palette.CopyTo(entries.Entries, 0)
        bmp.Palette = entries
        ' SetPixel does not work on indexed formats, so the index bytes are written straight into
        ' the locked pixel buffer.
        Dim data As Imaging.BitmapData = bmp.LockBits(New Rectangle(0, 0, width, height), Imaging.ImageLockMode.WriteOnly, bmp.PixelFormat)
        For x As Integer = 0 To width - 1
            For y As Integer = 0 To height - 1
                ' Rows are padded and each row starts Stride bytes after the previous one, so the
                ' byte offset is y * Stride + x rather than y * width + x.
                Runtime.InteropServices.Marshal.WriteByte(data.Scan0, y * data.Stride + x, index(x, y))
            Next
        Next
        ' UnlockBits commits the written bytes to the bitmap, and it has to happen before any
        ' filter reads the bitmap.
        bmp.UnlockBits(data)
        Return bmp
    End Function

    ''' <summary>
    ''' Turns the colour into a three-element array, so Assert.Equal compares red, green and blue
    ''' value by value and ignores alpha.
    ''' </summary>
    Private Shared Function RGB(ByVal c As Color) As Integer()
        Return {c.R, c.G, c.B}
    End Function

    <Fact>
    Public Sub L13_ColourEffects()
        Dim g As New Fenvira_Graphics
        ' Pixel 0 is (200, 100, 50) and pixel 1 is (10, 20, 31); the expected numbers below are
        ' worked from these two colours.
        Dim bmp As Bitmap = MakeBitmap(2, 1, Function(x, y) If(x = 0, Color.FromArgb(200, 100, 50), Color.FromArgb(10, 20, 31)))

        ' 124 fits the weighted sum 0.299 × 200 + 0.587 × 100 + 0.114 × 50 = 124.2. The plain
        ' average of pixel 1 on the next line is (10 + 20 + 31) / 3 = 20.33, which gives 20.
        Assert.Equal({124, 124, 124}, RGB(g.Filter_Greyscale_ByCalculations(bmp).GetPixel(0, 0)))
        Assert.Equal({20, 20, 20}, RGB(g.Filter_Greyscale_byRGBAverage(bmp).GetPixel(1, 0)))
        ' The same two colours as palette entries, with odd columns using entry 1, so (7, 1) must
        ' give the same 20 as the 24bpp pixel: the average filter is expected to handle indexed
        ' input.
        Dim indexed As Bitmap = MakeIndexedBitmap(8, 2, {Color.FromArgb(200, 100, 50), Color.FromArgb(10, 20, 31)}, Function(x, y) CByte(x Mod 2))
        Assert.Equal({20, 20, 20}, RGB(g.Filter_Greyscale_byRGBAverage(indexed).GetPixel(7, 1)))
        ' Inversion is 255 minus each channel: 255 - 200 = 55, 255 - 100 = 155 and 255 - 50 = 205.
        Assert.Equal({55, 155, 205}, RGB(g.Filter_Invert(bmp).GetPixel(0, 0)))
        ' The source still holds its original colour, so the filter is expected to return a new
        ' bitmap and leave bmp unchanged.
        Assert.Equal({200, 100, 50}, RGB(bmp.GetPixel(0, 0)))

        Dim bright As New Bitmap(1, 1, Imaging.PixelFormat.Format24bppRgb)
        bright.SetPixel(0, 0, Color.FromArgb(250, 100, 10))
        ' +20 on (250, 100, 10) gives (270, 120, 30), with red clipped to 255. -20 gives (230, 80,
        ' -10), with blue clipped to 0.
        Assert.Equal({255, 120, 30}, RGB(g.Filter_Brightness(bright, 20).GetPixel(0, 0)))
        Assert.Equal({230, 80, 0}, RGB(g.Filter_Brightness(bright, -20).GetPixel(0, 0)))

        Dim contrast As Bitmap = MakeBitmap(1, 1, Function(x, y) Color.FromArgb(200, 100, 128))
        ' With 50, the expected values fit a factor of ((100 + 50) / 100)² = 2.25 on each
        ' channel's distance from mid-grey, then rounded: 100 gives 65.6, so 66; 128 gives 128.6,
        ' so 129; 200 goes past 255 and is clipped.
        Assert.Equal({255, 66, 129}, RGB(g.Filter_Contrast(contrast, 50).GetPixel(0, 0)))
        ' -100 leaves a factor of zero, so every channel lands on mid-grey 127.5, expected as 128.
        ' A contrast of 0 gives a factor of 1 and must leave the pixel unchanged.
        Assert.Equal({128, 128, 128}, RGB(g.Filter_Contrast(contrast, -100).GetPixel(0, 0)))
        Assert.Equal({200, 100, 128}, RGB(g.Filter_Contrast(contrast, 0).GetPixel(0, 0)))

        Dim dark As Bitmap = MakeBitmap(1, 1, Function(x, y) Color.FromArgb(64, 127, 64))
        ' Gamma works per channel. Red 64 with gamma 2 fits 255 × (64 / 255)^(1/2) ≈ 127.8,
        ' expected as 128. Gamma 1 leaves green 127 and blue 64 as they were, and the next line
        ' moves the same change to blue.
        Assert.Equal({128, 127, 64}, RGB(g.Filter_Gamma(dark, 2, 1, 1).GetPixel(0, 0)))
        Assert.Equal({64, 127, 128}, RGB(g.Filter_Gamma(dark, 1, 1, 2).GetPixel(0, 0)))

        ' The three values are added to red, green and blue of (250, 100, 10) and then clipped:
        ' 280 becomes 255, green becomes 80, and -10 becomes 0.
        Assert.Equal({255, 80, 0}, RGB(g.Filter_Color(bright, 30, -20, -20).GetPixel(0, 0)))

        ' A 16bpp 565 bitmap is not a format the filter accepts, and Nothing is expected rather
        ' than an exception.
        Assert.Null(g.Filter_Invert(New Bitmap(1, 1, Imaging.PixelFormat.Format16bppRgb565)))
    End Sub

    <Fact>
    Public Sub L14_GeometricEffects()
        Dim g As New Fenvira_Graphics
        ' Every pixel encodes its own position through Where, so a read-back colour tells which
        ' source pixel landed there.
        Dim bmp As Bitmap = MakeBitmap(64, 64, AddressOf Where)

        Dim pixelated As Bitmap = g.Filter_Pixelate(bmp, 4, False)
        ' The four pixels of row 5 in columns 4 to 7 lie in one 4-pixel block. They must all carry
        ' one colour: the one found at (8, 8) in the source.
        For x As Integer = 4 To 7
            Assert.Equal(Where(8, 8).ToArgb(), pixelated.GetPixel(x, 5).ToArgb())
        Next

        Dim water As Bitmap = g.Filter_Water(bmp, 10, True)
        ' At the centre, a wave of 10 is expected to fetch the pixel 10 columns to the right, (42,
        ' 32). The check after it shows the source was left untouched.
        Assert.Equal(Where(42, 32).ToArgb(), water.GetPixel(32, 32).ToArgb())
        Assert.Equal(Where(32, 32).ToArgb(), bmp.GetPixel(32, 32).ToArgb())

        ' The offsets are random, so the test checks bounds and a count rather than exact pixels.
        Dim jitter As Bitmap = g.Filter_RandomJitter(bmp, 5)
        Dim moved As Integer = 0
        For x As Integer = 0 To 63
            For y As Integer = 0 To 63
                Dim c As Color = jitter.GetPixel(x, y)
                ' Dividing by 4 undoes Where: the source column and row may differ from x and y by
                ' at most 2 each.
                Assert.InRange(c.R \ 4 - x, -2, 2)
                Assert.InRange(c.G \ 4 - y, -2, 2)
                If c.ToArgb() <> bmp.GetPixel(x, y).ToArgb() Then moved += 1
            Next
        Next
        ' At least 1001 of the 4096 pixels must differ from the source, so a filter that barely
        ' moves anything fails.
        Assert.True(moved > 1000)

        ' A new 32bpp ARGB bitmap starts fully transparent; only (1, 0) is made opaque blue.
        Dim clear As New Bitmap(2, 1, Imaging.PixelFormat.Format32bppArgb)
        clear.SetPixel(1, 0, Color.Blue)
        ' Array elements are evaluated left to right, so the flip has run before clear is read.
        ' The blue pixel must now be at (0, 0), and clear itself holds a transparent pixel at (1,
        ' 0): the flip works on the passed bitmap and keeps alpha.
        Assert.Equal({Color.Blue.ToArgb(), 0}, {g.Filter_Flip(clear, True, False).GetPixel(0, 0).ToArgb(), clear.GetPixel(1, 0).A})

        Dim flipped As Bitmap = g.Filter_Flip(bmp, True, False)
        ' Assert.Same confirms that the returned bitmap is the very object passed in, so flipping
        ' changes the caller's image in place.
        Assert.Same(bmp, flipped)
        Assert.Equal(Where(63, 5).ToArgb(), flipped.GetPixel(0, 5).ToArgb())
        ' The return value is ignored because the flip changes bmp itself. Horizontal and then
        ' vertical moves row 5 to 63 - 5 = 58, so (0, 5) now holds source (63, 58).
        g.Filter_Flip(bmp, False, True)
        Assert.Equal(Where(63, 58).ToArgb(), bmp.GetPixel(0, 5).ToArgb())
    End Sub

    <Fact>
    Public Sub L15_EdgeEffects()
        Dim g As New Fenvira_Graphics
        ' Columns 0 to 2 are grey 40 and columns 3 to 5 are grey 200. The only edge runs between
        ' columns 2 and 3, with a step of 200 - 40 = 160.
        Dim bmp As Bitmap = MakeBitmap(6, 6, Function(x, y) If(x < 3, Color.FromArgb(40, 40, 40), Color.FromArgb(200, 200, 200)))

        Dim difference As Bitmap = g.Filter_Difference(bmp)
        ' (1, 2) has equal neighbours and gives 0, and (2, 2) borders the bright half and gives
        ' 160. The border pixel (0, 2) is expected as 40.
        Assert.Equal({0, 0, 0}, RGB(difference.GetPixel(1, 2)))
        Assert.Equal({160, 160, 160}, RGB(difference.GetPixel(2, 2)))
        Assert.Equal({40, 40, 40}, RGB(difference.GetPixel(0, 2)))

        ' With threshold 100, only (2, 2), whose difference of 160 exceeds it, changes to 160. The
        ' flat pixels on both sides keep 40 and 200.
        Dim enhanced As Bitmap = g.Filter_EdgeEnhance(bmp, 100)
        Assert.Equal({40, 40, 40}, RGB(enhanced.GetPixel(1, 2)))
        Assert.Equal({160, 160, 160}, RGB(enhanced.GetPixel(2, 2)))
        Assert.Equal({200, 200, 200}, RGB(enhanced.GetPixel(3, 2)))
        ' A threshold of 160 equals the difference at (2, 2), and the pixel stays 40, so the
        ' difference must be strictly greater to count as an edge.
        Assert.Equal({40, 40, 40}, RGB(g.Filter_EdgeEnhance(bmp, 160).GetPixel(2, 2)))

        ' The same picture built from two palette entries, so both edge filters must give the same
        ' 160 on 8bpp indexed input.
        Dim indexed As Bitmap = MakeIndexedBitmap(6, 6, {Color.FromArgb(40, 40, 40), Color.FromArgb(200, 200, 200)}, Function(x, y) CByte(If(x < 3, 0, 1)))
        Assert.Equal({160, 160, 160}, RGB(g.Filter_EdgeEnhance(indexed, 100).GetPixel(2, 2)))
        Assert.Equal({160, 160, 160}, RGB(g.Filter_Difference(indexed).GetPixel(2, 2)))
    End Sub

    <Fact>
    Public Sub L16_ImageToStringAndBackAndScreenSize()
        Dim g As New Fenvira_Graphics
        Dim img As Image = MakeBitmap(8, 5, AddressOf Where)
        ' The bitmap goes out to text and back, and every pixel must come back exactly, so the
        ' round trip has to be lossless.
        Dim text As String = g.Fenvira_ImageToString(img)
        ' New Bitmap copies the returned image so that GetPixel can be used on it.
        Dim back As New Bitmap(g.Fenvira_StringToImage(text))
        Assert.Equal(New Size(8, 5), back.Size)
        For x As Integer = 0 To 7
            For y As Integer = 0 To 4
                Assert.Equal(Where(x, y).ToArgb(), back.GetPixel(x, y).ToArgb())
            Next
        Next
        ' These are fixed numbers, so this check holds only on a screen of 1280 by 1024.
        Assert.Equal(1280, g.Fenvira_ScreenResolution_Width)
        Assert.Equal(1024, g.Fenvira_ScreenResolution_Height)
    End Sub

    <Fact>
    Public Sub L17_FileSystemListsTempFileAndTextFile()
        Dim fs As New Fenvira_FileSystem
        Dim folder As String = NewTempFolder()
        Try
            Assert.True(fs.Fenvira_CreateTextFile(Path.Combine(folder, "a.txt"), "alpha"))
            Assert.True(fs.Fenvira_CreateTextFile(Path.Combine(folder, "b.txt"), "beta"))
            Directory.CreateDirectory(Path.Combine(folder, "sub"))
            Assert.Equal("alpha", File.ReadAllText(Path.Combine(folder, "a.txt")))
            ' The parent folder "missing" does not exist and False is expected, so the helper must
            ' not create folders on the way.
            Assert.False(fs.Fenvira_CreateTextFile(Path.Combine(folder, "missing", "c.txt"), "gamma"))

            ' GetFiles must list only a.txt and b.txt with full paths, without the sub folder. The
            ' list is sorted before comparing because the listing order is not fixed.
            Dim files As Collection = fs.Fenvira_GetFiles(folder)
            Assert.Equal({Path.Combine(folder, "a.txt"), Path.Combine(folder, "b.txt")}, files.Cast(Of String)().OrderBy(Function(f) f))
            Assert.Equal({Path.Combine(folder, "sub")}, fs.Fenvira_GetDirectories(folder).Cast(Of String)())

            ' Two calls must give two different names, and the first file is checked to exist on
            ' disk, so both files are deleted here.
            Dim temp As String = fs.Fenvira_GetTemporaryFileName()
            Dim other As String = fs.Fenvira_GetTemporaryFileName()
            Assert.True(File.Exists(temp))
            Assert.NotEqual(temp, other)
            File.Delete(temp)
            File.Delete(other)
        Finally
            Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub L18_DirectorySync()
        Dim fs As New Fenvira_FileSystem
        Dim source As String = NewTempFolder()
        ' The target folder is only named, not created, so the first synchronisation has to create
        ' it.
        Dim target As String = Path.Combine(Path.GetTempPath(), "LanbeTecTests" & Guid.NewGuid().ToString("N"))
        ' Counters for the three events. They are never reset, so the expected values after the
        ' second run are cumulative.
        Dim copied As Integer = 0, current As Integer = 0, completed As Integer = 0
        AddHandler fs.Fenvira_Synchronization_FileCopied, Sub() copied += 1
        AddHandler fs.Fenvira_Synchronization_CurrentFile, Sub() current += 1
        AddHandler fs.Fenvira_Synchronization_Completed, Sub() completed += 1
        Try
            File.WriteAllText(Path.Combine(source, "same.txt"), "same")
            File.WriteAllText(Path.Combine(source, "changed.txt"), "old")

            fs.Fenvira_Synchronization_DirectorySynchronize(source, target)
            Assert.Equal("same", File.ReadAllText(Path.Combine(target, "same.txt")))
            ' The first run gives two files copied, two current-file events and one completion.
            Assert.Equal({2, 2, 1}, {copied, current, completed})

            File.WriteAllText(Path.Combine(source, "changed.txt"), "new")
            ' Moving the write time an hour ahead makes the source clearly newer than the first
            ' run's copy, even if both writes fall within the file system's time resolution.
            File.SetLastWriteTime(Path.Combine(source, "changed.txt"), Date.Now.AddHours(1))
            Directory.CreateDirectory(Path.Combine(source, "sub", "deeper"))
            File.WriteAllText(Path.Combine(source, "sub", "deeper", "x.txt"), "x")
            ' extra.txt, the nested old/older folder and sub/z.txt exist only in the target, and
            ' the second run must remove all of them.
            File.WriteAllText(Path.Combine(target, "extra.txt"), "extra")
            Directory.CreateDirectory(Path.Combine(target, "old", "older"))
            File.WriteAllText(Path.Combine(target, "old", "older", "y.txt"), "y")
            Directory.CreateDirectory(Path.Combine(target, "sub"))
            File.WriteAllText(Path.Combine(target, "sub", "z.txt"), "z")

            fs.Fenvira_Synchronization_DirectorySynchronize(source, target)
            Assert.Equal("x", File.ReadAllText(Path.Combine(target, "sub", "deeper", "x.txt")))
            Assert.Equal("new", File.ReadAllText(Path.Combine(target, "changed.txt")))
            Assert.False(File.Exists(Path.Combine(target, "extra.txt")))
            Assert.False(Directory.Exists(Path.Combine(target, "old")))
            Assert.False(File.Exists(Path.Combine(target, "sub", "z.txt")))
            Assert.True(File.Exists(Path.Combine(target, "same.txt")))
            ' The second run adds only its changes. changed.txt and x.txt are copied, raising
            ' copied and current by 2 each, so the unchanged same.txt raises neither event;
            ' completion rises by 1.
            Assert.Equal({4, 4, 2}, {copied, current, completed})
        Finally
            Directory.Delete(source, True)
            ' The existence check guards this delete, because the target exists only if a
            ' synchronisation got far enough to create it.
            If Directory.Exists(target) Then Directory.Delete(target, True)
        End Try
    End Sub

    <Fact>
    Public Sub L20_LogicalDrives()
        ' The Unix root "/" must be among the drives, so this test expects a Unix-like file
        ' system.
        Assert.Contains("/", New Fenvira_Disks().Fenvira_GetLogicalDrives().Cast(Of String)())
    End Sub

    <Fact>
    Public Sub L21_FontFamiliesAndFontFromFile()
        Dim fonts As New Fenvira_Fonts
        Assert.Contains("DejaVu Sans", fonts.Fenvira_GetAllInstalledFonts().Cast(Of String)())

        ' The font file path is a fixed location, so the test needs that font installed there.
        Dim loaded As Font = fonts.Fenvira_GetFontFromFile("/usr/share/fonts/truetype/dejavu/DejaVuSerif.ttf", 20, FontStyle.Bold)
        ' Collecting and running finalizers before the font is used removes anything that the test
        ' and the helper no longer reference. Drawing and measuring afterwards show that the font
        ' still works.
        GC.Collect()
        GC.WaitForPendingFinalizers()
        Assert.Equal("DejaVu Serif", loaded.FontFamily.Name)
        Assert.True(loaded.Bold)
        Using bmp As New Bitmap(60, 40), gr As Graphics = Graphics.FromImage(bmp)
            gr.DrawString("Wg", loaded, Brushes.Black, 0, 0)
            Assert.True(gr.MeasureString("Wg", loaded).Width > 0)
        End Using
        ' KeepAlive keeps the helper reachable up to this point, so its own collection cannot be
        ' what breaks the font.
        GC.KeepAlive(fonts)
    End Sub

    <Fact>
    Public Sub L23_DownloadAndNames()
        ' Port 0 lets the system choose a free port. The listener is stopped at once and its port
        ' reused for the HTTP server.
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
        Dim url As String = "http://127.0.0.1:" & port & "/page.html"
        Dim server As New Net.HttpListener
        server.Prefixes.Add("http://127.0.0.1:" & port & "/")
        server.Start()
        Dim serving As Threading.Tasks.Task = Threading.Tasks.Task.Run(
            Sub()
                ' Exactly two requests are served: one for the HTML download and one for saving to
                ' a file.
                For i As Integer = 1 To 2
                    Dim context As Net.HttpListenerContext = server.GetContext()
                    ' The body echoes the request path and carries non-ASCII text, so the checks
                    ' show both that the right URL was requested and that the text is decoded as
                    ' UTF-8.
                    Dim body() As Byte = Text.Encoding.UTF8.GetBytes("<html>" & context.Request.Url.AbsolutePath & " νερό</html>")
                    context.Response.ContentType = "text/html; charset=utf-8"
                    context.Response.OutputStream.Write(body, 0, body.Length)
                    context.Response.Close()
                Next
            End Sub)
        Dim saved As String = Path.Combine(Path.GetTempPath(), "LanbeTecTests" & Guid.NewGuid().ToString("N") & ".html")
        Try
            Dim network As New Fenvira_Network
            Assert.Equal("<html>/page.html νερό</html>", network.Fenvira_DownloadFile_AndGetHTML(url))
            network.Fenvira_DownloadFile_AndSaveItAsFile(url, saved)
            Assert.Equal("<html>/page.html νερό</html>", File.ReadAllText(saved))
            ' Waits up to 10 seconds for the serving task, which ends only after both responses
            ' have been sent.
            Assert.True(serving.Wait(10000))
            Assert.Equal(Environment.MachineName, network.Fenvira_ComputerName)
            Assert.Equal(Environment.UserName, network.Fenvira_UserName)
        Finally
            server.Close()
            ' File.Delete does not throw for a file that does not exist, so this also runs cleanly
            ' when the save failed.
            File.Delete(saved)
        End Try
    End Sub

    ''' <summary>
    ''' The number of the last job that CUPS took for the printer (which: all or completed); 0 for none.
    ''' </summary>
    Private Shared Function LastPrintJob(ByVal printer As String, Optional ByVal which As String = "all") As Integer
        ' -W selects which jobs lpstat lists and -o limits them to the printer; each output line
        ' starts with a job id made of the printer name, a hyphen and the number.
        Dim info As New Diagnostics.ProcessStartInfo("lpstat", "-W " & which & " -o " & printer) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using p As Diagnostics.Process = Diagnostics.Process.Start(info)
            Dim output As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            ' Substring(printer.Length + 1) drops the printer name and the hyphen from the first
            ' field, so "PDF-12 user ..." gives 12. DefaultIfEmpty(0) turns empty output into 0,
            ' so Max does not throw.
            Return output.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(line) CInt(line.Split(" "c)(0).Substring(printer.Length + 1))).DefaultIfEmpty(0).Max()
        End Using
    End Function

    ''' <summary>
    ''' Waits until the PDF printer has done the job, then gives the bounding box of the marks on the
    ''' page that cups-pdf wrote into ~/PDF, as Ghostscript's bbox device finds it ("0 0 0 0" if blank).
    ''' </summary>
    Private Shared Function PrintedBoundingBox(ByVal job As Integer) As String
        ' Polls up to 600 times at 100 ms, so it waits at most about 60 seconds. After that it
        ' goes on even if the job is not yet reported as completed.
        For i As Integer = 1 To 600
            If LastPrintJob("PDF", "completed") >= job Then Exit For
            Threading.Thread.Sleep(100)
        Next
        ' Single throws unless exactly one PDF name ends in _ followed by the job number, so a
        ' missing or repeated output fails the test here.
        Dim pdf As String = Directory.GetFiles(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF"), "*_" & job & ".pdf").Single()
        ' The bbox device writes its %%BoundingBox result to standard error, so only that stream
        ' is redirected and returned.
        Dim info As New Diagnostics.ProcessStartInfo("gs", "-q -dNOPAUSE -dBATCH -dSAFER -sDEVICE=bbox """ & pdf & """") With {.UseShellExecute = False, .RedirectStandardError = True}
        Using p As Diagnostics.Process = Diagnostics.Process.Start(info)
            Dim output As String = p.StandardError.ReadToEnd()
            p.WaitForExit()
            ' The PDF is deleted before returning, so each call uses up the file for its job.
            File.Delete(pdf)
            Return output
        End Using
    End Function

    <Fact>
    Public Sub L24_PrintersAndPrintImage()
        Dim printer As New Fenvira_Printer
        Assert.Equal("PDF", printer.Fenvira_DefaultPrinter)
        Assert.Contains("PDF", printer.Fenvira_Printers.Cast(Of String)())

        ' The last job number before printing; a higher number afterwards shows that a new job
        ' reached CUPS.
        Dim lastJob As Integer = LastPrintJob("PDF")
        Dim dialogs As New List(Of String)
        ' A Windows Forms timer ticks through the message loop, which keeps running while the
        ' modal print dialog is open. That is how this handler can answer the dialog that the
        ' print call shows.
        Dim answer As New Timer With {.Interval = 200}
        AddHandler answer.Tick, Sub()
                                    ' ToList takes a snapshot of the open forms, because closing a
                                    ' dialog changes Application.OpenForms during the loop.
                                    For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                        If f.Modal Then
                                            dialogs.Add(f.Text)
                                            ' Setting DialogResult on a modal form closes it with
                                            ' OK, which lets the print call go on.
                                            f.DialogResult = DialogResult.OK
                                        End If
                                    Next
                                End Sub
        answer.Start()
        Try
            Assert.True(printer.Fenvira_PrintImage(MakeBitmap(40, 30, AddressOf Where)))
        Finally
            ' Disposed in Finally, so the timer stops closing dialogs even when the print call
            ' fails.
            answer.Dispose()
        End Try
        ' Exactly one modal dialog, titled Print, must have appeared.
        Assert.Equal({"Print"}, dialogs)
        Dim job As Integer = LastPrintJob("PDF")
        Assert.True(job > lastJob)
        ' The upper-right coordinates of the bounding box must be non-zero, so the page carries
        ' marks rather than "0 0 0 0".
        Assert.Matches("%%BoundingBox: \d+ \d+ [1-9]\d* [1-9]", PrintedBoundingBox(job))
    End Sub

    <Fact>
    Public Sub L26_MemoryAndUptime()
        Dim info As New InformationClass
        ' Each memory value must be a number that does not start with 0, then a space and one of
        ' the four units.
        Assert.Matches("^[1-9][0-9.,]* (GB|MB|KB|bytes)$", info.Memory_TotalPhysicalMemory)
        Assert.Matches("^[1-9][0-9.,]* (GB|MB|KB|bytes)$", info.Memory_AvailablePhysicalMemory)
        ' Uptime must be two-digit fields of the form mm:ss, with up to two more leading fields;
        ' the first field may be a space and one digit.
        Assert.Matches("^(( \d|\d\d):)?(\d\d:)?\d\d:\d\d$", info.OSUpTime)
    End Sub

    <Fact>
    Public Sub L27_SokobanLevels()
        Dim levels As New Sokoban_LevelSet
        levels.SetLevelsInLevelSet()
        ' Levels are numbered from 1, so the level at index i must have number i + 1, and every
        ' level needs at least one goal.
        For i As Integer = 0 To Sokoban_LevelSet.NumOfLevels - 1
            Assert.Equal(i + 1, levels.Item(i).LevelNr)
            Assert.True(levels.Item(i).NumOfGoals > 0)
        Next
        ' Index 40 must be rejected with ArgumentOutOfRangeException. The lambda delays the call
        ' so that Assert.Throws can catch it.
        Assert.Throws(Of ArgumentOutOfRangeException)(Function() levels.Item(40))

        Dim level1 As Sokoban_Level = levels.Item(0)
        Assert.Equal(4, level1.NumOfGoals)
        Assert.Equal(16, level1.Width)
        Assert.Equal(14, level1.Height)
        ' Five cells that share second index 7 check each item type once.
        Assert.Equal(ItemType.Sokoban, level1.FieldTypes(8, 7))
        Assert.Equal(ItemType.Goal, level1.FieldTypes(5, 7))
        Assert.Equal(ItemType.Floor, level1.FieldTypes(6, 7))
        Assert.Equal(ItemType.Space, level1.FieldTypes(3, 7))
        Assert.Equal(ItemType.Wall, level1.FieldTypes(4, 7))
    End Sub

    ''' <summary>
    ''' A board at the reversi opening: player 1 on (3, 4) and (4, 3), player 2 on (3, 3) and (4, 4).
    ''' </summary>
    Private Shared Function OpeningBoard() As clsBoard
        Dim board As New clsBoard
        ' The position is set up by writing into the array from getMatrix, so this relies on
        ' getMatrix returning the board's own array.
        Dim m As Integer(,) = board.getMatrix()
        m(3, 3) = 2 : m(4, 4) = 2 : m(3, 4) = 1 : m(4, 3) = 1
        Return board
    End Function

    ''' <summary>
    ''' The empty squares where player captures, each with its capture count.
    ''' </summary>
    Private Shared Function Moves(ByVal board As clsBoard, ByVal player As Integer) As List(Of Integer())
        Dim found As New List(Of Integer())
        For x As Integer = 0 To 7
            For y As Integer = 0 To 7
                ' Play with False is expected only to count captures without changing the board,
                ' which the test checks by comparing the matrix before and after. It is called
                ' again to record the count. x is the outer loop, so moves come out ordered by x,
                ' then y.
                If board.isPlayValid(x, y) AndAlso board.Play(x, y, player, False) > 0 Then found.Add({x, y, board.Play(x, y, player, False)})
            Next
        Next
        Return found
    End Function

    <Fact>
    Public Sub L28_ReversiBoard()
        Dim board As clsBoard = OpeningBoard()
        ' Clone keeps a separate copy of the opening, because the board's matrix changes with each
        ' move.
        Dim opening As Integer(,) = CType(board.getMatrix().Clone(), Integer(,))
        ' Each side has four opening moves, and each one captures a single disc.
        Assert.Equal({"2,3,1", "3,2,1", "4,5,1", "5,4,1"}, Moves(board, 1).Select(Function(m) String.Join(",", m)))
        Assert.Equal({"2,4,1", "3,5,1", "4,2,1", "5,3,1"}, Moves(board, 2).Select(Function(m) String.Join(",", m)))
        ' Listing the moves must have left the board exactly as it was.
        Assert.Equal(opening, board.getMatrix())

        ' createHisotry is called before each move, and a move is made by Play followed by
        ' ProcessPlay.
        board.createHisotry()
        Assert.Equal(1, board.Play(2, 3, 1))
        board.ProcessPlay(2, 3, 1)
        Assert.Equal(1, board.getMatrix()(3, 3))
        ' Player 1 had 2 discs, placed 1 and captured 1, making 4. Player 2 lost one of its 2,
        ' leaving 1.
        Assert.Equal({4, 1}, {board.tallyScore(1), board.tallyScore(2)})
        Assert.False(board.CheckForWin())
        board.createHisotry()
        board.Play(2, 2, 2)
        board.ProcessPlay(2, 2, 2)
        board.createHisotry()
        board.Play(4, 5, 1)
        board.ProcessPlay(4, 5, 1)
        Assert.Equal({5, 2}, {board.tallyScore(1), board.tallyScore(2)})
        board.UndoMove()
        Assert.Equal(opening, board.getMatrix())

        Dim corner As New clsBoard
        Dim c As Integer(,) = corner.getMatrix()
        ' Player 1 at (3, 2) sees three player 2 discs at (3, 3), (3, 4) and (3, 5), closed by its
        ' own disc at (3, 6), hence 3 captures. The line toward (2, 2) starts with player 1's own
        ' disc, so the player 2 disc at (1, 1) is not captured.
        c(1, 1) = 2 : c(2, 2) = 1
        c(3, 3) = 2 : c(3, 4) = 2 : c(3, 5) = 2 : c(3, 6) = 1
        Assert.Equal(3, corner.Play(3, 2, 1, False))
        Assert.Equal(0, corner.ScanForBestMove(1))

        Dim full As New clsBoard
        Dim f As Integer(,) = full.getMatrix()
        ' Index i fills cell (i \ 8, i Mod 8). The first 40 cells, rows 0 to 4, go to player 1 and
        ' the last 24 to player 2, giving a full board that player 1 wins.
        For i As Integer = 0 To 63
            f(i \ 8, i Mod 8) = If(i < 40, 1, 2)
        Next
        Assert.True(full.CheckForWin())
        Assert.Equal(1, full.Winner())
        ' Giving row 4 (cells 32 to 39) to player 2 makes it 32 discs each, and a tie is expected
        ' as Winner 3.
        For i As Integer = 32 To 39
            f(i \ 8, i Mod 8) = 2
        Next
        Assert.Equal(3, full.Winner())
    End Sub

End Class
