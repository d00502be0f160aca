''' <summary>
''' Provides primary-screen size queries, a PNG-to-string encoding pair, and a set of image filters
''' that return a new or modified Bitmap. The colour filters clone the input and switch on its pixel
''' format. For 24bpp and 32bpp they lock the clone and rewrite colour bytes in place. For indexed
''' formats they build a new bitmap with a transformed palette and copy the index bytes across;
''' formats they do not list give Nothing after the clone is disposed. The geometric filters fill a
''' per-pixel coordinate table and pass it to one of three private mapping routines, which read from
''' their own clone and write into the bitmap they are given. The edge filters read neighbours from
''' a second copy, so their writes never feed later reads.
''' </summary>
Public Class Fenvira_Graphics

    Public ReadOnly Property Fenvira_ScreenResolution_Width() As Integer
        Get
            ' Bounds is the full rectangle of the primary monitor only, taskbar included. It is
            ' read fresh on each call, so a resolution change shows up at once.
            Return System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width
        End Get
    End Property

    Public ReadOnly Property Fenvira_ScreenResolution_Height() As Integer
        Get
            ' Same source as the width property: primary monitor, full bounds, read on every call.
            Return System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height
        End Get
    End Property

    ''' <summary>
    ''' Encodes the image as PNG and maps each byte to the character with the same code, 0 to 255,
    ''' so the string length equals the PNG byte count. Fenvira_StringToImage reverses this. Any
    ''' text handling that changes characters above 127 breaks the round trip.
    ''' </summary>
    Function Fenvira_ImageToString(ByRef img As Image) As String

        Dim bytes() As Byte
        ' Saving to PNG whatever the source format gives one lossless container that
        ' Image.FromStream can recognise on the way back.
        Dim stream As IO.MemoryStream = New IO.MemoryStream()
        img.Save(stream, Imaging.ImageFormat.Png)

        ' ToArray copies only the bytes written, not the stream's larger internal buffer, so no
        ' trailing zero bytes enter the string.
        bytes = stream.ToArray

        ' A StringBuilder grows one buffer, instead of a new string per byte; a PNG can run to
        ' many thousands of bytes.
        Dim sbBytes As New System.Text.StringBuilder
        Dim i As Integer
        For i = 0 To bytes.Length - 1
            ' Convert.ToChar(Byte) gives the UTF-16 code unit with the same value, so byte 200
            ' becomes U+00C8 and stays a single char.
            sbBytes.Append(System.Convert.ToChar(bytes(i)))
        Next

        Return sbBytes.ToString


    End Function

    ''' <summary>
    ''' Expects a string produced by Fenvira_ImageToString. Convert.ToByte throws OverflowException
    ''' for any character above 255.
    ''' </summary>
    Function Fenvira_StringToImage(ByVal Input As String) As Image

        Dim bytes(Input.Length) As Byte
        Dim i As Integer
        For i = 0 To Input.Length - 1
            ' For a string from Fenvira_ImageToString every char code is 0 to 255, so each
            ' converts back to exactly the byte it came from.
            bytes(i) = System.Convert.ToByte(Input.Chars(i))
        Next

        ' The stream is not closed here: an Image made by Image.FromStream needs its stream to
        ' stay open for as long as the image is used.
        Dim stream1 As New System.IO.MemoryStream(bytes, 0, bytes.Length)

        Return Image.FromStream(stream1)

    End Function

    ''' <summary>
    ''' Luminance greyscale. For 24bpp and 32bpp it rewrites each pixel of a clone in place. For
    ''' 8bpp indexed it greys the palette of a new bitmap and copies the indices unchanged. Every
    ''' other format, including 1bpp and 4bpp indexed, returns Nothing.
    ''' </summary>
    Function Filter_Greyscale_ByCalculations(ByVal TheImage As Image) As Bitmap

        ' Clone gives a separate bitmap, so the caller's image is not changed. CType throws
        ' InvalidCastException if TheImage is not a Bitmap, for example a Metafile.
        Dim bmp As Bitmap = CType(TheImage.Clone(), Bitmap)


        ' The switch tests the source format; Clone keeps that format, so bmp matches it in every
        ' branch.
        Select Case TheImage.PixelFormat
            Case Imaging.PixelFormat.Format24bppRgb, Imaging.PixelFormat.Format32bppArgb, _
                Imaging.PixelFormat.Format32bppRgb

                ' Locking ReadWrite exposes the clone's pixel buffer through Scan0. The edits
                ' reach the bitmap when UnlockBits runs at the end of this branch.
                Dim bmData As System.Drawing.Imaging.BitmapData = bmp.LockBits(New Rectangle(0, 0, bmp.Width, bmp.Height), _
                    Imaging.ImageLockMode.ReadWrite, bmp.PixelFormat)

                Dim Scan0 As IntPtr = bmData.Scan0
                ' Stride is the byte length of one row, padded to a multiple of 4, so rows are
                ' found by y * Stride and not Width * bytes per pixel. Example: 24bpp, width 5 has
                ' 15 data bytes and stride 16.
                Dim Stride As Integer = bmData.Stride
                Dim bytePosition As Integer
                ' 3 bytes per pixel for 24bpp and 4 for both 32bpp formats. In 32bpp the fourth
                ' byte is stepped over and keeps its value.
                Dim nOffset As Byte = If(bmp.PixelFormat = Imaging.PixelFormat.Format24bppRgb, 3, 4)
                Dim r As Byte
                Dim g As Byte
                Dim b As Byte

                For y As Integer = 0 To bmp.Height - 1
                    For x As Integer = 0 To bmp.Width - 1

                        ' Example: stride 16, x = 2, y = 3 in 24bpp gives 3 * 16 + 2 * 3 = 54, the
                        ' first of that pixel's three colour bytes.
                        bytePosition = (y * Stride + x * nOffset)

                        b = System.Runtime.InteropServices.Marshal.ReadByte(Scan0, bytePosition)
                        g = System.Runtime.InteropServices.Marshal.ReadByte(Scan0, bytePosition + 1)
                        r = System.Runtime.InteropServices.Marshal.ReadByte(Scan0, bytePosition + 2)

                        ' Offset 2 is red in GDI+ order; the weights 0.299, 0.587 and 0.114 fall
                        ' on red, green and blue. They sum to 1, so the result fits in a byte.
                        ' Example: red 200, green 100 and blue 50 give 59.8 + 58.7 + 5.7 = 124.2,
                        ' stored as 124.
                        Dim a As Byte = CByte((0.299 * r + 0.587 * g + 0.114 * b))

                        ' The same value goes into all three colour bytes, which makes the pixel
                        ' grey. Alpha at offset 3 in 32bpp is not touched.
                        System.Runtime.InteropServices.Marshal.WriteByte(Scan0, bytePosition, a)
                        System.Runtime.InteropServices.Marshal.WriteByte(Scan0, bytePosition + 1, a)
                        System.Runtime.InteropServices.Marshal.WriteByte(Scan0, bytePosition + 2, a)

                    Next
                Next

                ' UnlockBits commits the edited buffer. A bitmap left locked cannot be drawn or
                ' locked again.
                bmp.UnlockBits(bmData)


            ' Only 8bpp indexed is handled; 1bpp and 4bpp indexed fall to Case Else.
            Case Imaging.PixelFormat.Format8bppIndexed
                ' A fresh bitmap of the same indexed format gets the new palette; the source's
                ' pixel indices are copied into it afterwards.
                Dim btm As Bitmap = New Bitmap(bmp.Width, bmp.Height, bmp.PixelFormat)
                ' Palette returns a copy, so entries edited in Pal take effect only when Pal is
                ' assigned back to btm.Palette below.
                Dim Pal As Imaging.ColorPalette = btm.Palette
                Dim iAvg As Integer
                Dim c As Color
                ' Source entry i becomes grey entry i, so the copied pixel indices still point at
                ' the same colours, now greyed.
                For i As Integer = 0 To bmp.Palette.Entries.Length - 1
                    c = bmp.Palette.Entries(i)
                    ' The weights sum to 1, so iAvg stays in 0..255 as FromArgb needs. Alpha is
                    ' kept from the source entry. Example: (255, 0, 0) gives CInt(76.245) = 76.
                    iAvg = CInt(0.299 * c.R + 0.587 * c.G + 0.114 * c.B)
                    Pal.Entries(i) = Color.FromArgb(c.A, iAvg, iAvg, iAvg)
                Next
                btm.Palette = Pal

                ' The source is locked ReadOnly and the target ReadWrite, both in the same indexed
                ' format, so each index byte copies to one index byte.
                Dim bmData As System.Drawing.Imaging.BitmapData = bmp.LockBits(New Rectangle(0, 0, bmp.Width, bmp.Height), _
                    Imaging.ImageLockMode.ReadOnly, bmp.PixelFormat)
                Dim bmData2 As System.Drawing.Imaging.BitmapData = btm.LockBits(New Rectangle(0, 0, bmp.Width, bmp.Height), _
                       Imaging.ImageLockMode.ReadWrite, bmp.PixelFormat)

                ' Both bitmaps have the same width and format and so the same stride. One pos
                ' therefore addresses matching bytes in both buffers, padding included.
                Dim nWidth As Integer = bmData.Stride
                Dim Scan0 As IntPtr
                Dim Scan1 As IntPtr
                Scan0 = bmData.Scan0
                Scan1 = bmData2.Scan0
                Dim p As Byte
                Dim pos As Integer
                For y As Integer = 0 To bmp.Height - 1
                    For x As Integer = 0 To nWidth - 1
                        ' Example: stride 12, y = 2, x = 5 gives byte 29 in both buffers.
                        pos = (y * nWidth + x)
                        p = System.Runtime.InteropServices.Marshal.ReadByte(Scan0, pos)
                        System.Runtime.InteropServices.Marshal.WriteByte(Scan1, pos, p)
                    Next
                Next
                bmp.UnlockBits(bmData)
                btm.UnlockBits(bmData2)

                ' The clone is disposed once its indices are copied, and the new palette bitmap
                ' becomes the result.
                bmp.Dispose()
                bmp = btm

            ' Formats not listed, such as 16bpp, 48bpp or 64bpp, give Nothing. The clone is
            ' disposed first so its GDI+ resources are released.
            Case Else
                bmp.Dispose()
                Return Nothing
        End Select
        Return bmp

    End Function

    ''' <summary>
    ''' Plain average grey. An indexed image is first copied to 32bpp ARGB; then 24bpp is stepped as
    ''' 3 bytes per pixel and every other format as 4. Integer division truncates, so 10 + 20 + 31 =
    ''' 61 gives 20.
    ''' </summary>
    Function Filter_Greyscale_byRGBAverage(ByVal TheImage As Image) As Bitmap

        ' The byte loop below reads colour bytes, not palette indices, so an indexed image has to
        ' be drawn into direct colour first. Clone alone would keep the indexed format.
        Dim b As Bitmap = If((TheImage.PixelFormat And Imaging.PixelFormat.Indexed) <> 0, New Bitmap(TheImage), CType(TheImage.Clone, Bitmap))

        With b

            Dim bmData As System.Drawing.Imaging.BitmapData = b.LockBits(New Rectangle(0, 0, b.Width, b.Height), _
                Imaging.ImageLockMode.ReadWrite, b.PixelFormat)

            Dim Stride As Integer = bmData.Stride
            Dim Scan0 As System.IntPtr = bmData.Scan0
            Dim nOffset As Integer = If(b.PixelFormat = Imaging.PixelFormat.Format24bppRgb, 3, 4)

            Dim r As Byte, g As Byte, bb As Byte, theResult As Integer, a As Byte
            Dim bytePosition As Integer

            For y As Integer = 0 To bmData.Height - 1
                For x As Integer = 0 To bmData.Width - 1

                    ' Example: stride 40, x = 3, y = 2 in 32bpp gives 80 + 12 = 92.
                    bytePosition = ((Stride * y) + (x * nOffset))

                    ' The three bytes are only summed, so it makes no difference which of them
                    ' holds red or blue.
                    r = System.Runtime.InteropServices.Marshal.ReadByte(Scan0, bytePosition)
                    g = System.Runtime.InteropServices.Marshal.ReadByte(Scan0, bytePosition + 1)
                    bb = System.Runtime.InteropServices.Marshal.ReadByte(Scan0, bytePosition + 2)
                    ' Each byte is widened with CInt before adding, because three bytes can total
                    ' 765, beyond the Byte range.
                    theResult = CInt(bb) + CInt(g) + CInt(r)
                    theResult = theResult \ 3

                    ' The quotient is at most 255, so the conversion to Byte cannot overflow.
                    a = CType(theResult, Byte)

                    ' All three colour bytes get the average. In 32bpp the alpha byte at offset 3
                    ' is left unchanged.
                    System.Runtime.InteropServices.Marshal.WriteByte(Scan0, bytePosition, a)
                    System.Runtime.InteropServices.Marshal.WriteByte(Scan0, bytePosition + 1, a)
                    System.Runtime.InteropServices.Marshal.WriteByte(Scan0, bytePosition + 2, a)

                Next
            Next

            b.UnlockBits(bmData)

        End With

        Return b


    End Function

    ''' <summary>
    ''' Replaces each colour value v with 255 - v. For 24bpp and 32bpp the clone's bytes are
    ''' rewritten in place. For 1bpp, 4bpp and 8bpp indexed the palette is inverted in a new bitmap
    ''' and the indices are copied over. Other formats return Nothing.
    ''' </summary>
    Function Filter_Invert(ByVal TheImage As Image) As Bitmap

        Dim bmp As Bitmap = CType(TheImage.Clone(), Bitmap)

        Select Case TheImage.PixelFormat

            Case Imaging.PixelFormat.Format24bppRgb

                Dim bmData As System.Drawing.Imaging.BitmapData = bmp.LockBits(New Rectangle(0, 0, bmp.Width, _
                    bmp.Height), Imaging.ImageLockMode.ReadWrite, Imaging.PixelFormat.Format24bppRgb)

                Dim Scan0 As IntPtr = bmData.Scan0
                Dim Stride As Integer = bmData.Stride

                For y As Integer = 0 To bmp.Height - 1
                    For x As Integer = 0 To bmp.Width - 1
                        ' Example: stride 300, x = 10, y = 1 gives 300 + 30 = 330.
                        Dim bytePosition As Integer = (y * Stride + x * 3)
                        Dim r As Byte = System.Runtime.InteropServices.Marshal.ReadByte(Scan0, bytePosition)
                        Dim g As Byte = System.Runtime.InteropServices.Marshal.ReadByte(Scan0, bytePosition + 1)
                        Dim b As Byte = System.Runtime.InteropServices.Marshal.ReadByte(Scan0, bytePosition + 2)

                        ' 255 - r is computed as Integer and always lies in 0..255 for a byte, so
                        ' the conversion cannot overflow; 200 becomes 55.
                        r = CType(255 - r, Byte)
                        g = CType(255 - g, Byte)
                        b = CType(255 - b, Byte)


                        ' Each inverted byte goes back to the offset it came from, so channel
                        ' order does not matter here.
                        System.Runtime.InteropServices.Marshal.WriteByte(Scan0, bytePosition, r)
                        System.Runtime.InteropServices.Marshal.WriteByte(Scan0, bytePosition + 1, g)
                        System.Runtime.InteropServices.Marshal.WriteByte(Scan0, bytePosition + 2, b)

                    Next
                Next

                bmp.UnlockBits(bmData)

            ' Same as the 24bpp branch with a 4-byte step. The alpha byte at offset 3 is not read
            ' or written, so transparency survives.
            Case Imaging.PixelFormat.Format32bppArgb, Imaging.PixelFormat.Format32bppRgb

                Dim bmData As System.Drawing.Imaging.BitmapData = bmp.LockBits(New Rectangle(0, 0, bmp.Width, _
                    bmp.Height), Imaging.ImageLockMode.ReadWrite, bmp.PixelFormat)

                Dim Scan0 As IntPtr = bmData.Scan0
                Dim Stride As Integer = bmData.Stride

                For y As Integer = 0 To bmp.Height - 1
                    For x As Integer = 0 To bmp.Width - 1
                        ' Example: stride 400, x = 10, y = 1 gives 400 + 40 = 440.
                        Dim bytePosition As Integer = (y * Stride + x * 4)
                        Dim r As Byte = System.Runtime.InteropServices.Marshal.ReadByte(Scan0, bytePosition)
                        Dim g As Byte = System.Runtime.InteropServices.Marshal.ReadByte(Scan0, bytePosition + 1)
                        Dim b As Byte = System.Runtime.InteropServices.Marshal.ReadByte(Scan0, bytePosition + 2)

                        r = CType(255 - r, Byte)
                        g = CType(255 - g, Byte)
                        b = CType(255 - b, Byte)


                        System.Runtime.InteropServices.Marshal.WriteByte(Scan0, bytePosition, r)
                        System.Runtime.InteropServices.Marshal.WriteByte(Scan0, bytePosition + 1, g)
                        System.Runtime.InteropServices.Marshal.WriteByte(Scan0, bytePosition + 2, b)

                    Next
                Next

                bmp.UnlockBits(bmData)

            ' For indexed images it is enough to invert the palette: each pixel keeps its index,
            ' and the colour that index names is inverted.
            Case Imaging.PixelFormat.Format8bppIndexed, Imaging.PixelFormat.Format4bppIndexed, Imaging.PixelFormat.Format1bppIndexed

                ' The new bitmap has the source's format, so its palette and index layout match
                ' the source.
                Dim btm As Bitmap = New Bitmap(bmp.Width, bmp.Height, bmp.PixelFormat)
                Dim Pal As Imaging.ColorPalette = btm.Palette
                Dim c As Color

                For i As Integer = 0 To bmp.Palette.Entries.Length - 1
                    c = bmp.Palette.Entries(i)
                    ' Alpha is kept and each colour component inverted, so black (0, 0, 0) becomes
                    ' white (255, 255, 255).
                    Pal.Entries(i) = Color.FromArgb(c.A, 255 - c.R, 255 - c.G, 255 - c.B)
                Next

                btm.Palette = Pal

                Dim bmData As System.Drawing.Imaging.BitmapData = bmp.LockBits(New Rectangle(0, 0, bmp.Width, _
                    bmp.Height), Imaging.ImageLockMode.ReadOnly, bmp.PixelFormat)
                Dim bmData2 As System.Drawing.Imaging.BitmapData = btm.LockBits(New Rectangle(0, 0, bmp.Width, _
                    bmp.Height), Imaging.ImageLockMode.ReadWrite, bmp.PixelFormat)

                ' For 1bpp and 4bpp one byte packs 8 or 2 pixels, so copying Stride bytes per row
                ' still carries every index bit across.
                Dim nWidth As Integer = bmData.Stride
                Dim Scan0 As IntPtr = bmData.Scan0
                Dim Scan1 As IntPtr = bmData2.Scan0

                Dim p As Byte

                For y As Integer = 0 To bmp.Height - 1
                    For x As Integer = 0 To nWidth - 1

                        Dim pos As Integer = (y * nWidth + x)
                        p = System.Runtime.InteropServices.Marshal.ReadByte(Scan0, pos)
                        System.Runtime.InteropServices.Marshal.WriteByte(Scan1, pos, p)

                    Next
                Next

                bmp.UnlockBits(bmData)
                btm.UnlockBits(bmData2)

                bmp.Dispose()
                bmp = btm

            Case Else
                bmp.Dispose()
                Return Nothing

        End Select

        Return bmp

    End Function

    ''' <summary>
    ''' Mirrors b by building a table of absolute source coordinates and passing it to
    ''' OffsetFilterAbs. bHorz reverses columns, bVert reverses rows, both together give a
    ''' 180-degree turn, and neither leaves the pixels where they were. It writes into the caller's
    ''' bitmap and returns that same object.
    ''' </summary>
    Function Filter_Flip(ByVal b As Bitmap, ByVal bHorz As Boolean, ByVal bVert As Boolean) As Bitmap


        ' VB array bounds are upper indices, so the table has one spare row and column; only
        ' 0..Width-1 and 0..Height-1 are filled.
        Dim intPoints(b.Width, b.Height) As Point

        Dim Width As Integer
        Dim Height As Integer
        With b
            Width = .Width
            Height = .Height
        End With

        For i As Integer = 0 To Width - 1
            For j As Integer = 0 To Height - 1
                ' Example: width 100 with bHorz True: destination column 0 takes source column 99,
                ' and column 99 takes column 0.
                intPoints(i, j).X = CType(IIf(bHorz, Width - (i + 1), i), Integer)
                intPoints(i, j).Y = CType(IIf(bVert, Height - (j + 1), j), Integer)
            Next
        Next

        Dim Done As Boolean = False
        ' OffsetFilterAbs reads from its own clone, so swapping pixels across the mirror line
        ' never reads a value this pass has already overwritten.
        Done = Me.OffsetFilterAbs(b, intPoints)

        Do
            Application.DoEvents()
        Loop Until Done = True

        Return b


    End Function

    ''' <summary>
    ''' Adds level to each colour channel and clamps to 0..255. Level 40 turns 230 into 255 and 100
    ''' into 140; level -50 turns 30 into 0. Direct-colour formats change in the clone, indexed
    ''' formats get an adjusted palette in a new bitmap, and other formats return Nothing.
    ''' </summary>
    Function Filter_Brightness(ByVal TheImage As Image, ByVal level As Integer) As Bitmap

        Dim bmp As Bitmap = CType(TheImage.Clone(), Bitmap)


        Select Case TheImage.PixelFormat
            Case Imaging.PixelFormat.Format24bppRgb, Imaging.PixelFormat.Format32bppArgb, _
                Imaging.PixelFormat.Format32bppRgb

                Dim bmData As System.Drawing.Imaging.BitmapData = bmp.LockBits(New Rectangle(0, 0, bmp.Width, bmp.Height), _
                    Imaging.ImageLockMode.ReadWrite, bmp.PixelFormat)

                Dim Scan0 As IntPtr = bmData.Scan0
                Dim Stride As Integer = bmData.Stride
                ' 3 bytes per pixel for 24bpp, 4 for the 32bpp formats; the fourth byte is skipped
                ' and keeps its value.
                Dim nOffset As Byte = If(bmp.PixelFormat = Imaging.PixelFormat.Format24bppRgb, 3, 4)
                Dim r As Byte
                Dim g As Byte
                Dim b As Byte
                Dim rResult As Integer
                Dim gResult As Integer
                Dim bResult As Integer
                Dim bytePosition As Integer

                For y As Integer = 0 To bmp.Height - 1
                    For x As Integer = 0 To bmp.Width - 1

                        bytePosition = (y * Stride + x * nOffset)
                        r = System.Runtime.InteropServices.Marshal.ReadByte(Scan0, bytePosition)
                        g = System.Runtime.InteropServices.Marshal.ReadByte(Scan0, bytePosition + 1)
                        b = System.Runtime.InteropServices.Marshal.ReadByte(Scan0, bytePosition + 2)

                        ' Byte plus Integer widens to Integer, so the sum can go below 0 or above
                        ' 255 without overflowing before it is clamped.
                        rResult = r + level
                        gResult = g + level
                        bResult = b + level

                        ' The clamp must come before CType to Byte, which throws OverflowException
                        ' outside 0..255.
                        If rResult < 0 Then
                            rResult = 0
                        ElseIf rResult > 255 Then
                            rResult = 255
                        End If

                        If gResult < 0 Then
                            gResult = 0
                        ElseIf gResult > 255 Then
                            gResult = 255
                        End If

                        If bResult < 0 Then
                            bResult = 0
                        ElseIf bResult > 255 Then
                            bResult = 255
                        End If

                        ' Each channel goes back to the offset it was read from. The same level
                        ' applies to all three, so byte order does not change the result.
                        System.Runtime.InteropServices.Marshal.WriteByte(Scan0, bytePosition, CType(rResult, Byte))
                        System.Runtime.InteropServices.Marshal.WriteByte(Scan0, bytePosition + 1, CType(gResult, Byte))
                        System.Runtime.InteropServices.Marshal.WriteByte(Scan0, bytePosition + 2, CType(bResult, Byte))
                    Next
                Next

                bmp.UnlockBits(bmData)

            Case Imaging.PixelFormat.Format8bppIndexed, Imaging.PixelFormat.Format4bppIndexed, Imaging.PixelFormat.Format1bppIndexed

                ' The indices stay as they are; only the palette colours shift, in a new bitmap of
                ' the same format.
                Dim btm As Bitmap = New Bitmap(bmp.Width, bmp.Height, bmp.PixelFormat)
                Dim Pal As Imaging.ColorPalette = btm.Palette
                Dim c As Color
                Dim r As Integer
                Dim g As Integer
                Dim b As Integer

                ' Each palette entry is shifted and clamped like a direct-colour pixel. Example:
                ' level 40 takes entry (230, 100, 20) to (255, 140, 60).
                For i As Integer = 0 To bmp.Palette.Entries.Length - 1
                    c = bmp.Palette.Entries(i)
                    r = c.R + level
                    g = c.G + level
                    b = c.B + level

                    If b < 0 Then
                        b = 0
                    ElseIf b > 255 Then
                        b = 255
                    End If

                    If g < 0 Then
                        g = 0
                    ElseIf g > 255 Then
                        g = 255
                    End If

                    If r < 0 Then
                        r = 0
                    ElseIf r > 255 Then
                        r = 255
                    End If

                    ' Alpha comes from the source entry, so transparency is kept.
                    Pal.Entries(i) = Color.FromArgb(c.A, r, g, b)
                Next

                btm.Palette = Pal

                Dim bmData As System.Drawing.Imaging.BitmapData = bmp.LockBits(New Rectangle(0, 0, bmp.Width, _
                    bmp.Height), Imaging.ImageLockMode.ReadOnly, bmp.PixelFormat)
                Dim bmData2 As System.Drawing.Imaging.BitmapData = btm.LockBits(New Rectangle(0, 0, bmp.Width, _
                    bmp.Height), Imaging.ImageLockMode.ReadWrite, bmp.PixelFormat)

                ' Same width and format on both sides, so the source stride also fits the new
                ' bitmap's buffer.
                Dim nWidth As Integer = bmData.Stride
                Dim Scan0 As IntPtr = bmData.Scan0
                Dim Scan1 As IntPtr = bmData2.Scan0
                Dim p As Byte
                Dim pos As Integer

                For y As Integer = 0 To bmp.Height - 1
                    For x As Integer = 0 To nWidth - 1

                        pos = (y * nWidth + x)
                        p = System.Runtime.InteropServices.Marshal.ReadByte(Scan0, pos)
                        System.Runtime.InteropServices.Marshal.WriteByte(Scan1, pos, p)
                    Next
                Next

                bmp.UnlockBits(bmData)
                btm.UnlockBits(bmData2)

                bmp.Dispose()
                bmp = btm

            Case Else
                bmp.Dispose()
                Return Nothing
        End Select

        Return bmp

    End Function

    ''' <summary>
    ''' Scales each channel's distance from mid-grey by c = ((level + 100) / 100)^2. Level 0 gives c
    ''' = 1 and no change, positive levels raise contrast and negative ones lower it, and level -100
    ''' gives c = 0, a flat grey of 128. Below -100 the squared base is positive again. Only 24bpp,
    ''' 32bpp and 8bpp indexed are handled; other formats return Nothing.
    ''' </summary>
    Function Filter_Contrast(ByVal TheImage As Image, ByVal level As Integer) As Bitmap

        Dim bmp As Bitmap = CType(TheImage.Clone(), Bitmap)


        Select Case TheImage.PixelFormat
            Case Imaging.PixelFormat.Format24bppRgb, Imaging.PixelFormat.Format32bppArgb, _
                Imaging.PixelFormat.Format32bppRgb

                Dim bmData As System.Drawing.Imaging.BitmapData = bmp.LockBits(New Rectangle(0, 0, bmp.Width, bmp.Height), _
                    Imaging.ImageLockMode.ReadWrite, bmp.PixelFormat)

                Dim Scan0 As IntPtr = bmData.Scan0
                Dim Stride As Integer = bmData.Stride
                ' / is floating-point division in VB, so fractions survive. Example: level 50
                ' gives 1.5 squared = 2.25; level -50 gives 0.25.
                Dim c As Double = Math.Pow(((level + 100) / 100), 2)
                Dim nOffset As Byte = If(bmp.PixelFormat = Imaging.PixelFormat.Format24bppRgb, 3, 4)
                Dim r As Byte
                Dim bytePosition As Integer
                Dim result As Double

                For y As Integer = 0 To bmp.Height - 1
                    For x As Integer = 0 To bmp.Width - 1
                        ' The inner loop treats bytes 0, 1 and 2 of the pixel alike, so channel
                        ' order does not matter, and the alpha byte at offset 3 is never visited.
                        For i As Integer = 0 To 2

                            ' Example: stride 16, x = 2, y = 1, i = 1 in 24bpp gives 16 + 6 + 1 =
                            ' 23.
                            bytePosition = (y * Stride + x * nOffset + i)
                            r = System.Runtime.InteropServices.Marshal.ReadByte(Scan0, bytePosition)
                            ' Example with c = 2.25: byte 200 gives 0.784 - 0.5 = 0.284, times
                            ' 2.25 = 0.640, plus 0.5 = 1.140, times 255 = about 290.6, clamped to
                            ' 255. Byte 100 gives about 65.6, stored as 66.
                            result = r / 255.0
                            result -= 0.5
                            result *= c
                            result += 0.5
                            result *= 255

                            ' Clamping comes first because CByte throws OverflowException outside
                            ' 0..255; inside that range CByte rounds the fraction.
                            If result < 0 Then
                                result = 0
                            ElseIf result > 255 Then
                                result = 255
                            End If

                            System.Runtime.InteropServices.Marshal.WriteByte(Scan0, bytePosition, CByte(result))
                        Next

                    Next
                Next

                bmp.UnlockBits(bmData)

            ' Only 8bpp indexed gets the palette treatment here; 1bpp and 4bpp indexed fall to
            ' Case Else.
            Case Imaging.PixelFormat.Format8bppIndexed

                Dim c As Double = Math.Pow(((level + 100) / 100), 2)
                Dim btm As Bitmap = New Bitmap(bmp.Width, bmp.Height, bmp.PixelFormat)
                Dim Pal As Imaging.ColorPalette = btm.Palette
                ' wc holds red, green and blue scaled to 0..1, so one loop can apply the same
                ' formula to all three.
                Dim wc(2) As Double
                Dim cl As Color

                For i As Integer = 0 To bmp.Palette.Entries.Length - 1

                    cl = bmp.Palette.Entries(i)
                    wc(0) = cl.R / 255.0
                    wc(1) = cl.G / 255.0
                    wc(2) = cl.B / 255.0
                    ' Same steps as the direct-colour branch: centre on 0.5, scale by c, shift
                    ' back, rescale to 0..255 and clamp.
                    For j As Integer = 0 To 2
                        wc(j) -= 0.5
                        wc(j) *= c
                        wc(j) += 0.5
                        wc(j) *= 255

                        If wc(j) < 0 Then
                            wc(j) = 0
                        ElseIf wc(j) > 255 Then
                            wc(j) = 255
                        End If
                    Next

                    ' CInt rounds the clamped values, which keeps them in 0..255 for FromArgb;
                    ' alpha comes from the source entry.
                    Pal.Entries(i) = Color.FromArgb(cl.A, CInt(wc(0)), CInt(wc(1)), CInt(wc(2)))
                Next

                btm.Palette = Pal

                Dim bmData As System.Drawing.Imaging.BitmapData = bmp.LockBits(New Rectangle(0, 0, bmp.Width, _
                    bmp.Height), Imaging.ImageLockMode.ReadOnly, bmp.PixelFormat)
                Dim bmData2 As System.Drawing.Imaging.BitmapData = btm.LockBits(New Rectangle(0, 0, bmp.Width, _
                    bmp.Height), Imaging.ImageLockMode.ReadWrite, bmp.PixelFormat)

                ' Both bitmaps share width and format, so this stride addresses the same index
                ' bytes in each.
                Dim nWidth As Integer = bmData.Stride
                Dim Scan0 As IntPtr = bmData.Scan0
                Dim Scan1 As IntPtr = bmData2.Scan0
                Dim p As Byte
                Dim bytePos As Integer

                For y As Integer = 0 To bmp.Height - 1
                    For x As Integer = 0 To nWidth - 1
                        bytePos = (y * nWidth + x)
                        p = System.Runtime.InteropServices.Marshal.ReadByte(Scan0, bytePos)
                        System.Runtime.InteropServices.Marshal.WriteByte(Scan1, bytePos, p)
                    Next
                Next

                bmp.UnlockBits(bmData)
                btm.UnlockBits(bmData2)

                bmp.Dispose()
                bmp = btm

            Case Else
                bmp.Dispose()
                Return Nothing
        End Select

        Return bmp

    End Function

    ''' <summary>
    ''' Table-based gamma per channel: entry i = 255 × (i/255)^(1/level), rounded. Level 1 is
    ''' identity, and level 2 maps 64 to 128. A negative level makes the i = 0 entry infinite, so
    ''' CByte throws OverflowException.
    ''' </summary>
    Function Filter_Gamma(ByVal TheImage As Image, ByVal levelR As Double, ByVal levelG As Double, ByVal levelB As Double) As Bitmap

        Dim bmp = CType(TheImage.Clone(), Bitmap)

        Select Case TheImage.PixelFormat

            Case Imaging.PixelFormat.Format24bppRgb, Imaging.PixelFormat.Format32bppArgb, _
                Imaging.PixelFormat.Format32bppRgb

                ' Tables of 256 entries mean Math.Pow runs 768 times in all instead of three times
                ' per pixel; each byte value indexes straight into its table.
                Dim redGamma(255) As Byte
                Dim greenGamma(255) As Byte
                Dim blueGamma(255) As Byte

                For i As Integer = 0 To 255
                    ' For any positive level the end points stay fixed: 0 maps to 0 and 255 to
                    ' 255, because 0 and 1 raised to a positive power keep their values.
                    redGamma(i) = CByte(255.0 * Math.Pow((i / 255.0), 1.0 / levelR))
                    greenGamma(i) = CByte(255.0 * Math.Pow((i / 255.0), 1.0 / levelG))
                    blueGamma(i) = CByte(255.0 * Math.Pow((i / 255.0), 1.0 / levelB))
                Next

                Dim bmData As System.Drawing.Imaging.BitmapData = bmp.LockBits(New Rectangle(0, 0, bmp.Width, bmp.Height), _
                        Imaging.ImageLockMode.ReadWrite, bmp.PixelFormat)

                Dim Scan0 As IntPtr = bmData.Scan0
                Dim Stride As Integer = bmData.Stride
                Dim nOffset As Byte = If(bmp.PixelFormat = Imaging.PixelFormat.Format24bppRgb, 3, 4)
                Dim r As Byte
                Dim g As Byte
                Dim b As Byte
                Dim bytePosition As Integer

                For y As Integer = 0 To bmp.Height - 1
                    For x As Integer = 0 To bmp.Width - 1

                        bytePosition = (y * Stride + x * nOffset)
                        ' Offset 0 is read as blue and offset 2 as red, the GDI+ in-memory order,
                        ' so levelR acts on red and levelB on blue.
                        b = System.Runtime.InteropServices.Marshal.ReadByte(Scan0, bytePosition)
                        g = System.Runtime.InteropServices.Marshal.ReadByte(Scan0, bytePosition + 1)
                        r = System.Runtime.InteropServices.Marshal.ReadByte(Scan0, bytePosition + 2)

                        ' Each byte is replaced by its table entry; alpha at offset 3 in 32bpp is
                        ' left alone.
                        System.Runtime.InteropServices.Marshal.WriteByte(Scan0, bytePosition, blueGamma(b))
                        System.Runtime.InteropServices.Marshal.WriteByte(Scan0, bytePosition + 1, greenGamma(g))
                        System.Runtime.InteropServices.Marshal.WriteByte(Scan0, bytePosition + 2, redGamma(r))

                    Next
                Next
                bmp.UnlockBits(bmData)

            ' Indexed formats use the same tables, but only on the palette; the index bytes are
            ' copied unchanged.
            Case Imaging.PixelFormat.Format8bppIndexed, Imaging.PixelFormat.Format4bppIndexed, Imaging.PixelFormat.Format1bppIndexed

                Dim redGamma(255) As Byte
                Dim greenGamma(255) As Byte
                Dim blueGamma(255) As Byte

                For i As Integer = 0 To 255
                    redGamma(i) = CByte(255.0 * Math.Pow((i / 255.0), 1.0 / levelR))
                    greenGamma(i) = CByte(255.0 * Math.Pow((i / 255.0), 1.0 / levelG))
                    blueGamma(i) = CByte(255.0 * Math.Pow((i / 255.0), 1.0 / levelB))
                Next

                Dim btm As Bitmap = New Bitmap(bmp.Width, bmp.Height, bmp.PixelFormat)
                Dim Pal As Imaging.ColorPalette = btm.Palette
                Dim c As Color

                For i As Integer = 0 To bmp.Palette.Entries.Length - 1
                    c = bmp.Palette.Entries(i)
                    ' A palette component is a Byte, so it indexes the 256-entry tables directly.
                    Pal.Entries(i) = Color.FromArgb(c.A, redGamma(c.R), greenGamma(c.G), blueGamma(c.B))
                Next

                btm.Palette = Pal

                Dim bmData As System.Drawing.Imaging.BitmapData = bmp.LockBits(New Rectangle(0, 0, bmp.Width, _
                    bmp.Height), Imaging.ImageLockMode.ReadOnly, bmp.PixelFormat)
                Dim bmData2 As System.Drawing.Imaging.BitmapData = btm.LockBits(New Rectangle(0, 0, bmp.Width, _
                    bmp.Height), Imaging.ImageLockMode.ReadWrite, bmp.PixelFormat)

                ' Source and target have the same width and format, so they share this stride.
                Dim nWidth As Integer = bmData.Stride
                Dim Scan0 As IntPtr = bmData.Scan0
                Dim Scan1 As IntPtr = bmData2.Scan0
                Dim p As Byte
                Dim pos As Integer

                For y As Integer = 0 To bmp.Height - 1
                    For x As Integer = 0 To nWidth - 1

                        pos = (y * nWidth + x)
                        p = System.Runtime.InteropServices.Marshal.ReadByte(Scan0, pos)
                        System.Runtime.InteropServices.Marshal.WriteByte(Scan1, pos, p)
                    Next
                Next

                bmp.UnlockBits(bmData)
                btm.UnlockBits(bmData2)

                bmp.Dispose()
                bmp = btm

            Case Else
                bmp.Dispose()
                Return Nothing
        End Select

        Return bmp

    End Function

    ''' <summary>
    ''' Shifts red, green and blue by separate amounts and clamps each to 0..255. Example: levelR
    ''' 30, levelG 0, levelB -30 turns (100, 100, 100) into (130, 100, 70). Direct-colour formats
    ''' change in the clone, indexed formats get a new palette, other formats return Nothing.
    ''' </summary>
    Function Filter_Color(ByVal TheImage As Image, ByVal levelR As Integer, ByVal levelG As Integer, ByVal levelB As Integer) As Bitmap

        Dim bmp As Bitmap = CType(TheImage.Clone(), Bitmap)


        Select Case TheImage.PixelFormat
            Case Imaging.PixelFormat.Format24bppRgb, Imaging.PixelFormat.Format32bppArgb, _
                Imaging.PixelFormat.Format32bppRgb

                Dim bmData As System.Drawing.Imaging.BitmapData = bmp.LockBits(New Rectangle(0, 0, bmp.Width, bmp.Height), _
                    Imaging.ImageLockMode.ReadWrite, bmp.PixelFormat)

                Dim Scan0 As IntPtr = bmData.Scan0
                Dim Stride As Integer = bmData.Stride
                Dim nOffset As Byte = If(bmp.PixelFormat = Imaging.PixelFormat.Format24bppRgb, 3, 4)
                Dim r As Byte
                Dim g As Byte
                Dim b As Byte
                Dim rval As Integer
                Dim gval As Integer
                Dim bval As Integer
                Dim bytePosition As Integer

                For y As Integer = 0 To bmp.Height - 1
                    For x As Integer = 0 To bmp.Width - 1

                        bytePosition = (y * Stride + x * nOffset)
                        ' GDI+ stores direct colour as blue, green, red, so offset 0 is blue and
                        ' offset 2 red.
                        b = System.Runtime.InteropServices.Marshal.ReadByte(Scan0, bytePosition)
                        g = System.Runtime.InteropServices.Marshal.ReadByte(Scan0, bytePosition + 1)
                        r = System.Runtime.InteropServices.Marshal.ReadByte(Scan0, bytePosition + 2)

                        rval = r + levelR
                        gval = g + levelG
                        bval = b + levelB

                        ' Max and then Min clamp the sum: 250 + 30 = 280 becomes 255, and 20 - 30
                        ' = -10 becomes 0.
                        rval = Math.Max(0, rval)
                        rval = Math.Min(255, rval)
                        gval = Math.Max(0, gval)
                        gval = Math.Min(255, gval)
                        bval = Math.Max(0, bval)
                        bval = Math.Min(255, bval)

                        ' After the clamp each value fits a Byte, so CType cannot overflow.
                        r = CType(rval, Byte)
                        g = CType(gval, Byte)
                        b = CType(bval, Byte)

                        ' Written back in the order they were read, blue at offset 0 and red at
                        ' offset 2.
                        System.Runtime.InteropServices.Marshal.WriteByte(Scan0, bytePosition, b)
                        System.Runtime.InteropServices.Marshal.WriteByte(Scan0, bytePosition + 1, g)
                        System.Runtime.InteropServices.Marshal.WriteByte(Scan0, bytePosition + 2, r)
                    Next
                Next

                bmp.UnlockBits(bmData)

            ' For indexed images each palette entry gets the same per-channel shift and clamp; the
            ' pixel indices do not change.
            Case Imaging.PixelFormat.Format8bppIndexed, Imaging.PixelFormat.Format4bppIndexed, Imaging.PixelFormat.Format1bppIndexed

                Dim btm As Bitmap = New Bitmap(bmp.Width, bmp.Height, bmp.PixelFormat)
                Dim Pal As Imaging.ColorPalette = btm.Palette
                Dim c As Color
                Dim r As Integer
                Dim g As Integer
                Dim b As Integer

                For i As Integer = 0 To bmp.Palette.Entries.Length - 1
                    c = bmp.Palette.Entries(i)
                    r = c.R + levelR
                    g = c.G + levelG
                    b = c.B + levelB

                    If b < 0 Then
                        b = 0
                    ElseIf b > 255 Then
                        b = 255
                    End If

                    If g < 0 Then
                        g = 0
                    ElseIf g > 255 Then
                        g = 255
                    End If

                    If r < 0 Then
                        r = 0
                    ElseIf r > 255 Then
                        r = 255
                    End If

                    ' Alpha is carried over from the source entry.
                    Pal.Entries(i) = Color.FromArgb(c.A, r, g, b)
                Next

                btm.Palette = Pal

                Dim bmData As System.Drawing.Imaging.BitmapData = bmp.LockBits(New Rectangle(0, 0, bmp.Width, bmp.Height), _
                    Imaging.ImageLockMode.ReadOnly, bmp.PixelFormat)
                Dim bmData2 As System.Drawing.Imaging.BitmapData = btm.LockBits(New Rectangle(0, 0, bmp.Width, bmp.Height), _
                    Imaging.ImageLockMode.ReadWrite, bmp.PixelFormat)

                ' One stride serves both buffers, since their width and format match.
                Dim nWidth As Integer = bmData.Stride
                Dim Scan0 As IntPtr = bmData.Scan0
                Dim Scan1 As IntPtr = bmData2.Scan0
                Dim p As Byte
                Dim pos As Integer

                For y As Integer = 0 To bmp.Height - 1
                    For x As Integer = 0 To nWidth - 1

                        pos = (y * nWidth + x)
                        p = System.Runtime.InteropServices.Marshal.ReadByte(Scan0, pos)
                        System.Runtime.InteropServices.Marshal.WriteByte(Scan1, pos, p)
                    Next
                Next

                bmp.UnlockBits(bmData)
                btm.UnlockBits(bmData2)

                bmp.Dispose()
                bmp = btm

            Case Else
                bmp.Dispose()
                Return Nothing
        End Select

        Return bmp

    End Function

    ''' <summary>
    ''' Builds a relative offset table and applies it to the clone with OffsetFilter. Within each
    ''' cell of PixelWidth columns, PFx = PixelWidth - (i Mod PixelWidth) is the distance to the
    ''' next cell's first column, so every pixel in a cell samples that one column. Example:
    ''' PixelWidth 4, columns 4 to 7 give PFx 4, 3, 2, 1 and all read column 8. Rows work the same
    ''' way. PixelWidth 0 makes Mod throw DivideByZeroException.
    ''' </summary>
    Function Filter_Pixelate(ByVal TheImage As Image, ByVal PixelWidth As Integer, ByVal ShowGrid As Boolean) As Bitmap

        Dim bmp As Bitmap = CType(TheImage.Clone(), Bitmap)

        Dim bmp1Width As Integer = bmp.Width
        Dim bmp1Height As Integer = bmp.Height
        ' Relative offsets, as OffsetFilter expects, with one spare row and column from VB's
        ' upper-bound array size.
        Dim intPoints(bmp1Width, bmp1Height) As Point

        Dim PFx As Integer
        Dim PFy As Integer
        For i As Integer = 0 To bmp1Width - 1
            For j As Integer = 0 To bmp1Height - 1
                PFx = PixelWidth - (i Mod PixelWidth)
                PFy = PixelWidth - (j Mod PixelWidth)
                ' With ShowGrid the first column of each cell gets offset -i, so it samples column
                ' 0 of its row and draws a vertical line in that edge colour.
                If ShowGrid AndAlso PFx = PixelWidth Then
                    intPoints(i, j).X = 0 - i
                ElseIf i + PFx > 0 AndAlso i + PFx < bmp1Width Then
                    intPoints(i, j).X = PFx
                Else
                    intPoints(i, j).X = 0
                End If

                ' Same rule for rows: a cell's first row samples row 0 when ShowGrid is set, and
                ' rows whose next cell lies outside keep their own values.
                If ShowGrid AndAlso PFy = PixelWidth Then
                    intPoints(i, j).Y = 0 - j
                ElseIf j + PFy > 0 AndAlso j + PFy < bmp1Height Then
                    intPoints(i, j).Y = PFy
                Else
                    intPoints(i, j).Y = 0
                End If
            Next
        Next

        ' OffsetFilter writes into bmp itself, so the clone made above comes back as the result.
        Me.OffsetFilter(bmp, intPoints)

        Return bmp

    End Function

    ''' <summary>
    ''' Ripple effect. The horizontal shift follows a sine of the row and the vertical shift a
    ''' cosine of the column, each with a 128-pixel period and amplitude WaterFactor. Example:
    ''' WaterFactor 10 on row 32 gives sin(pi/2) = 1, so every pixel in that row samples 10 columns
    ''' to the right. Coordinates are absolute. Smoothing = True selects the bilinear
    ''' OffsetFilterAntiAlias; False selects the whole-pixel OffsetFilterAbs.
    ''' </summary>
    Function Filter_Water(ByVal TheImage As Image, ByVal WaterFactor As Integer, ByVal Smoothing As Boolean) As Bitmap

        Dim bmp As Bitmap = CType(TheImage.Clone(), Bitmap)
        Dim NewX As Double
        Dim NewY As Double

        Dim bmp1Width As Integer = bmp.Width
        Dim bmp1Height As Integer = bmp.Height
        ' Both tables are filled on every call, though Smoothing decides which one is used.
        Dim floatPoints(bmp1Width, bmp1Height) As FloatPoint
        Dim intPoints(bmp1Width, bmp1Height) As Point

        For i As Integer = 0 To bmp1Width - 1
            For j As Integer = 0 To bmp1Height - 1
                Dim h As Double = WaterFactor * Math.Sin(2 * Math.PI * (j / 128.0))
                Dim v As Double = WaterFactor * Math.Cos(2 * Math.PI * (i / 128.0))
                NewX = i + h
                NewY = j + v
                ' A sample point outside the image is set to 0, not clamped to the edge, so border
                ' pixels whose ripple leads off the image sample column 0.
                If NewX > 0 AndAlso NewX < bmp1Width Then
                    floatPoints(i, j).X = NewX
                    ' CType to Integer rounds to the nearest whole number, halves to even, so 10.5
                    ' becomes 10 and 11.5 becomes 12.
                    intPoints(i, j).X = CType(NewX, Integer)
                Else
                    floatPoints(i, j).X = 0
                    intPoints(i, j).X = 0
                End If
                ' The same rule holds for rows: a point outside the image samples row 0.
                If NewY > 0 AndAlso NewY < bmp1Height Then
                    floatPoints(i, j).Y = NewY
                    intPoints(i, j).Y = CType(NewY, Integer)
                Else
                    floatPoints(i, j).Y = 0
                    intPoints(i, j).Y = 0
                End If
            Next
        Next

        ' Either routine writes into bmp, the clone, so the caller's image is unchanged.
        If Smoothing = True Then
            Me.OffsetFilterAntiAlias(bmp, floatPoints)
        Else
            Me.OffsetFilterAbs(bmp, intPoints)
        End If

        Return bmp

    End Function

    ''' <summary>
    ''' Shifts each pixel's sample point by a random relative offset on each axis and applies the
    ''' table to the clone with OffsetFilter. r.Next(RandomJitterFactor) gives
    ''' 0..RandomJitterFactor-1 and subtracting halfFactor centres it: factor 5 gives offsets -2..2,
    ''' and factor 4 gives -2..1.
    ''' </summary>
    Function Filter_RandomJitter(ByVal TheImage As Image, ByVal RandomJitterFactor As Integer) As Bitmap

        Dim bmp As Bitmap = CType(TheImage.Clone(), Bitmap)

        Dim PFx As Integer
        Dim PFy As Integer
        Dim bmp1Width As Integer
        Dim bmp1Height As Integer
        bmp1Width = bmp.Width
        bmp1Height = bmp.Height

        Dim intPoints(bmp1Width, bmp1Height) As Point
        ' Floor of half the factor; factor 0 or 1 gives 0, and then every offset is 0.
        Dim halfFactor As Short = CShort(Math.Floor(RandomJitterFactor / 2))
        ' One generator serves the whole table, so the offsets within a call come from a single
        ' sequence.
        Dim r As Random = New Random()

        For i As Integer = 0 To bmp1Width - 1
            For j As Integer = 0 To bmp1Height - 1
                ' A negative RandomJitterFactor makes Random.Next throw
                ' ArgumentOutOfRangeException.
                PFx = r.Next(RandomJitterFactor) - halfFactor
                ' An offset that would leave the image is replaced by 0 on that axis only; the
                ' other axis is decided on its own.
                If i + PFx > 0 AndAlso i + PFx < bmp1Width Then
                    intPoints(i, j).X = PFx
                Else
                    intPoints(i, j).X = 0
                End If
                PFy = r.Next(RandomJitterFactor) - halfFactor
                If j + PFy > 0 AndAlso j + PFy < bmp1Height Then
                    intPoints(i, j).Y = PFy
                Else
                    intPoints(i, j).Y = 0
                End If
            Next
        Next

        Me.OffsetFilter(bmp, intPoints)

        Return bmp
    End Function

    ''' <summary>
    ''' Neighbours are read from the untouched copy bmp1, so writes to bmp never feed into later
    ''' pixels. An indexed image is first copied to 32bpp ARGB; then 24bpp is stepped as 3 bytes per
    ''' pixel and every other format as 4.
    ''' </summary>
    Function Filter_EdgeEnhance(ByVal TheImage As Image, ByVal Threshold As Integer) As Bitmap

        ' Indexed input is drawn into 32bpp ARGB first, because the loop below reads colour bytes
        ' rather than palette indices.
        Dim bmp As Bitmap = If((TheImage.PixelFormat And Imaging.PixelFormat.Indexed) <> 0, New Bitmap(TheImage), CType(TheImage.Clone(), Bitmap))
        ' bmp1 stays as it was and serves every neighbour read, while only bmp is written.
        Dim bmp1 As Bitmap = CType(bmp.Clone(), Bitmap)
        Dim bmData As System.Drawing.Imaging.BitmapData = bmp.LockBits(New Rectangle(0, 0, bmp.Width, bmp.Height), _
            Imaging.ImageLockMode.ReadWrite, bmp.PixelFormat)
        Dim bmData2 As System.Drawing.Imaging.BitmapData = bmp1.LockBits(New Rectangle(0, 0, bmp1.Width, bmp1.Height), _
            Imaging.ImageLockMode.ReadWrite, bmp.PixelFormat)
        ' 3 bytes per pixel for 24bpp and 4 for every other format that reaches here.
        Dim nOffset As Byte = IIf(bmp.PixelFormat = Imaging.PixelFormat.Format24bppRgb, 3, 4)
        Dim r As Integer

        Dim nWidth As Integer = bmData.Stride
        Dim Scan0 As IntPtr = bmData.Scan0
        Dim Scan1 As IntPtr = bmData2.Scan0
        Dim sub1 As Integer, sub2 As Integer, value As Byte, value2 As Byte


        Dim bytePos As Integer

        ' The loops skip the one-pixel border, so every neighbour read at plus or minus nWidth and
        ' nOffset stays inside the buffer; border pixels keep their values.
        For y As Integer = 1 To bmp.Height - 2
            For x As Integer = 1 To bmp.Width - 2
                For i As Integer = 0 To 2

                    bytePos = (y * nWidth + x * nOffset + i)
                    ' r is this channel's current value in the unchanged copy; it decides below
                    ' whether the edge value may overwrite it.
                    r = System.Runtime.InteropServices.Marshal.ReadByte(Scan1, bytePos)

                    ' Four opposite pairs are compared: the two diagonals, then vertical, then
                    ' horizontal. value ends up as the largest absolute difference across the
                    ' pixel for this channel.
                    sub1 = System.Runtime.InteropServices.Marshal.ReadByte(Scan1, bytePos - nWidth - nOffset)
                    sub2 = System.Runtime.InteropServices.Marshal.ReadByte(Scan1, bytePos + nWidth + nOffset)
                    ' The difference of two bytes is at most 255 in absolute value, so CByte
                    ' cannot overflow.
                    value = CByte(Math.Abs(sub1 - sub2))

                    sub1 = System.Runtime.InteropServices.Marshal.ReadByte(Scan1, bytePos - nWidth)
                    sub2 = System.Runtime.InteropServices.Marshal.ReadByte(Scan1, bytePos + nWidth)
                    value2 = CByte(Math.Abs(sub1 - sub2))
                    value = CByte(IIf(value > value2, value, value2))

                    sub1 = System.Runtime.InteropServices.Marshal.ReadByte(Scan1, bytePos - nWidth + nOffset)
                    sub2 = System.Runtime.InteropServices.Marshal.ReadByte(Scan1, bytePos + nWidth - nOffset)
                    value2 = CByte(Math.Abs(sub1 - sub2))
                    value = CByte(IIf(value > value2, value, value2))

                    sub1 = System.Runtime.InteropServices.Marshal.ReadByte(Scan1, bytePos - nOffset)
                    sub2 = System.Runtime.InteropServices.Marshal.ReadByte(Scan1, bytePos + nOffset)
                    value2 = CByte(Math.Abs(sub1 - sub2))
                    value = CByte(IIf(value > value2, value, value2))

                    ' A channel is raised to the edge strength only when that strength exceeds
                    ' both Threshold and the current value, so no pixel gets darker. Example:
                    ' Threshold 30, strength 80, current 50 writes 80; with current 90 nothing
                    ' changes.
                    If value > Threshold Then
                        If value > r Then System.Runtime.InteropServices.Marshal.WriteByte(Scan0, bytePos, value)
                    End If

                Next
            Next
        Next

        bmp.UnlockBits(bmData)
        bmp1.UnlockBits(bmData2)
        ' bmp1 was only a read copy, so it is disposed once both locks are released.
        bmp1.Dispose()

        Return bmp

    End Function

    ''' <summary>
    ''' Replaces each interior colour byte with the largest absolute difference between opposite
    ''' neighbours, the same measure as Filter_EdgeEnhance but written every time. Flat areas turn
    ''' black and edges bright. The one-pixel border keeps its original values, and indexed input is
    ''' drawn into 32bpp ARGB first.
    ''' </summary>
    Function Filter_Difference(ByVal TheImage As Image) As Bitmap

        Dim bmp As Bitmap = If((TheImage.PixelFormat And Imaging.PixelFormat.Indexed) <> 0, New Bitmap(TheImage), CType(TheImage.Clone(), Bitmap))
        ' Neighbours come from this untouched copy, so values already written to bmp never feed
        ' later pixels.
        Dim bmp1 As Bitmap = CType(bmp.Clone(), Bitmap)
        Dim bmData As Imaging.BitmapData = bmp.LockBits(New Rectangle(0, 0, bmp.Width, bmp.Height), _
            Imaging.ImageLockMode.ReadWrite, bmp.PixelFormat)
        Dim bmData2 As Imaging.BitmapData = bmp1.LockBits(New Rectangle(0, 0, bmp1.Width, bmp1.Height), _
            Imaging.ImageLockMode.ReadWrite, bmp.PixelFormat)

        Dim nWidth As Integer = bmData.Stride
        Dim Scan0 As IntPtr = bmData.Scan0
        Dim Scan1 As IntPtr = bmData2.Scan0
        Dim nOffset As Byte = IIf(bmp.PixelFormat = Imaging.PixelFormat.Format24bppRgb, 3, 4)

        Dim sub1 As Integer, sub2 As Integer, value As Byte, value2 As Byte
        Dim bytePos As Integer

        For y As Integer = 1 To bmp.Height - 2
            For x As Integer = 1 To bmp.Width - 2
                ' Bytes 0, 1 and 2 of each pixel are processed; in 32bpp the alpha byte at offset
                ' 3 is not touched.
                For i As Integer = 0 To 2
                    bytePos = (y * nWidth + x * nOffset + i)

                    ' Example: flat neighbours of 120 on every side give 0, so the byte becomes
                    ' black; a vertical step from 40 to 200 gives 160.
                    sub1 = System.Runtime.InteropServices.Marshal.ReadByte(Scan1, bytePos - nWidth - nOffset)
                    sub2 = System.Runtime.InteropServices.Marshal.ReadByte(Scan1, bytePos + nWidth + nOffset)
                    value = CByte(Math.Abs(sub1 - sub2))
                    sub1 = System.Runtime.InteropServices.Marshal.ReadByte(Scan1, bytePos - nWidth)
                    sub2 = System.Runtime.InteropServices.Marshal.ReadByte(Scan1, bytePos + nWidth)

                    value2 = CByte(Math.Abs(sub1 - sub2))
                    value = CByte(IIf(value > value2, value, value2))

                    sub1 = System.Runtime.InteropServices.Marshal.ReadByte(Scan1, bytePos - nWidth + nOffset)
                    sub2 = System.Runtime.InteropServices.Marshal.ReadByte(Scan1, bytePos + nWidth - nOffset)

                    value2 = CByte(Math.Abs(sub1 - sub2))
                    value = CByte(IIf(value > value2, value, value2))

                    sub1 = System.Runtime.InteropServices.Marshal.ReadByte(Scan1, bytePos - nOffset)
                    sub2 = System.Runtime.InteropServices.Marshal.ReadByte(Scan1, bytePos + nOffset)

                    value2 = CByte(Math.Abs(sub1 - sub2))
                    value = CByte(IIf(value > value2, value, value2))

                    If value < 0 Then value = 0

                    ' Written unconditionally, unlike Filter_EdgeEnhance, which keeps the larger
                    ' of old value and edge strength.
                    System.Runtime.InteropServices.Marshal.WriteByte(Scan0, bytePos, value)

                Next
            Next
        Next

        bmp.UnlockBits(bmData)
        bmp1.UnlockBits(bmData2)
        bmp1.Dispose()

        Return bmp

    End Function


#Region "Transform"

    ''' <summary>
    ''' Absolute mapping: offset(x, y) holds the source coordinate whose colour lands on (x, y).
    ''' Reads come from a clone, so a pixel already written in this pass is never read back as a
    ''' source. A coordinate outside the bitmap leaves the destination pixel unchanged. In 32bpp the
    ''' alpha byte moves with the three colour bytes. The result is written into the caller's bitmap
    ''' b itself, and the function always returns True.
    ''' </summary>
    Private Function OffsetFilterAbs(ByRef b As Bitmap, ByVal offset(,) As Point) As Boolean

        ' The clone is made before b is locked and supplies unchanged source pixels for every
        ' read.
        Dim bSrc As Bitmap = CType(b.Clone(), Bitmap)
        Dim bmSrc As Imaging.BitmapData = bSrc.LockBits(New Rectangle(0, 0, bSrc.Width, bSrc.Height), _
            Imaging.ImageLockMode.ReadWrite, bSrc.PixelFormat)
        Dim bmDest As Imaging.BitmapData = b.LockBits(New Rectangle(0, 0, b.Width, b.Height), _
            Imaging.ImageLockMode.ReadWrite, b.PixelFormat)

        ' Only 24bpp is checked, so any other format is stepped as 4 bytes per pixel.
        Dim nOffset As Byte = If(b.PixelFormat = Imaging.PixelFormat.Format24bppRgb, 3, 4)
        Dim ptDest As IntPtr = bmDest.Scan0
        Dim ptSrc As IntPtr = bmSrc.Scan0
        Dim byteOffset As Integer
        Dim bytePosition As Integer
        Dim xpos As Integer, ypos As Integer

        Dim r As Byte, g As Byte, bc As Byte

        For y As Integer = 0 To b.Height - 1
            For x As Integer = 0 To b.Width - 1

                xpos = offset(x, y).X
                ypos = offset(x, y).Y

                ' The source coordinate must lie inside the bitmap; otherwise the destination
                ' pixel keeps whatever b held.
                If ypos >= 0 AndAlso ypos < b.Height AndAlso xpos >= 0 AndAlso xpos < b.Width Then

                    ' The source row uses the clone's stride; it equals b's, since the clone has
                    ' the same size and format.
                    byteOffset = (ypos * bmSrc.Stride + xpos * nOffset)
                    r = System.Runtime.InteropServices.Marshal.ReadByte(ptSrc, byteOffset)
                    g = System.Runtime.InteropServices.Marshal.ReadByte(ptSrc, byteOffset + 1)
                    bc = System.Runtime.InteropServices.Marshal.ReadByte(ptSrc, byteOffset + 2)

                    bytePosition = (y * bmDest.Stride + x * nOffset)
                    System.Runtime.InteropServices.Marshal.WriteByte(ptDest, bytePosition, r)
                    System.Runtime.InteropServices.Marshal.WriteByte(ptDest, bytePosition + 1, g)
                    System.Runtime.InteropServices.Marshal.WriteByte(ptDest, bytePosition + 2, bc)
                    ' In 32bpp the fourth byte is copied from the same source pixel, so
                    ' transparency travels with the colour.
                    If nOffset = 4 Then System.Runtime.InteropServices.Marshal.WriteByte(ptDest, bytePosition + 3, System.Runtime.InteropServices.Marshal.ReadByte(ptSrc, byteOffset + 3))

                End If
            Next
        Next

        ' Both locks are released before the clone is disposed, since a locked bitmap should not
        ' be disposed.
        b.UnlockBits(bmDest)
        bSrc.UnlockBits(bmSrc)
        bSrc.Dispose()

        Return True

    End Function

    ''' <summary>
    ''' Relative mapping: offset(x, y) is added to (x, y) to find the source pixel. The other rules
    ''' match OffsetFilterAbs: reads come from a clone, an out-of-range source leaves the pixel
    ''' unchanged, alpha moves with the colour, results go into b, and the return value is True.
    ''' </summary>
    Private Function OffsetFilter(ByRef b As Bitmap, ByVal offset(,) As Point) As Boolean

        ' The clone keeps the original pixels, so every offset reads the pre-filter image whatever
        ' order the pixels are written in.
        Dim bSrc As Bitmap = CType(b.Clone(), Bitmap)
        Dim bmSrc As Imaging.BitmapData = bSrc.LockBits(New Rectangle(0, 0, bSrc.Width, bSrc.Height), _
            Imaging.ImageLockMode.ReadWrite, bSrc.PixelFormat)
        Dim bmDest As Imaging.BitmapData = b.LockBits(New Rectangle(0, 0, b.Width, b.Height), _
            Imaging.ImageLockMode.ReadWrite, b.PixelFormat)

        Dim nOffset As Byte = If(b.PixelFormat = Imaging.PixelFormat.Format24bppRgb, 3, 4)
        Dim ptDest As IntPtr = bmDest.Scan0
        Dim ptSrc As IntPtr = bmSrc.Scan0
        Dim byteOffset As Integer
        Dim bytePosition As Integer
        Dim xpos As Integer, ypos As Integer

        Dim r As Byte, g As Byte, bc As Byte

        For y As Integer = 0 To b.Height - 1
            For x As Integer = 0 To b.Width - 1

                ' Example: pixel (10, 5) with offset (3, -2) reads source (13, 3); offset (0, 0)
                ' copies the pixel onto itself.
                xpos = (x + offset(x, y).X)
                ypos = (y + offset(x, y).Y)

                ' Bounds are checked on the sum, so an offset that points outside leaves that
                ' pixel as it was.
                If ypos >= 0 AndAlso ypos < b.Height AndAlso xpos >= 0 AndAlso xpos < b.Width Then

                    byteOffset = (ypos * bmSrc.Stride + xpos * nOffset)
                    r = System.Runtime.InteropServices.Marshal.ReadByte(ptSrc, byteOffset)
                    g = System.Runtime.InteropServices.Marshal.ReadByte(ptSrc, byteOffset + 1)
                    bc = System.Runtime.InteropServices.Marshal.ReadByte(ptSrc, byteOffset + 2)

                    bytePosition = (y * bmDest.Stride + x * nOffset)
                    System.Runtime.InteropServices.Marshal.WriteByte(ptDest, bytePosition, r)
                    System.Runtime.InteropServices.Marshal.WriteByte(ptDest, bytePosition + 1, g)
                    System.Runtime.InteropServices.Marshal.WriteByte(ptDest, bytePosition + 2, bc)
                    ' The 32bpp fourth byte comes from the source pixel, as in OffsetFilterAbs.
                    If nOffset = 4 Then System.Runtime.InteropServices.Marshal.WriteByte(ptDest, bytePosition + 3, System.Runtime.InteropServices.Marshal.ReadByte(ptSrc, byteOffset + 3))

                End If

            Next
        Next

        b.UnlockBits(bmDest)
        bSrc.UnlockBits(bmSrc)
        bSrc.Dispose()

        Return True

    End Function

    ''' <summary>
    ''' Bilinear sampling at the fractional source coordinate fp(i, j). Each colour channel is
    ''' blended from the 2x2 block at (floor X, floor Y). Example: X = 10.25 mixes columns 10 and 11
    ''' with weights 0.75 and 0.25.
    ''' </summary>
    Private Function OffsetFilterAntiAlias(ByRef b As Bitmap, ByVal fp(,) As FloatPoint) As Boolean

        ' The clone gives unchanged pixels to sample from while b is written.
        Dim bSrc As Bitmap = CType(b.Clone(), Bitmap)
        Dim bmDest As Imaging.BitmapData = b.LockBits(New Rectangle(0, 0, b.Width, b.Height), _
            Imaging.ImageLockMode.ReadWrite, b.PixelFormat)
        Dim bmSrc As Imaging.BitmapData = bSrc.LockBits(New Rectangle(0, 0, bSrc.Width, bSrc.Height), _
            Imaging.ImageLockMode.ReadWrite, b.PixelFormat)

        Dim nOffset As Byte = If(b.PixelFormat = Imaging.PixelFormat.Format24bppRgb, 3, 4)
        Dim ptDest As IntPtr = bmDest.Scan0
        Dim ptSrc As IntPtr = bmSrc.Scan0
        Dim xx As Integer, yy As Integer
        Dim X As Double, Y As Double
        Dim xWeight As Double, yWeight As Double
        Dim topLeft As Byte, topRight As Byte
        Dim bottomLeft As Byte, bottomRight As Byte
        Dim top As Byte
        Dim bottom As Byte


        For i As Integer = 0 To b.Width - 1
            For j As Integer = 0 To b.Height - 1
                X = fp(i, j).X
                Y = fp(i, j).Y
                ' Math.Floor, not CInt, so 10.75 gives 10 with weight 0.75; CInt would round to 11
                ' and make the weight negative.
                xx = CInt(Math.Floor(X))
                yy = CInt(Math.Floor(Y))

                xWeight = (X - xx)
                yWeight = (Y - yy)

                ' The 2x2 block needs floor + 1 inside the bitmap as well. A point in the last row
                ' or column, or at a negative coordinate, leaves the destination pixel unchanged.
                If yy >= 0 AndAlso yy + 1 < b.Height AndAlso xx >= 0 AndAlso xx + 1 < b.Width Then
                    ' Top Row
                    topLeft = System.Runtime.InteropServices.Marshal.ReadByte(ptSrc, yy * bmSrc.Stride + xx * nOffset)
                    topRight = System.Runtime.InteropServices.Marshal.ReadByte(ptSrc, yy * bmSrc.Stride + (xx + 1) * nOffset)
                    ' The weights sum to 1, so the blend stays between the two bytes and CByte
                    ' cannot overflow; CByte also rounds it.
                    top = CByte(((1 - xWeight) * topLeft) + (xWeight * topRight))

                    ' Bottom Row
                    bottomLeft = System.Runtime.InteropServices.Marshal.ReadByte(ptSrc, (yy + 1) * bmSrc.Stride + xx * nOffset)
                    bottomRight = System.Runtime.InteropServices.Marshal.ReadByte(ptSrc, (yy + 1) * bmSrc.Stride + (xx + 1) * nOffset)
                    bottom = CByte(((1 - xWeight) * bottomLeft) + (xWeight * bottomRight))
                    ' Vertical blend of the two row results. Example: yWeight 0.5, top 100, bottom
                    ' 200 gives 150, written to byte 0 of destination pixel (i, j).
                    System.Runtime.InteropServices.Marshal.WriteByte(ptDest, j * bmDest.Stride + i * nOffset, CByte(((1 - yWeight) * top) + (yWeight * bottom)))

                    ' Top Row
                    topLeft = System.Runtime.InteropServices.Marshal.ReadByte(ptSrc, yy * bmSrc.Stride + xx * nOffset + 1)
                    topRight = System.Runtime.InteropServices.Marshal.ReadByte(ptSrc, yy * bmSrc.Stride + (xx + 1) * nOffset + 1)
                    top = CByte(((1 - xWeight) * topLeft) + (xWeight * topRight))

                    ' Bottom Row
                    bottomLeft = System.Runtime.InteropServices.Marshal.ReadByte(ptSrc, (yy + 1) * bmSrc.Stride + xx * nOffset + 1)
                    bottomRight = System.Runtime.InteropServices.Marshal.ReadByte(ptSrc, (yy + 1) * bmSrc.Stride + (xx + 1) * nOffset + 1)
                    bottom = CByte(((1 - xWeight) * bottomLeft) + (xWeight * bottomRight))
                    ' Byte 1 of the pixel, blended the same way from the same 2x2 block.
                    System.Runtime.InteropServices.Marshal.WriteByte(ptDest, j * bmDest.Stride + i * nOffset + 1, CByte(((1 - yWeight) * top) + (yWeight * bottom)))

                    ' Top Row
                    topLeft = System.Runtime.InteropServices.Marshal.ReadByte(ptSrc, yy * bmSrc.Stride + xx * nOffset + 2)
                    topRight = System.Runtime.InteropServices.Marshal.ReadByte(ptSrc, yy * bmSrc.Stride + (xx + 1) * nOffset + 2)
                    top = CByte(((1 - xWeight) * topLeft) + (xWeight * topRight))

                    ' Bottom Row
                    bottomLeft = System.Runtime.InteropServices.Marshal.ReadByte(ptSrc, (yy + 1) * bmSrc.Stride + xx * nOffset + 2)
                    bottomRight = System.Runtime.InteropServices.Marshal.ReadByte(ptSrc, (yy + 1) * bmSrc.Stride + (xx + 1) * nOffset + 2)
                    bottom = CByte(((1 - xWeight) * bottomLeft) + (xWeight * bottomRight))
                    ' Byte 2 finishes the colour. In 32bpp the alpha byte at offset 3 is not
                    ' written, so the destination keeps its own alpha, unlike OffsetFilterAbs.
                    System.Runtime.InteropServices.Marshal.WriteByte(ptDest, j * bmDest.Stride + i * nOffset + 2, CByte(((1 - yWeight) * top) + (yWeight * bottom)))

                End If

            Next
        Next

        b.UnlockBits(bmDest)
        bSrc.UnlockBits(bmSrc)
        bSrc.Dispose()

        Return True

    End Function

    ''' <summary>
    ''' A fractional source coordinate used by Filter_Water and OffsetFilterAntiAlias. Doubles keep
    ''' the sub-pixel part that the bilinear weights are taken from.
    ''' </summary>
    Public Structure FloatPoint

        Public X As Double
        Public Y As Double

    End Structure

#End Region


End Class
