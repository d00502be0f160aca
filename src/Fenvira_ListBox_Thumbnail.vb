''' <summary>
''' Shows image files as centred, scaled thumbnails in an owner-drawn list whose items are file
''' paths. Fenvira_LoadImages adds the paths between BeginUpdate and EndUpdate. MeasureItem sizes
''' each row from ThumbHeight, which defaults to 100. DrawItem reopens the file each time a row
''' paints, fills a bitmap the row's size with the highlight or window colour, and draws the scaled
''' image centred inside it. ImageResize shrinks the size by reference to fit the row width and its
''' height minus 6, keeping proportions and never enlarging. For example, a 400×300 image in a
''' 200×100 row becomes 200×150, then 125×94.
''' </summary>
Public Class Fenvira_ListBox_Thumbnail
    Inherits System.Windows.Forms.ListBox

    Private Fenvira_ThumbHeight As Integer = 100

    Public Sub New()
        Me.DrawMode = Windows.Forms.DrawMode.OwnerDrawVariable
        Me.ItemHeight = 200
    End Sub

    Public Sub Fenvira_LoadImages(ByVal Pictures() As String)
        Dim file As String
        Me.BeginUpdate()
        For Each file In Pictures
            Me.Items.Add(file)
        Next
        Me.EndUpdate()
    End Sub

    Public Property ThumbHeight() As Integer
        Get
            Return Fenvira_ThumbHeight
        End Get
        Set(ByVal value As Integer)
            Fenvira_ThumbHeight = value
        End Set
    End Property

    Private Sub ThumbnailList_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles MyBase.DrawItem
        'Draws a thumbnail

        If e.Index > -1 And e.Index < Me.Items.Count Then
            ' The image is loaded first, so a missing or broken file throws before anything else is
            ' made. The row is composed off-screen at the item's size and then copied in one draw.
            Dim sourceImage As Image = System.Drawing.Image.FromFile(Me.Items(e.Index).ToString)
            Dim destImage As New Bitmap(e.Bounds.Width, e.Bounds.Height)
            Dim storeX As Integer = 0 : Dim storeY As Integer = 0
            Dim g As Graphics = Graphics.FromImage(destImage)
            If InStr(1, e.State.ToString.ToLower, "selected") > 0 Then
                g.FillRectangle(SystemBrushes.Highlight, 0, 0, destImage.Width, destImage.Height)
            Else
                g.FillRectangle(SystemBrushes.Window, 0, 0, destImage.Width, destImage.Height)
            End If
            g.DrawRectangle(SystemPens.Control, 0, 0, destImage.Width, destImage.Height)
            Dim Imwdt As Integer = sourceImage.Width
            Dim Imhgt As Integer = sourceImage.Height
            ImageResize(Imwdt, Imhgt, destImage.Width, destImage.Height - 6)
            Dim newImage As New Bitmap(Imwdt, Imhgt)
            storeY += destImage.Height / 2 - newImage.Height / 2
            storeX += destImage.Width / 2 - newImage.Width / 2
            sourceImage.GetThumbnailImage(Imwdt, Imhgt, AddressOf CallbackAbort, System.IntPtr.Zero).Dispose()
            g.DrawImage(sourceImage, storeX, storeY, Imwdt, Imhgt)
            e.Graphics.DrawImage(destImage, e.Bounds.Left, e.Bounds.Top)
            g.Dispose()
            destImage.Dispose()
            sourceImage.Dispose()
            newImage.Dispose()
        End If
    End Sub

    Private Function CallbackAbort() As Boolean
        'Needed argument for getThumbnailImage function: return false
        Return False
    End Function

    Private Sub ImageResize(ByRef imageWidth As Integer, ByRef imageHeight As Integer, ByVal maxWidth As Integer, ByVal maxHeight As Integer)
        If imageWidth > maxWidth Then
            imageHeight = CInt(imageHeight * (maxWidth / imageWidth))
            imageWidth = maxWidth
        End If
        If imageHeight > maxHeight Then
            imageWidth = CInt(imageWidth * (maxHeight / imageHeight))
            imageHeight = maxHeight
        End If
    End Sub

    Private Sub ThumbnailList_MeasureItem(ByVal sender As Object, ByVal e As System.Windows.Forms.MeasureItemEventArgs) Handles MyBase.MeasureItem
        e.ItemHeight = Fenvira_ThumbHeight
    End Sub

End Class
