''' <summary>
''' Disk queries and CD tray control through Win32 and MCI calls; none of these members report
''' failure to the caller.
''' </summary>
Public Class Fenvira_Disks

    Private Declare Ansi Function mciSendString Lib "winmm.dll" Alias "mciSendStringA" (ByVal lpstrCommand As String, ByVal lpstrReturnString As String, ByVal uReturnLength As Integer, ByVal hwndCallback As Integer) As Integer

    ''' <summary>
    ''' Describes disk types
    ''' </summary>
    Public Enum DiskTypesEnumerator

        ''' <summary>
        ''' The type of disk cannot be detected
        ''' </summary>
        DRIVE_UNKNOWN = 0

        ''' <summary>
        ''' The root directory of the specified disk is not valid
        ''' </summary>
        DRIVE_NO_ROOT_DIR = 1

        ''' <summary>
        ''' The disk is removable
        ''' </summary>
        DRIVE_REMOVABLE = 2

        ''' <summary>
        ''' The disk is fixed
        ''' </summary>
        DRIVE_FIXED = 3

        ''' <summary>
        ''' The disk type is remote
        ''' </summary>
        DRIVE_REMOTE = 4

        ''' <summary>
        ''' The disk is CD-Rom
        ''' </summary>
        DRIVE_CDROM = 5

        ''' <summary>
        ''' The disk type is RAM
        ''' </summary>
        DRIVE_RAMDISK = 6

    End Enum

    ''' <summary>
    ''' Gets the size of disk in bytes.
    ''' </summary>
    ''' <param name="Path">Disk path</param>
    ''' <returns>Size of disk</returns>
    Public Function Fenvira_DiskSize(ByVal Path As String) As Long
        ' The call fills three values. The second is returned here as the disk size, and the other
        ' two are discarded.
        Dim Available As Long
        Dim Capacity As Long
        Dim Free As Long
        GetDiskFreeSpaceEx(Path, Available, Capacity, Free)
        Return Capacity
    End Function

    ''' <summary>
    ''' Gets the available disk space in bytes.
    ''' </summary>
    ''' <param name="Path">Disk path</param>
    ''' <returns>Available disk space</returns>
    Public Function Fenvira_AvailableDiskSize(ByVal Path As String) As Long
        ' The first value filled by the call is returned as the available space, and the other two
        ' are discarded.
        Dim Available As Long
        Dim Capacity As Long
        Dim Free As Long
        GetDiskFreeSpaceEx(Path, Available, Capacity, Free)
        Return Available
    End Function

    ''' <summary>
    ''' Open the CD tray.
    ''' </summary>
    Public Sub Fenvira_OpenCDTray()

        ' The MCI result code is discarded, so a missing or busy drive raises no
        ' error. This form targets the default cdAudio device.
        mciSendString("set cdAudio door open", 0, 0, 0)

    End Sub

    ''' <summary>
    ''' Opens the CD tray with the device name.
    ''' </summary>
    ''' <param name="DeviceName">
    ''' Device name of CD-ROM (e.g. E)
    ''' </param>
    ''' <remarks>
    ''' Opens the CD tray with the device name.
    ''' </remarks>
    Public Sub Fenvira_OpenCDTrayWithName(ByVal DeviceName As String)

        ' Pass the drive letter alone because the colon is appended here. "E" gives "set
        ' cdAudio!E: door open", while "E:" would give "E::".
        mciSendString("set cdAudio!" & DeviceName & ": door open", 0, 0, 0)

    End Sub

    ''' <summary>
    ''' Closes the CD tray.
    ''' </summary>
    Public Sub Fenvira_CloseCDTray()

        mciSendString("set cdAudio door Closed", 0, 0, 0)

    End Sub

    ''' <summary>
    ''' Closes a CD tray with the device name.
    ''' </summary>
    ''' <param name="DeviceName">
    ''' Name of the desired device to close (e.g. E)
    ''' </param>
    Public Sub Fenvira_CloseCDTrayWithName(ByVal DeviceName As String)

        ' As with opening, DeviceName must be a bare letter such as "E", since the colon is added
        ' here.
        mciSendString("set cdAudio!" & DeviceName & ": door Closed", 0, 0, 0)

    End Sub

    ''' <summary>
    ''' Gets all the logical drives.
    ''' </summary>
    ''' <returns>
    ''' A collection containing logicals dirves.
    ''' </returns>
    Public Function Fenvira_GetLogicalDrives() As Collection
        'declaring variables
        Dim my_drives As New Collection
        Dim var As String

        'performing loop
        For Each var In System.IO.Directory.GetLogicalDrives
            ' Entries keep the "C:\" form returned by GetLogicalDrives and are stored 1-based.
            my_drives.Add(var)
        Next

        'returing my_drives
        Return my_drives
    End Function

    ''' <summary>
    ''' Gets disk type.
    ''' </summary>
    ''' <param name="Path">
    ''' Path of disk. (e.g. C:\)
    ''' </param>
    ''' <returns>
    ''' The type of the specified disk.
    ''' </returns>
    Public Function Fenvira_GetDiskType(ByVal Path As String) As DiskTypesEnumerator
        ' The enum values 0 to 6 match the GetDriveType codes, so the returned number maps
        ' directly onto DiskTypesEnumerator.
        Return GetDriveType(Path)
    End Function

End Class
