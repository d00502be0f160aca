' Owner-drawn drop-down of the machine's logical drives, each drawn with an icon chosen by drive
' type. LoadDrives, which runs from OnCreateControl, adds each drive root to Items and then
' overwrites the same slot of sDrives with an image index stored as text. This keeps sDrives
' parallel to Items, and OnDrawItem reads it by e.Index. DriveImageIndex turns the type reported
' by GetDriveType into an ImageList1 index. Drawing errors are swallowed, and the base OnDrawItem
' still runs afterward.
Option Explicit On 
Option Strict On


' ********************************************************************************************************************************************************************************
' The Fenvira_ComboBox_DiskDrives object is created: 12/02/2001
' ********************************************************************************************************************************************************************************

Public Class Fenvira_ComboBox_DiskDrives
    Inherits System.Windows.Forms.ComboBox

    ''' <summary>
    ''' After LoadDrives it holds image indexes as strings, one per Items entry and in the same
    ''' order, not drive names.
    ''' </summary>
    Private sDrives() As String
    Private BorderColor As Color = SystemColors.Window
    Private BoxColor As Color = SystemColors.Control

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' DropDownList with OwnerDrawFixed makes OnDrawItem paint each entry at the fixed height
        ' of 16.
        DropDownStyle = ComboBoxStyle.DropDownList
        DrawMode = DrawMode.OwnerDrawFixed
        Items.Clear()
        ItemHeight = 16
    End Sub

    Private Sub LoadDrives()
        Items.Clear()

        sDrives = System.IO.Directory.GetLogicalDrives
        Dim I As Integer
        For I = sDrives.GetLowerBound(0) To sDrives.GetUpperBound(0)
            Items.Add(sDrives(I))
            ' Example: "C:\" goes into Items unchanged, and if it is a fixed disk its sDrives slot
            ' becomes "1".
            sDrives.SetValue(CStr(DriveImageIndex(sDrives(I))), I)
        Next I
    End Sub

    Private Function GetDiskType(ByVal Path As String) As Integer
        Return GetDriveType(Path)
    End Function

    ''' <summary>
    ''' "a:\" is mapped to 0 without a type query. Other names lose the trailing backslash ("C:\"
    ''' becomes "C:") and map by type: removable 0, fixed 1, CD-ROM 2, remote 3, anything else 4.
    ''' </summary>
    Private Function DriveImageIndex(ByVal driveName As String) As Integer
        If driveName.ToLower = "a:\" Then
            DriveImageIndex = 0
        Else
            If Microsoft.VisualBasic.Strings.Right(driveName, 1) = "\" Then driveName = Microsoft.VisualBasic.Strings.Left(driveName, Len(driveName) - 1) 'Getting the disk type wants a trimmed name
            Select Case GetDiskType(driveName)
                Case Fenvira_Disks.DiskTypesEnumerator.DRIVE_REMOVABLE
                    DriveImageIndex = 0
                Case Fenvira_Disks.DiskTypesEnumerator.DRIVE_FIXED
                    DriveImageIndex = 1
                Case Fenvira_Disks.DiskTypesEnumerator.DRIVE_REMOTE
                    DriveImageIndex = 3
                Case Fenvira_Disks.DiskTypesEnumerator.DRIVE_CDROM
                    DriveImageIndex = 2
                Case Else
                    DriveImageIndex = 4
            End Select
        End If


    End Function

    Protected Overrides Sub OnDrawItem(ByVal e As System.Windows.Forms.DrawItemEventArgs)
        Try
            If e.Index > -1 And e.Index < Me.Items.Count Then
                Dim myBrush As New SolidBrush(Color.Black)
                Dim myPen As New Pen(Color.Black)

                Dim thisName As String = Me.Items(e.Index).ToString()
                Dim thisRect As Rectangle = e.Bounds
                Dim aRect As New Rectangle(thisRect.Left + 2, thisRect.Top + 2, 20, thisRect.Height - 4)
                Dim tRect As New Rectangle(aRect.Right + 5, thisRect.Top + 2, thisRect.Right - 3 - (aRect.Right + 5), thisRect.Height - 4)


                If InStr(e.State.ToString().ToLower(), "selected") > 0 Then
                    e.Graphics.FillRectangle(SystemBrushes.Highlight, e.Bounds)
                Else
                    e.Graphics.FillRectangle(SystemBrushes.Window, e.Bounds)
                End If


                ' Depends on LoadDrives having filled sDrives to match Items; any failure here is
                ' caught below and the item is left without icon or text.
                Dim nImage As Integer = CInt(sDrives(e.Index()))

                ' The icon is drawn at a fixed x of 5 and the item's top edge, not inside aRect.
                ImageList1.Draw(e.Graphics, New Point(5, e.Bounds.Top), nImage)

                e.Graphics.DrawString(thisName, Me.Font, myBrush, tRect.Left, tRect.Top)
                myBrush.Dispose()
                myPen.Dispose()
            End If
        Catch
        End Try
        ' This sits outside the Try, so the base handler runs even when custom drawing throws.
        MyBase.OnDrawItem(e)
    End Sub

    Protected Overrides Sub OnCreateControl()
        Items.Clear()
        LoadDrives()
    End Sub

End Class
