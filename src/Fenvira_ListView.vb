Imports System.Runtime.InteropServices
Imports System.ComponentModel

''' <summary>
''' List view that can fill itself with a folder's files. It uses the shell's system image list for
''' icons and has the same focus colouring as the other controls.
''' </summary>
Public Class Fenvira_ListView
    Inherits System.Windows.Forms.ListView

#Region " FOCUS COLOUR FEATURES "
    '    > Handling of the control's colour when the control gets the focus
    'Colour of the control while it is active
    <Description("The color to display the control when the user activate it")> _
    <Category("Fenvira Extensions")> _
    Public Property Fenvira_ActiveControlColor() As Color
        Get
            Return m_ActiveControlColor
        End Get
        Set(ByVal Value As Color)
            m_ActiveControlColor = Value
        End Set
    End Property

    'Colour of the control while it is not active
    <Description("The color to display the control when the user deactivate it")> _
    <Category("Fenvira Extensions")> _
    Public Property Fenvira_NotActiveControlColor() As Color
        Get
            Return m_NotActiveControlColor
        End Get
        Set(ByVal Value As Color)
            m_NotActiveControlColor = Value
        End Set
    End Property

    'Changes the control's colour when the control gets the focus
    <Description("If true, the properties Fenvira_ActiveControlColor and Fenvira_NotActiveControlColor are active")> _
    <Category("Fenvira Extensions")> _
    <DefaultValue(True)> _
    Public Property Fenvira_ActiveControlColorEnable() As Boolean
        Get
            Return m_ActiveControlColorEnable
        End Get
        Set(ByVal Value As Boolean)
            m_ActiveControlColorEnable = Value
        End Set
    End Property

    ''' <summary>
    ''' The enable flag starts True, so focus colouring is on unless switched off.
    ''' </summary>
    Dim m_ActiveControlColor As Color = Color.LightYellow
    Dim m_NotActiveControlColor As Color = SystemColors.Window
    Dim m_ActiveControlColorEnable As Boolean = True

    ''' <summary>
    ''' Only sets BackColor; when the feature is off, the last colour stays.
    ''' </summary>
    Private Sub Fenvira_ActiveControlColor_Paint()
        If m_ActiveControlColorEnable = True Then
            Me.BackColor = Fenvira_ActiveControlColor
        End If
    End Sub
    Private Sub Fenvira_NotActiveControlColor_Paint()
        If m_ActiveControlColorEnable = True Then
            Me.BackColor = Fenvira_NotActiveControlColor
        End If
    End Sub
#End Region

#Region " LISTING A FOLDER'S FILES AND THEIR ICONS "
    'Width of the list's first column: the file names...
    Dim m_NameColumnWidth As Integer = 200
    ''' <summary>
    ''' The column settings are read only by Fenvira_LoadFiles, so a change shows at the next load.
    ''' </summary>
    Public Property Fenvira_LoadFiles_FilesList_NameColumnWidth() As Integer
        Get
            Return m_NameColumnWidth
        End Get
        Set(ByVal Value As Integer)
            m_NameColumnWidth = Value
        End Set
    End Property

    'Title of the list's first column: the file names...
    Dim m_NameColumnText As String = "Name"
    Public Property Fenvira_LoadFiles_FilesList_NameColumnText() As String
        Get
            Return m_NameColumnText
        End Get
        Set(ByVal Value As String)
            m_NameColumnText = Value
        End Set
    End Property

    'Width of the list's second column: the file sizes...
    Dim m_SizeColumnWidth As Integer = 60
    Public Property Fenvira_LoadFiles_FilesList_SizeColumnWidth() As Integer
        Get
            Return m_SizeColumnWidth
        End Get
        Set(ByVal Value As Integer)
            m_SizeColumnWidth = Value
        End Set
    End Property

    'Title of the list's second column: the file sizes...
    Dim m_SizeColumnText As String = "Size"
    Public Property Fenvira_LoadFiles_FilesList_SizeColumnText() As String
        Get
            Return m_SizeColumnText
        End Get
        Set(ByVal Value As String)
            m_SizeColumnText = Value
        End Set
    End Property

    'Width of the list's third column: the files' modification dates...
    Dim m_ModifiedColumnWidth As Integer = 100
    Public Property Fenvira_LoadFiles_FilesList_ModifiedColumnWidth() As Integer
        Get
            Return m_ModifiedColumnWidth
        End Get
        Set(ByVal Value As Integer)
            m_ModifiedColumnWidth = Value
        End Set
    End Property

    'Title of the list's third column: the files' modification dates...
    Dim m_ModifiedColumnText As String = "Modified"
    Public Property Fenvira_LoadFiles_FilesList_ModifiedColumnText() As String
        Get
            Return m_ModifiedColumnText
        End Get
        Set(ByVal Value As String)
            m_ModifiedColumnText = Value
        End Set
    End Property

    ''' <summary>
    ''' The field order and the fixed string lengths (260 and 80 characters, marshalled inline) must
    ''' match the ANSI structure filled by SHGetFileInfoA.
    ''' </summary>
    Private Structure SHFILEINFO    '"FileInfo" Win32 data structure
        Public hIcon As IntPtr
        Public iIcon As Integer
        Public dwAttributes As Integer
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=MAX_PATH), VBFixedString(MAX_PATH)> Public szDisplayName As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=80), VBFixedString(80)> Public szTypeName As String
    End Structure

    ''' <summary>
    ''' Win32 SHGFI_ flag bits, meant to be combined with Or.
    ''' </summary>
    Private Enum SHGFI  'Flags used when communicating with SHGetFileInfo() function
        ATTRIBUTES = &H800
        DISPLAYNAME = &H200
        EXETYPE = &H2000
        ICON = &H100
        ICONLOCATION = &H1000
        LARGEICON = &H0
        LINKOVERLAY = &H8000
        OPENICON = &H2
        PIDL = &H8
        SELECTED = &H10000
        SHELLICONSIZE = &H4
        SMALLICON = &H1
        SYSICONINDEX = &H4000
        TYPENAME = &H400
        USEFILEATTRIBUTES = &H10
    End Enum

    ''' <summary>
    ''' ANSI entry point, so path strings are converted to the system code page when passed.
    ''' </summary>
    Private Declare Function SHGetFileInfo Lib "shell32.dll" Alias "SHGetFileInfoA" _
        (ByVal pszPath As String, ByVal dwFileAttributes As Integer, ByRef psfi As SHFILEINFO, _
        ByVal cbFileInfo As Integer, ByVal uFlags As Integer) As IntPtr

    Private Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hWnd As IntPtr, _
        ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As IntPtr) As IntPtr

    Private Const MAX_PATH As Integer = 260
    Private Const LVM_FIRST As Integer = &H1000
    ''' <summary>
    ''' For this message wParam picks the list: 0 sets the large (normal) icons and 1 sets the small
    ''' icons.
    ''' </summary>
    Private Const LVM_SETIMAGELIST As Integer = (LVM_FIRST + 3)
    ''' <summary>
    ''' Indexed by the same 0 and 1 used as wParam: large, then small.
    ''' </summary>
    Private inSysIMageList(2) As IntPtr

    ''' <summary>
    ''' Rebuilds the columns and items on each call. Only files directly in ThePath are listed, not
    ''' subfolders. GetFiles throws if the folder is missing or cannot be read. An empty folder
    ''' leaves the columns and no items.
    ''' </summary>
    Public Sub Fenvira_LoadFiles(ByVal ThePath As String)
        'Shows the files of a folder and their icons

        'Clears the ListView's contents
        Me.Items.Clear()
        ' Columns are recreated so the three column properties apply on every load.
        Me.Columns.Clear()

        'Title of the list's first column: the file names...
        Me.Columns.Add(m_NameColumnText, m_NameColumnWidth, HorizontalAlignment.Left)
        'Title of the list's second column: the file sizes...
        Me.Columns.Add(m_SizeColumnText, m_SizeColumnWidth, HorizontalAlignment.Left)
        'Title of the list's third column: the files' modification dates...
        Me.Columns.Add(m_ModifiedColumnText, m_ModifiedColumnWidth, HorizontalAlignment.Left)

        'The next lines of code will make the ListView use the System Image List 
        'along with LARGE and SMALL icons

        'This structure will contain information about the file
        Dim fInfo As New SHFILEINFO()
        'Get a handle to the small-icon sytem image list and set it as the image list for the ListView
        For IconSize As Short = 0 To 1
            'This call to SHGetFileInfo uses a special flag "SHGFI_SYSICONINDEX" which instructs 
            '  the function to return system image list SmallImageListHandle
            '  One other thing to note... we do not need to do anything with the normal return value
            '  of the function, the & the function fills in the value for us inside struct fInfo               
            inSysIMageList(IconSize) = SHGetFileInfo(Nothing, 0, fInfo, Marshal.SizeOf(fInfo), SHGFI.SYSICONINDEX Or IconSize)
            ' Adding the loop value adds SMALLICON (1) on the second pass.
            ' So pass 0 fetches the large list and pass 1 the small one, each set with the
            ' matching wParam. Because the list view then uses the shell's own lists, icon indexes
            ' from SHGetFileInfo work directly as item image indexes.
            SendMessage(Me.Handle, LVM_SETIMAGELIST, IconSize, inSysIMageList(IconSize))
        Next IconSize

        'Builds a list of all the files
        Dim L_List() As String = System.IO.Directory.GetFiles(ThePath)

        'Sorts the list of files
        Array.Sort(L_List)

        ' L_List was sorted by full path with the current culture's string comparison, and the
        ' items follow that order.
        Dim fInfo_Icon As New SHFILEINFO()
        Dim cbFileInfo As Integer = Marshal.SizeOf(fInfo_Icon)
        ' Each call fills iIcon with the file's position in the system image list attached above,
        ' and creates no icon handle.
        Dim flags As SHGFI = SHGFI.SYSICONINDEX Or SHGFI.SMALLICON
        Dim lvItem As ListViewItem
        Dim finfo_File As System.IO.FileInfo
        Me.BeginUpdate()
        Me.Items.Clear()
        For iFiles As Integer = 0 To L_List.Length - 1
            'Access FileInfo and gets the flag "icon" in fInfo_icon
            SHGetFileInfo(L_List(iFiles), 0, fInfo_Icon, cbFileInfo, flags)
            finfo_File = New System.IO.FileInfo(L_List(iFiles))
            'Creates a new item in the list
            lvItem = Me.Items.Add(finfo_File.Name, fInfo_Icon.iIcon)
            ' Size in bytes as plain text, e.g. 1536 rather than 1.5 KB.
            lvItem.SubItems.Add(finfo_File.Length)
            ' Date part only, so the time of day is dropped. The text follows the current
            ' culture's date format.
            lvItem.SubItems.Add(finfo_File.LastWriteTime.Date)
        Next iFiles
        Me.EndUpdate()

    End Sub
#End Region

#Region " EVENT HANDLERS "
    ''' <summary>
    ''' Enter and Leave follow the form's active control, from keyboard or mouse alike.
    ''' </summary>
    Private Sub Fenvira_ListView_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        Fenvira_ActiveControlColor_Paint()
    End Sub
    Private Sub Fenvira_ListView_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Leave
        Fenvira_NotActiveControlColor_Paint()
    End Sub
#End Region

End Class
