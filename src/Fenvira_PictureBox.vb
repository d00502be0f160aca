' A PictureBox that adds image tools: setting the shown image as desktop wallpaper, dragging the
' control around at runtime, accepting dropped files, loading from disk, cropping, and per-pixel
' color filters. Movement uses three fields shared by the MouseDown, MouseMove and MouseUp
' handlers, and the drag only runs between a permitted MouseDown and the next MouseUp. The filters
' read the current Image and return a new bitmap without assigning it, so the caller decides
' whether to show the result. Crop, by contrast, replaces Image in place.
Imports Microsoft.Win32
Imports System.Drawing.Imaging

Public Class Fenvira_PictureBox
    Inherits PictureBox

    '-----------------------------------------------------------------------
    ' ----- Set Wallpaper On The Descktop -----
    '-----------------------------------------------------------------------
    Public Enum SetWallpaperResult
        [Error] = 0
        OK = 1
    End Enum
    ''' <summary>
    ''' Each member picks one pair of TileWallpaper and WallpaperStyle registry values in
    ''' Fenvira_SetWallpaper.
    ''' </summary>
    Public Enum WallpaperStyle
        Centered = 0
        Tiled = 1
        Stretched = 2
    End Enum

    Private Declare Auto Function SystemParametersInfo Lib "user32.dll" ( _
        ByVal nAction As Integer, _
        ByVal nParam As Integer, _
        ByVal pvParam As String, _
        ByVal fWinini As Integer) As Boolean

    ''' <summary>
    ''' Returns Error when there is no image, when the registry work throws, or when the system call
    ''' reports failure. Otherwise it returns OK.
    ''' </summary>
    Public Function Fenvira_SetWallpaper(ByVal Style As WallpaperStyle) As SetWallpaperResult
        If Me.Image Is Nothing Then
            Return SetWallpaperResult.Error
        End If
        ' save bitmap to temp location
        Me.Image.Save(My.Computer.FileSystem.SpecialDirectories.Temp & "\Descktop.bmp", ImageFormat.Bmp)

        ' The bitmap is saved above this Try to the same temp path on every call, overwriting the
        ' previous file. An exception from that save reaches the caller instead of becoming Error.
        Try
            ' If either key cannot be opened, OpenSubKey returns Nothing, and the following
            ' SetValue throws. The Catch below turns that into Error.
            Dim Subkey As RegistryKey = Registry.CurrentUser.OpenSubKey("Control Panel").OpenSubKey("Desktop", True)

            ' Centered writes 0 and 0, Stretched writes 0 and 2, Tiled writes 1 and 0. Any other
            ' value writes nothing.
            Select Case Style
                Case WallpaperStyle.Centered
                    Subkey.SetValue("TileWallpaper", "0")
                    Subkey.SetValue("WallpaperStyle", "0")
                Case WallpaperStyle.Stretched
                    Subkey.SetValue("TileWallpaper", "0")
                    Subkey.SetValue("WallpaperStyle", "2")
                Case WallpaperStyle.Tiled
                    Subkey.SetValue("TileWallpaper", "1")
                    Subkey.SetValue("WallpaperStyle", "0")
            End Select

            Subkey.Close()

            ' The registry values are already written when this call is made, so they stay changed
            ' even if it fails.
            If Not SystemParametersInfo(20, 0, My.Computer.FileSystem.SpecialDirectories.Temp & "\Descktop.bmp", &H2 Or &H1) Then
                Return SetWallpaperResult.Error
            End If
        Catch ex As Exception
            Return SetWallpaperResult.Error
        End Try

        Return SetWallpaperResult.OK
    End Function

    '-----------------------------------------------------------------------
    ' ----- Move the control to other position -----
    '-----------------------------------------------------------------------
    
    Dim MoveMouseDown As Boolean
    Dim MoveX As Single
    Dim MoveY As Single

    ''' <summary>
    ''' Off by default, so the mouse handlers do nothing until this is set.
    ''' </summary>
    Private m_Fenvira_AllowControlMovementAtRuntime As Boolean = False
    
    Public Property Fenvira_AllowControlMovementAtRuntime() As Boolean
        Get
            Return m_Fenvira_AllowControlMovementAtRuntime
        End Get
        Set(ByVal Value As Boolean)
            m_Fenvira_AllowControlMovementAtRuntime = Value
        End Set
    End Property
    
    ''' <summary>
    ''' Only MouseDown checks the flag. Clearing it in the middle of a drag takes effect after the
    ''' next MouseUp.
    ''' </summary>
    Private Sub Fenvira_PictureBox_MouseDown(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        If Not m_Fenvira_AllowControlMovementAtRuntime Then Exit Sub
        MoveMouseDown = True
        ' Keeps the grab point in control coordinates for MouseMove to compare against.
        MoveX = e.X
        MoveY = e.Y
    End Sub
    Private Sub Fenvira_PictureBox_MouseMove(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        If MoveMouseDown Then
            ' The mouse position is relative to the control, so shifting by its distance from the
            ' grab point keeps the grab point under the pointer. Example: grabbed at (10,10),
            ' mouse now at (15,12), so the control moves 5 right and 2 down.
            Me.Left += e.X - MoveX
            Me.Top += e.Y - MoveY
        End If
    End Sub
    Private Sub Fenvira_PictureBox_MouseUp(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        MoveMouseDown = False
    End Sub

    '-----------------------------------------------------------------------
    ' ----- Drag and Drop a new image to the PictureBox from other process -----
    '-----------------------------------------------------------------------
    Public Property Fenvira_AllowDragAndDropAPicture() As Boolean
        Get
            ' Mirrors AllowDrop directly and keeps no separate state.
            Return Me.AllowDrop
        End Get
        Set(ByVal Value As Boolean)
            Me.AllowDrop = Value
        End Set
    End Property

    Private Sub FenviraPictureBox_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles MyBase.DragEnter
        ' Only file drops are accepted, and they are shown as a copy.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub FenviraPictureBox_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles MyBase.DragDrop
        Try
            Dim files() As String = DirectCast(e.Data.GetData(DataFormats.FileDrop, False), String())
            ' Only the first dropped file is loaded. An empty list, an unreadable file or a
            ' non-image file ends in the message box below.
            Image = Image.FromFile(files(0))
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    '-----------------------------------------------------------------------
    ' ----- Load branch of pictures from a file -----
    '-----------------------------------------------------------------------
    Public Function Fenvira_LoadPictureFromFile(ByVal FileName As String) As Boolean
        ' Any exception returns False and leaves the current Image unchanged.
        Try
            Me.Image = Image.FromFile(FileName)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    '-----------------------------------------------------------------------
    ' ----- CROP and CUT -----
    '-----------------------------------------------------------------------
    Public Sub Fenvira_Crop(ByVal X As Integer, ByVal Y As Integer, _
                         ByVal Width As Integer, ByVal Height As Integer)
        ' Replaces the shown image with the cropped copy.
        Me.Image = Fenvira_Crop(Me.Image, X, Y, Width, Height)
    End Sub

    Public Function Fenvira_Crop(ByVal Source As Bitmap, ByVal X As Integer, ByVal Y As Integer, _
                              ByVal Width As Integer, ByVal Height As Integer) As Bitmap
        ' The result has exactly the requested size and starts from a fresh bitmap.
        Dim nBmp As New Bitmap(Width, Height)
        Dim g As Graphics = Graphics.FromImage(nBmp)
        g.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        Dim cRect As New Rectangle(0, 0, Width, Height)
        ' Copies the source rectangle at 1:1 scale to the origin. Example: X=10, Y=20, Width=100,
        ' Height=50 gives a 100x50 bitmap whose pixel (0,0) is source pixel (10,20).
        g.DrawImage(Source, cRect, X, Y, Width, Height, GraphicsUnit.Pixel)
        g.Dispose()
        Return nBmp
    End Function

    '-----------------------------------------------------------------------
    ' ----- Negative -----
    '-----------------------------------------------------------------------
    Public Function Fenvira_Filters_Negative() As Image
        ' One copy is only read and the other is only written, so each pixel is computed from the
        ' unmodified original.
        Dim bmpBitmap As New Bitmap(Image)
        Dim bmpNewBitmap As New Bitmap(Image)

        Dim tR, tG, tB As Integer
        Dim Pixel As Color

        For x As Integer = 0 To bmpNewBitmap.Width - 1
            For y As Integer = 0 To bmpNewBitmap.Height - 1
                Pixel = bmpBitmap.GetPixel(x, y)

                ' Each channel is mirrored around 255. Example: (200,100,50) becomes (55,155,205).
                tR = 255 - Pixel.R
                tG = 255 - Pixel.G
                tB = 255 - Pixel.B

                ' The three-argument FromArgb sets alpha to 255, so transparent pixels come out
                ' opaque.
                bmpNewBitmap.SetPixel(x, y, Color.FromArgb(tR, tG, tB))
            Next
        Next

        bmpBitmap.Dispose()
        Return bmpNewBitmap

    End Function

    '-----------------------------------------------------------------------
    ' ----- GrayScale -----
    '-----------------------------------------------------------------------
    Public Function Fenvira_Filters_Grayscale() As Image

        Dim bmpBitmap As New Bitmap(Image)
        Dim bmpNewBitmap As New Bitmap(Image)

        Dim tRed As Integer
        Dim tGreen As Integer
        Dim tBlue As Integer

        Dim tmax As Integer
        Dim tmin As Integer

        Dim tAverage As Integer

        Dim Pixel As Color

        For x As Integer = 0 To bmpNewBitmap.Width - 1
            For y As Integer = 0 To bmpNewBitmap.Height - 1

                Pixel = bmpBitmap.GetPixel(x, y)

                tRed = Pixel.R
                tGreen = Pixel.G
                tBlue = Pixel.B

                ' The gray level is the midpoint of the largest and smallest channel. Example:
                ' (200,100,50) has max 200 and min 50, giving 125.
                tmax = tRed
                If tmax < tGreen Then tmax = tGreen
                If tmax < tBlue Then tmax = tBlue
                tmin = tRed
                If tmin > tGreen Then tmin = tGreen
                If tmin > tBlue Then tmin = tBlue
                tAverage = CInt((tmax + tmin) / 2)

                'R = G = B = t-average
                bmpNewBitmap.SetPixel(x, y, Color.FromArgb(tAverage, tAverage, tAverage))
            Next
        Next

        bmpBitmap.Dispose()
        Return bmpNewBitmap

    End Function

    '-----------------------------------------------------------------------
    ' ----- Filter RGB -----
    '-----------------------------------------------------------------------
    Public Function Fenvira_Filter_RGB(ByRef Red As Boolean, ByRef Green As Boolean, ByRef Blue As Boolean) As Image

        Dim bmpBitmap As New Bitmap(Image)
        Dim bmpNewBitmap As New Bitmap(Image)

        Dim tR, tG, tB As Integer
        Dim Pixel As Color

        For x As Integer = 0 To bmpNewBitmap.Width - 1
            For y As Integer = 0 To bmpNewBitmap.Height - 1
                Pixel = bmpBitmap.GetPixel(x, y)

                ' A cleared flag zeroes that channel. Example: Red only turns (200,100,50) into
                ' (200,0,0).
                If Red Then tR = Pixel.R Else tR = 0
                If Green Then tG = Pixel.G Else tG = 0
                If Blue Then tB = Pixel.B Else tB = 0

                bmpNewBitmap.SetPixel(x, y, Color.FromArgb(tR, tG, tB))
            Next
        Next

        bmpBitmap.Dispose()
        Return bmpNewBitmap

    End Function

    ''' <summary>
    ''' The parameters are ByRef, so the clamping and division below are written back to the
    ''' caller's variables.
    ''' </summary>
    Public Function Fenvira_Filter_RGBPercentage(ByRef RPercentage As Double, _
                       ByRef GPercentage As Double, ByRef BPercentage As Double) As Image

        Dim bmpBitmap As New Bitmap(Image)
        Dim bmpNewBitmap As New Bitmap(Image)

        Dim Pixel As Color

        ' Each percentage is clamped to 0–100. Example: 150 becomes 100, and −20 becomes 0.
        If RPercentage > 100 Then RPercentage = 100
        If RPercentage < 0 Then RPercentage = 0
        If GPercentage > 100 Then GPercentage = 100
        If GPercentage < 0 Then GPercentage = 0
        If BPercentage > 100 Then BPercentage = 100
        If BPercentage < 0 Then BPercentage = 0

        ' Percentages become factors from 0 to 1, which keeps every scaled channel within 0–255.
        RPercentage /= 100
        GPercentage /= 100
        BPercentage /= 100

        For x As Integer = 0 To bmpNewBitmap.Width - 1
            For y As Integer = 0 To bmpNewBitmap.Height - 1
                Pixel = bmpBitmap.GetPixel(x, y)
                ' Example: R=200 at 50 percent gives CInt(200 × 0.5) = 100.
                bmpNewBitmap.SetPixel(x, y, Color.FromArgb(CInt(Pixel.R * RPercentage), _
                               CInt(Pixel.G * GPercentage), CInt(Pixel.B * BPercentage)))
            Next
        Next

        bmpBitmap.Dispose()
        Return bmpNewBitmap

    End Function

End Class
