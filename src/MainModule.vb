' Holds the program's process-wide state and its Win32 interop declarations. Main fills
' ApplicationPath and ApplicationSettings before Application.Run constructs frmMain, so that
' form's constructor already sees both values set. GetText picks one of two caller-supplied
' strings from CurrentLanguageID. The structures and constants are shaped for the user32,
' kernel32, advapi32, shell32 and winmm declarations below, which take them ByRef or as flag
' values. HandleException shows every reported exception in one shared error window that keeps a
' running count.
Imports System.Runtime.InteropServices

Module MainModule

    ''' <summary>
    ''' Folder of the running executable, with no trailing file name. It is Nothing until Main has
    ''' run.
    ''' </summary>
    Public ApplicationPath As String
    ''' <summary>
    ''' Single settings instance created in Main. Code running before Main assigns it reads Nothing.
    ''' </summary>
    Public ApplicationSettings As Fenvira_Settings
    Public Const Copyright As String = "Copyright © Northwind Labs 2005 - 2006"

    ''' <summary>
    ''' The numeric version parts are separate constants and are not derived from CurrentVersion, so
    ''' each must be edited on its own.
    ''' </summary>
    Public Const VersionMajor As Integer = 1
    Public Const VersionMinor As Integer = 0
    Public Const VersionBuild As Integer = 1

    Public Const CurrentVersion As String = "BRIVABEX Tools Beta Version 1.00"

    ''' <summary>
    ''' One ToolTip shared by every form. It is created together with the module, so any code can
    ''' attach tips to controls through it without building another.
    ''' </summary>
    Public ToolTip1 As New ToolTip

    ''' <summary>
    ''' Starts the program: sets the application's folder and settings and runs the main window.
    ''' </summary>
    Public Sub Main()
        ' Location is the full path of the executable file, and GetDirectoryName drops the file
        ' name, e.g. C:\Apps\Tool.exe gives C:\Apps.
        ApplicationPath = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
        ApplicationSettings = New Fenvira_Settings
        ' Application.Run blocks here, running the message loop until frmMain closes. When it
        ' returns, Main ends.
        Application.Run(New frmMain)
    End Sub

    ''' <summary>
    ''' Starts as English (1). The constant can be declared below because constants are resolved at
    ''' compile time.
    ''' </summary>
    Public CurrentLanguageID As Integer = English
    Public Const English As Integer = 1
    Public Const Greek As Integer = 0

    ''' <summary>
    ''' Callers always supply both translations. Only the value 1 selects EnglishText; 0, 2 or any
    ''' other ID returns GreekText. The choice is made at call time, so text already shown does not
    ''' change when the ID changes later.
    ''' </summary>
    Public Function GetText(ByVal EnglishText As String, ByVal GreekText As String) As String
        'new format function used to remove language dependancy

        If CurrentLanguageID = English Then
            Return EnglishText
        Else
            Return GreekText
        End If
    End Function

    ''' <summary>
    ''' Both members start at 1, so a default-initialised IconSize variable (0) matches neither.
    ''' </summary>
    Public Enum IconSize As Integer
        Large = 1
        Small = 2
    End Enum

    ''' <summary>
    ''' Sizes the szDisplayName buffer embedded in SHFileInfo.
    ''' </summary>
    Public Const MAX_PATH As Integer = 260

#Region " User Structs "

    ''' <summary>
    ''' Layout filled by SHGetFileInfo. The fields must stay in this order because it is marshalled
    ''' sequentially. The two ByValTStr strings are fixed inline buffers of 260 and 80 characters,
    ''' so the structure's marshalled size, passed as cbFileInfo, includes them.
    ''' </summary>
    Public Structure SHFileInfo
        ''' <summary>
        ''' Receives an icon handle only when SHGFI_ICON is in the flags.
        ''' </summary>
        Dim hIcon As IntPtr
        Dim iIcon As Integer
        Dim dwAttributes As Integer
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=MAX_PATH)> Public szDisplayName As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=80)> Public szTypeName As String
    End Structure

    ''' <summary>
    ''' Item record for HDM_GETITEM and HDM_SETITEM, passed through the SendMessage overload that
    ''' takes HDITEM ByRef. The mask field holds HDI_* bits that say which of the other fields are
    ''' read or filled. pszText is marshalled as a pointer to an ANSI string.
    ''' </summary>
    Public Structure HDITEM
        Dim mask As Integer
        Dim cxy As Integer
        <MarshalAs(UnmanagedType.LPStr)> Dim pszText As String
        Dim hbm As IntPtr
        Dim cchTextMax As Integer
        Dim fmt As Integer
        Dim lParam As Integer
        ' _WIN32_IE >= 0x0300
        Dim iImage As Integer
        Dim iOrder As Integer
    End Structure

    ''' <summary>
    ''' Point in pixels that GetCursorPos, ClientToScreen and ScreenToClient fill or convert in
    ''' place through ByRef.
    ''' </summary>
    Public Structure POINTAPI
        Dim x As Integer
        Dim y As Integer
    End Structure

    ''' <summary>
    ''' Two 32-bit halves of a locally unique id. LookupPrivilegeValue fills it, and it is then
    ''' copied into TOKEN_PRIVILEGES.TheLuid.
    ''' </summary>
    Public Structure LUID
        Dim UsedPart As Integer
        Dim IgnoredForNowHigh32BitPart As Integer
    End Structure

    ''' <summary>
    ''' Has room for exactly one LUID-and-attributes entry inline, which is the entry
    ''' AdjustTokenPrivileges reads for a count of 1. Attributes takes SE_PRIVILEGE_ENABLED to
    ''' switch the privilege on.
    ''' </summary>
    Public Structure TOKEN_PRIVILEGES
        Dim PrivilegeCount As Integer
        Dim TheLuid As LUID
        Dim Attributes As Integer
    End Structure

    ''' <summary>
    ''' Filled by GlobalMemoryStatusEx, which reads dwLength first and expects it to equal the
    ''' structure's marshalled size. The ULong fields are 64-bit byte counts, e.g. ullTotalPhys /
    ''' 1048576 gives MiB.
    ''' </summary>
    Public Structure MEMORYSTATUSEX

        'Integer variable that stores the size of Memory-status structure. 
        Public dwLength As Integer

        'The memory load value of the system in percent. 
        Public dwMemoryLoad As Integer

        'A value that represents the total physical memory in bytes.
        Public ullTotalPhys As ULong

        'A value that represents the available physical memory in bytes.
        Public ullAvailPhys As ULong

        'An unsigned value that represents the total size of the paging file(swap file) 
        'The maximum size that the system can commit.
        Public ullTotalPageFile As ULong

        'An unsigned value that represents the size of the paging file,
        'less the memory used. 
        Public ullAvailPageFile As ULong

        'An unsigned value that represents the total size of the user's 
        'virtual address space.
        Public ullTotalVirtual As ULong

        'An unsigned value that represents the size of the user's virtual 
        'address space currently not in use.
        Public ullAvailVirtual As ULong

        'Reserved value. This value should be ZERO(0).
        Public ullAvailExtendedVirtual As ULong

    End Structure

#End Region

#Region " Other DLL functions "

    ''' <summary>
    ''' Blocks the calling thread for the given milliseconds. On the UI thread the windows neither
    ''' repaint nor respond meanwhile.
    ''' </summary>
    Public Declare Sub Sleep Lib "kernel32" _
             (ByVal dwMilliseconds As Integer)

    ''' <summary>
    ''' ANSI call. The caller passes a preallocated buffer string and its length in nSize. The
    ''' return value is the number of characters written, so the path is Left(buffer, result).
    ''' </summary>
    Public Declare Function GetWindowsDirectory Lib "kernel32" _
        Alias "GetWindowsDirectoryA" (ByVal lpBuffer As String, _
        ByVal nSize As Integer) As Integer

    ''' <summary>
    ''' Converts lpPoint from hwnd's client coordinates to screen coordinates in place.
    ''' ScreenToClient below does the reverse.
    ''' </summary>
    Public Declare Function ClientToScreen Lib "user32" ( _
        ByVal hwnd As Integer, _
        ByRef lpPoint As POINTAPI) As Integer

    ''' <summary>
    ''' xPoint and yPoint are in hwnd's client coordinates. The result is the child window there, or
    ''' hwnd itself when no child covers the point.
    ''' </summary>
    Public Declare Function ChildWindowFromPoint Lib "user32" ( _
        ByVal hwnd As Integer, _
        ByVal xPoint As Integer, _
        ByVal yPoint As Integer) As Integer

    Public Declare Function ScreenToClient Lib "user32" ( _
        ByVal hwnd As Integer, _
        ByRef lpPoint As POINTAPI) As Integer

    ''' <summary>
    ''' Takes screen coordinates. WindowFromPointXY below binds the same entry point under a second
    ''' name with an identical signature.
    ''' </summary>
    Public Declare Function WindowFromPoint Lib "user32" ( _
        ByVal xPoint As Integer, _
        ByVal yPoint As Integer) As Integer

    Public Declare Function WindowFromPointXY Lib "user32" Alias "WindowFromPoint" ( _
        ByVal xPoint As Integer, _
        ByVal yPoint As Integer) As Integer

    ''' <summary>
    ''' Both SendMessageByNum and SendMessageByString call SendMessageA. They differ only in whether
    ''' lParam is passed as a number or as an ANSI string pointer, e.g. the buffer for WM_GETTEXT or
    ''' LB_GETTEXT.
    ''' </summary>
    Public Declare Function SendMessageByNum Lib "user32" Alias "SendMessageA" ( _
        ByVal hwnd As Integer, _
        ByVal wMsg As Integer, _
        ByVal wParam As Integer, _
        ByVal lParam As Integer) As Integer

    Public Declare Function SendMessageByString Lib "user32" Alias "SendMessageA" ( _
        ByVal hwnd As Integer, _
        ByVal wMsg As Integer, _
        ByVal wParam As Integer, _
        ByVal lParam As String) As Integer

#End Region

#Region "Declares and constants"

    ''' <summary>
    ''' Sent as WM_SYSCOMMAND with wParam SC_MONITORPOWER and lParam one of the MONITOR_* values: 2
    ''' turns the display off, 1 sets low power and -1 turns it on.
    ''' </summary>
    Public Const WM_SYSCOMMAND As Integer = &H112
    Public Const MONITOR_OFF As Integer = 2
    Public Const MONITOR_LOWPOWER As Integer = 1
    Public Const MONITOR_ON As Integer = -1
    Public Const SC_MONITORPOWER As Integer = &HF170

    ''' <summary>
    ''' uiAction codes for SystemParametersInfo. pvParam receives nonzero when the matching
    ''' power-saving feature is active.
    ''' </summary>
    Public Const SPI_GETLOWPOWERACTIVE As Short = 83 '    /* 95, NT 5.0 */
    Public Const SPI_GETPOWEROFFACTIVE As Short = 84 '    /* 95, NT 5.0 */

    ''' <summary>
    ''' Progress bar messages whose lParam is a COLORREF laid out as &amp;H00BBGGRR, e.g. pure red
    ''' is &amp;HFF.
    ''' </summary>
    Public Const PBM_SETBARCOLOR As Integer = &H409
    Public Const PBM_SETBKCOLOR As Integer = &H2001

    ''' <summary>
    ''' nIndex values for GetWindowLong. The negative offsets select the window's style, extended
    ''' style, id and instance handle.
    ''' </summary>
    Public Const GWL_STYLE As Long = (-16)
    Public Const GWL_EXSTYLE As Long = (-20)
    Public Const GWL_ID As Short = (-12)
    Public Const GWL_HINSTANCE As Short = (-6)

    ''' <summary>
    ''' nCmdShow values for ShowWindow.
    ''' </summary>
    Public Const SW_MAXIMIZE As Long = 3
    Public Const SW_MINIMIZE As Long = 6
    Public Const SW_RESTORE As Long = 9
    Public Const SW_SHOW As Long = 5

    ''' <summary>
    ''' The GETCOUNT messages return the item count. The GETTEXT messages take the item index in
    ''' wParam and a buffer in lParam, which matches SendMessageByString.
    ''' </summary>
    Public Const CB_GETCOUNT As Long = &H146&
    Public Const CB_GETLBTEXT As Long = &H148&
    Public Const LB_GETCOUNT As Long = &H18B&
    Public Const LB_GETTEXT As Long = &H189&


    ''' <summary>
    ''' WM_GETTEXTLENGTH returns the length without the terminating null, so the WM_GETTEXT buffer
    ''' needs one more character, e.g. length 5 needs a 6-character buffer.
    ''' </summary>
    Public Const WM_GETTEXTLENGTH As Long = &HE&
    Public Const WM_GETTEXT As Long = &HD&

    '==================================================
    'BEGIN Windows Styles - ??Public const so any object can see??
    '==================================================


    Public Const WS_BORDER As Long = &H800000
    ''' <summary>
    ''' Style bits are tested against a GetWindowLong result with And, e.g. (style And WS_VISIBLE)
    ''' &lt;&gt; 0 means the window is visible.
    ''' </summary>
    Public Const WS_CAPTION As Long = &HC00000    '/* WS_BORDER Or WS_DLGFRAME */
    Public Const WS_CHILD As Long = &H40000000
    Public Const WS_CHILDWINDOW As Long = (WS_CHILD)
    Public Const WS_CLIPCHILDREN As Long = &H2000000
    Public Const WS_CLIPSIBLINGS As Long = &H4000000
    Public Const WS_DISABLED As Long = &H8000000
    Public Const WS_DLGFRAME As Long = &H400000
    Public Const WS_EX_ACCEPTFILES As Long = &H10&
    Public Const WS_EX_DLGMODALFRAME As Long = &H1&
    Public Const WS_EX_NOPARENTNOTIFY As Long = &H4&
    Public Const WS_EX_TOPMOST As Long = &H8&
    Public Const WS_EX_TRANSPARENT As Long = &H20&
    Public Const WS_GROUP As Long = &H20000
    Public Const WS_HSCROLL As Long = &H100000
    Public Const WS_MINIMIZE As Long = &H20000000
    Public Const WS_ICONIC As Long = WS_MINIMIZE
    Public Const WS_MAXIMIZE As Long = &H1000000
    Public Const WS_MAXIMIZEBOX As Long = &H10000
    Public Const WS_MINIMIZEBOX As Long = &H20000
    Public Const WS_OVERLAPPED As Long = &H0&
    Public Const WS_POPUP As Long = &H80000000
    Public Const WS_SYSMENU As Long = &H80000
    Public Const WS_TABSTOP As Long = &H10000
    Public Const WS_THICKFRAME As Long = &H40000
    Public Const WS_VISIBLE As Long = &H10000000
    Public Const WS_VSCROLL As Long = &H200000
    ''' <summary>
    ''' WS_OVERLAPPED is 0 and adds nothing, so this is caption, system menu, sizing frame and both
    ''' boxes combined with Or.
    ''' </summary>
    Public Const WS_OVERLAPPEDWINDOW As Long = _
     (WS_OVERLAPPED Or WS_CAPTION Or WS_SYSMENU Or _
     WS_THICKFRAME Or WS_MINIMIZEBOX Or WS_MAXIMIZEBOX)
    Public Const WS_EX_MDICHILD As Long = &H40&
    Public Const WS_EX_TOOLWINDOW As Long = &H80&
    Public Const WS_EX_WINDOWEDGE As Long = &H100&
    Public Const WS_EX_CLIENTEDGE As Long = &H200&
    Public Const WS_EX_CONTEXTHELP As Long = &H400&
    Public Const WS_EX_RIGHT As Long = &H1000&
    ''' <summary>
    ''' Zero-valued flags such as WS_EX_LEFT, WS_EX_LTRREADING and WS_EX_RIGHTSCROLLBAR are the
    ''' defaults. x And 0 is always 0, so they cannot be tested directly; they hold whenever the
    ''' opposite bit is clear.
    ''' </summary>
    Public Const WS_EX_LEFT As Long = &H0&
    Public Const WS_EX_RTLREADING As Long = &H2000&
    Public Const WS_EX_LTRREADING As Long = &H0&
    Public Const WS_EX_LEFTSCROLLBAR As Long = &H4000&
    Public Const WS_EX_RIGHTSCROLLBAR As Long = &H0&
    Public Const WS_EX_CONTROLPARENT As Long = &H10000
    Public Const WS_EX_STATICEDGE As Long = &H20000
    Public Const WS_EX_APPWINDOW As Long = &H40000

    '==================================================
    'BEGIN ShowWindow Constants - ??Public const so any object can see??
    '==================================================
    Public Const SW_SHOWNA As Long = 8
    ''' <summary>
    ''' Further nCmdShow values for ShowWindow. SW_HIDE hides the window and SW_SHOWNOACTIVATE shows
    ''' it without taking focus.
    ''' </summary>
    Public Const SW_SHOWNOACTIVATE As Long = 4
    Public Const SW_SHOWNORMAL As Long = 1
    Public Const SW_HIDE As Long = 0

    ''' <summary>
    ''' Posted or sent to ask a window to close, the same as pressing its close button.
    ''' </summary>
    Public Const WM_CLOSE As Long = &H10&

    '==================================================
    'BEGIN Buttons Styles - ??Public const so any object can see??
    '==================================================
    Public Const BS_PUSHBUTTON As Long = &H0&
    ''' <summary>
    ''' The values from BS_PUSHBUTTON to BS_OWNERDRAW are exclusive type codes in the low four bits,
    ''' not flags. BS_AUTOCHECKBOX (3) And BS_CHECKBOX (2) is nonzero, so compare (style And
    ''' &amp;HF) for equality instead.
    ''' </summary>
    Public Const BS_DEFPUSHBUTTON As Long = &H1&
    Public Const BS_CHECKBOX As Long = &H2&
    Public Const BS_AUTOCHECKBOX As Long = &H3&
    Public Const BS_RADIOBUTTON As Long = &H4&
    Public Const BS_3STATE As Long = &H5&
    Public Const BS_AUTO3STATE As Long = &H6&
    Public Const BS_GROUPBOX As Long = &H7&
    Public Const BS_USERBUTTON As Long = &H8&
    Public Const BS_AUTORADIOBUTTON As Long = &H9&
    Public Const BS_OWNERDRAW As Long = &HB&
    Public Const BS_LEFTTEXT As Long = &H20&
    Public Const BS_TEXT As Long = &H0&
    Public Const BS_ICON As Long = &H40&
    Public Const BS_BITMAP As Long = &H80&
    Public Const BS_LEFT As Long = &H100&
    Public Const BS_RIGHT As Long = &H200&
    Public Const BS_CENTER As Long = &H300&
    Public Const BS_TOP As Long = &H400&
    Public Const BS_BOTTOM As Long = &H800&
    Public Const BS_VCENTER As Long = &HC00&
    Public Const BS_PUSHLIKE As Long = &H1000&
    Public Const BS_MULTILINE As Long = &H2000&
    Public Const BS_NOTIFY As Long = &H4000&
    Public Const BS_FLAT As Long = &H8000&
    Public Const BS_RIGHTBUTTON As Long = BS_LEFTTEXT

    '==================================================
    'BEGIN Edit Control Styles - ??Public const so any object can see??
    '==================================================
    Public Const ES_CENTER As Long = &H1&
    ''' <summary>
    ''' Edit control styles. ES_NUMBER limits typed input to digits, and ES_PASSWORD masks the
    ''' characters shown.
    ''' </summary>
    Public Const ES_RIGHT As Long = &H2&
    Public Const ES_MULTILINE As Long = &H4&
    Public Const ES_UPPERCASE As Long = &H8&
    Public Const ES_LOWERCASE As Long = &H10&
    Public Const ES_PASSWORD As Long = &H20&
    Public Const ES_AUTOVSCROLL As Long = &H40&
    Public Const ES_AUTOHSCROLL As Long = &H80&
    Public Const ES_NOHIDESEL As Long = &H100&
    Public Const ES_COMBOBOX As Long = &H200&
    Public Const ES_OEMCONVERT As Long = &H400&
    Public Const ES_READONLY As Long = &H800&
    Public Const ES_WANTRETURN As Long = &H1000&
    Public Const ES_NUMBER As Long = &H2000&
    Public Const ES_SAVESEL As Long = &H8000&
    Public Const ES_SUNKEN As Long = &H4000&
    Public Const ES_VERTICAL As Long = &H400000
    Public Const ES_NOIME As Long = &H80000
    Public Const ES_SELFIME As Long = &H40000
    Public Const ES_EX_NOCALLOLEINIT As Long = &H1000000

    '==================================================
    'BEGIN ListBox Control Styles - ??Public const so any object can see??
    '==================================================
    Public Const LBS_NOTIFY As Long = &H1
    ''' <summary>
    ''' ListBox style bits can be combined with Or. LBS_MULTIPLESEL and LBS_EXTENDEDSEL choose the
    ''' multi-selection behaviour.
    ''' </summary>
    Public Const LBS_SORT As Long = &H2
    Public Const LBS_NOREDRAW As Long = &H4
    Public Const LBS_MULTIPLESEL As Long = &H8
    Public Const LBS_OWNERDRAWFIXED As Long = &H10
    Public Const LBS_OWNERDRAWVARIABLE As Long = &H20
    Public Const LBS_HASSTRINGS As Long = &H40
    Public Const LBS_USETABSTOPS As Long = &H80
    Public Const LBS_NOINTEGRALHEIGHT As Long = &H100
    Public Const LBS_MULTICOLUMN As Long = &H200
    Public Const LBS_WANTKEYBOARDINPUT As Long = &H400
    Public Const LBS_EXTENDEDSEL As Long = &H800
    Public Const LBS_DISABLENOSCROLL As Long = &H1000
    Public Const LBS_NODATA As Long = &H2000
    Public Const LBS_NOSEL As Long = &H4000

    '==================================================
    'BEGIN Static Control Styles - ??Public const so any object can see??
    '==================================================
    Public Const SS_CENTER As Long = &H1&
    ''' <summary>
    ''' The low five bits, isolated with SS_TYPEMASK, hold one exclusive type code, e.g. (style And
    ''' SS_TYPEMASK) = SS_BITMAP. Values from &amp;H80 upward are independent flags.
    ''' </summary>
    Public Const SS_RIGHT As Long = &H2&
    Public Const SS_ICON As Long = &H3&
    Public Const SS_BLACKRECT As Long = &H4&
    Public Const SS_GRAYRECT As Long = &H5&
    Public Const SS_WHITERECT As Long = &H6&
    Public Const SS_BLACKFRAME As Long = &H7&
    Public Const SS_GRAYFRAME As Long = &H8&
    Public Const SS_WHITEFRAME As Long = &H9&
    Public Const SS_USERITEM As Long = &HA&
    Public Const SS_SIMPLE As Long = &HB&
    Public Const SS_LEFTNOWORDWRAP As Long = &HC&
    Public Const SS_OWNERDRAW As Long = &HD&
    Public Const SS_BITMAP As Long = &HE&
    Public Const SS_ENHMETAFILE As Long = &HF&
    Public Const SS_ETCHEDHORZ As Long = &H10&
    Public Const SS_ETCHEDVERT As Long = &H11&
    Public Const SS_ETCHEDFRAME As Long = &H12&
    Public Const SS_TYPEMASK As Long = &H1F&
    Public Const SS_NOPREFIX As Long = &H80&
    Public Const SS_NOTIFY As Long = &H100&
    Public Const SS_CENTERIMAGE As Long = &H200&
    Public Const SS_RIGHTJUST As Long = &H400&
    Public Const SS_REALSIZEIMAGE As Long = &H800&
    Public Const SS_SUNKEN As Long = &H1000&
    Public Const SS_ENDELLIPSIS As Long = &H4000&
    Public Const SS_PATHELLIPSIS As Long = &H8000&

    '==================================================
    'BEGIN ComboBox Control Styles - ??Public const so any object can see??
    '==================================================
    Public Const CBS_SIMPLE As Long = &H1
    ''' <summary>
    ''' The low two bits select the combo type. CBS_DROPDOWNLIST (3) equals SIMPLE Or DROPDOWN, so
    ''' test the masked value by equality.
    ''' </summary>
    Public Const CBS_DROPDOWN As Long = &H2
    Public Const CBS_DROPDOWNLIST As Long = &H3
    Public Const CBS_OWNERDRAWFIXED As Long = &H10
    Public Const CBS_OWNERDRAWVARIABLE As Long = &H20
    Public Const CBS_AUTOHSCROLL As Long = &H40
    Public Const CBS_OEMCONVERT As Long = &H80
    Public Const CBS_SORT As Long = &H100
    Public Const CBS_HASSTRINGS As Long = &H200
    Public Const CBS_NOINTEGRALHEIGHT As Long = &H400
    Public Const CBS_DISABLENOSCROLL As Long = &H800
    Public Const CBS_UPPERCASE As Long = &H2000
    Public Const CBS_LOWERCASE As Long = &H4000

    '==================================================
    'BEGIN TreeView Control Styles - ??Public const so any object can see??
    '==================================================
    Public Const TVS_HASBUTTONS As Long = &H1
    ''' <summary>
    ''' TreeView style flags, each a separate bit, e.g. HASBUTTONS Or HASLINES Or LINESATROOT = 7.
    ''' </summary>
    Public Const TVS_HASLINES As Long = &H2
    Public Const TVS_LINESATROOT As Long = &H4
    Public Const TVS_EDITLABELS As Long = &H8
    Public Const TVS_DISABLEDRAGDROP As Long = &H10
    Public Const TVS_SHOWSELALWAYS As Long = &H20
    Public Const TVS_RTLREADING As Long = &H40
    Public Const TVS_NOTOOLTIPS As Long = &H80
    Public Const TVS_CHECKBOXES As Long = &H100
    Public Const TVS_TRACKSELECT As Long = &H200
    Public Const TVS_SINGLEEXPAND As Long = &H400
    Public Const TVS_INFOTIP As Long = &H800
    Public Const TVS_FULLROWSELECT As Long = &H1000
    Public Const TVS_NOSCROLL As Long = &H2000
    Public Const TVS_NONEVENHEIGHT As Long = &H4000
    Public Const TVS_NOHSCROLL As Long = &H8000

    '==================================================
    'BEGIN ListView Control Styles - ??Public const so any object can see??
    '==================================================
    Public Const LVS_ICON As Long = &H0
    ''' <summary>
    ''' LVS_TYPEMASK isolates the view. LVS_ICON is 0, so a masked result of 0 means icon view.
    ''' </summary>
    Public Const LVS_REPORT As Long = &H1
    Public Const LVS_SMALLICON As Long = &H2
    Public Const LVS_LIST As Long = &H3
    Public Const LVS_TYPEMASK As Long = &H3
    Public Const LVS_SINGLESEL As Long = &H4
    Public Const LVS_SHOWSELALWAYS As Long = &H8
    Public Const LVS_SORTASCENDING As Long = &H10
    Public Const LVS_SORTDESCENDING As Long = &H20
    Public Const LVS_SHAREIMAGELISTS As Long = &H40
    Public Const LVS_NOLABELWRAP As Long = &H80
    Public Const LVS_AUTOARRANGE As Long = &H100
    Public Const LVS_EDITLABELS As Long = &H200
    Public Const LVS_OWNERDATA As Long = &H1000
    Public Const LVS_NOSCROLL As Long = &H2000

    '==================================================
    'BEGIN StatusBar Control Styles - ??Public const so any object can see??
    '==================================================
    Public Const SBARS_SIZEGRIP As Long = &H100
    ''' <summary>
    ''' Status bar style bits for the size grip and tooltips.
    ''' </summary>
    Public Const SBARS_TOOLTIPS As Long = &H800

    '==================================================
    'BEGIN Toolbar Control Styles
    '==================================================
    Public Const TBSTYLE_BUTTON As Long = &H0
    ''' <summary>
    ''' The values up to &amp;H20 are button styles for individual toolbar buttons. The group from
    ''' &amp;H100 onward are styles of the toolbar window itself.
    ''' </summary>
    Public Const TBSTYLE_SEP As Long = &H1
    Public Const TBSTYLE_CHECK As Long = &H2
    Public Const TBSTYLE_GROUP As Long = &H4
    Public Const TBSTYLE_DROPDOWN As Long = &H8
    Public Const TBSTYLE_AUTOSIZE As Long = &H10
    Public Const TBSTYLE_NOPREFIX As Long = &H20

    Public Const TBSTYLE_TOOLTIPS As Long = &H100
    Public Const TBSTYLE_WRAPABLE As Long = &H200
    Public Const TBSTYLE_ALTDRAG As Long = &H400
    Public Const TBSTYLE_FLAT As Long = &H800
    Public Const TBSTYLE_LIST As Long = &H1000
    Public Const TBSTYLE_CUSTOMERASE As Long = &H2000
    Public Const TBSTYLE_REGISTERDROP As Long = &H4000
    Public Const TBSTYLE_TRANSPARENT As Long = &H8000

    '==================================================
    'BEGIN Header Control Constants
    '==================================================
    Public Const HDI_WIDTH As Integer = &H1
    ''' <summary>
    ''' Bits for HDITEM.mask. HDI_HEIGHT and HDI_WIDTH share a value because both select the cxy
    ''' field.
    ''' </summary>
    Public Const HDI_HEIGHT As Integer = &H1
    Public Const HDI_TEXT As Integer = &H2
    Public Const HDI_FORMAT As Integer = &H4
    Public Const HDI_LPARAM As Integer = &H8
    Public Const HDI_BITMAP As Integer = &H10
    Public Const HDI_IMAGE As Integer = &H20
    Public Const HDI_DI_SETITEM As Integer = &H40
    Public Const HDI_ORDER As Integer = &H80
    Public Const HDI_FILTER As Integer = &H100

    ''' <summary>
    ''' Values for HDITEM.fmt. HDF_JUSTIFYMASK isolates the alignment in the low two bits, and
    ''' HDF_SORTUP or HDF_SORTDOWN draw a sort arrow.
    ''' </summary>
    Public Const HDF_LEFT As Integer = &H0
    Public Const HDF_RIGHT As Integer = &H1
    Public Const HDF_CENTER As Integer = &H2
    Public Const HDF_JUSTIFYMASK As Integer = &H3
    Public Const HDF_RTLREADING As Integer = &H4
    Public Const HDF_OWNERDRAW As Integer = &H8000
    Public Const HDF_STRING As Integer = &H4000
    Public Const HDF_BITMAP As Integer = &H2000
    Public Const HDF_BITMAP_ON_RIGHT As Integer = &H1000
    Public Const HDF_IMAGE As Integer = &H800
    Public Const HDF_SORTUP As Integer = &H400
    Public Const HDF_SORTDOWN As Integer = &H200

    ''' <summary>
    ''' Message numbers are a base plus an offset, e.g. HDM_FIRST &amp;H1200 + 3 = HDM_GETITEM
    ''' &amp;H1203. LVM_GETHEADER returns a ListView's header control handle.
    ''' </summary>
    Public Const LVM_FIRST As Integer = &H1000
    Public Const LVM_GETHEADER As Integer = &H101F
    Public Const HDM_FIRST As Integer = &H1200
    Public Const HDM_SETIMAGELIST As Integer = &H1208
    Public Const HDM_GETIMAGELIST As Integer = &H1209
    Public Const HDM_GETITEM As Integer = &H1203
    Public Const HDM_SETITEM As Integer = &H1204

    '==================================================
    'BEGIN SHGetFileInfo Constants
    '==================================================
    Public Const SHGFI_ICON As Integer = &H100
    ''' <summary>
    ''' SHGFI_LARGEICON is 0, so SHGFI_ICON alone gives the large icon, and SHGFI_ICON Or
    ''' SHGFI_SMALLICON = &amp;H101 gives the small one.
    ''' </summary>
    Public Const SHGFI_SMALLICON As Integer = &H1
    Public Const SHGFI_LARGEICON As Integer = &H0

    '==================================================
    'BEGIN SHEmptyRecycleBin Constants
    '==================================================
    Public Const SHERB_NOCONFIRMATION As Integer = &H1
    ''' <summary>
    ''' Flags combined with Or for SHEmptyRecycleBin, e.g. 7 suppresses the confirmation, the
    ''' progress window and the sound.
    ''' </summary>
    Public Const SHERB_NOPROGRESSUI As Integer = &H2
    Public Const SHERB_NOSOUND As Integer = &H4

    '==================================================
    'BEGIN ExitWindows Constants
    '==================================================
    Public Const EWX_FORCE As Integer = 4
    ''' <summary>
    ''' An action is combined with EWX_FORCE, e.g. EWX_REBOOT Or EWX_FORCE = 6. Shutdown, reboot and
    ''' power-off need the shutdown privilege enabled on the process token first.
    ''' </summary>
    Public Const EWX_LOGOFF As Integer = 0
    Public Const EWX_POWEROFF As Integer = 8
    Public Const EWX_REBOOT As Integer = 2
    Public Const EWX_SHUTDOWN As Integer = 1

    '==================================================
    'BEGIN OpenProcessToken Constants
    '==================================================
    Public Const TOKEN_ADJUST_PRIVILEGES As Integer = &H20
    ''' <summary>
    ''' Combined as &amp;H28 for OpenProcessToken, so the token can be both read and changed by
    ''' AdjustTokenPrivileges.
    ''' </summary>
    Public Const TOKEN_QUERY As Integer = &H8

    '==================================================
    'BEGIN AdjusttokenPrivileges Constants
    '==================================================
    Public Const SE_PRIVILEGE_ENABLED As Integer = &H2


#End Region

#Region " Declares "

    ''' <summary>
    ''' Process and thread ids of the caller, for comparison with the ids GetWindowThreadProcessId
    ''' returns.
    ''' </summary>
    Public Declare Function GetCurrentProcessId Lib "kernel32" () As Integer

    Public Declare Function GetCurrentThreadId Lib "kernel32" () As Integer

    ''' <summary>
    ''' Handle of the window the user is working in, returned as an Integer.
    ''' </summary>
    Public Declare Function GetForegroundWindow Lib "user32" () As Integer

    Private Declare Function GetActiveWindow Lib "User32" () As Integer

    ''' <summary>
    ''' Returns the window's thread id and writes its process id into lpdwProcessId. Comparing that
    ''' with GetCurrentProcessId shows whether the window belongs to this program.
    ''' </summary>
    Public Declare Function GetWindowThreadProcessId Lib "user32" (ByVal hWnd As Integer, _
        ByRef lpdwProcessId As Integer) As Integer

    ''' <summary>
    ''' Queues the message and returns without waiting, unlike SendMessage, which waits for the
    ''' target window to handle it.
    ''' </summary>
    Public Declare Function PostMessage Lib "user32" Alias _
    "PostMessageA" (ByVal hwnd As IntPtr, ByVal wMsg As Integer, _
    ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    ''' <summary>
    ''' One of several SendMessage overloads on SendMessageA. The one chosen depends on argument
    ''' types: an HDITEM variable picks the ByRef HDITEM overload below.
    ''' </summary>
    Public Declare Auto Function SendMessage Lib "user32" _
            Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal wMsg As Integer, _
                ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    ''' <summary>
    ''' Queries or sets a system setting. For a query, pvParam receives the value and WinIni is 0.
    ''' </summary>
    Public Declare Auto Function SystemParametersInfo Lib "User32.dll" _
            Alias "SystemParametersInfo" (ByVal uiAction As Short, ByVal uiParam As Short, _
            ByRef pvParam As Integer, ByVal WinIni As Short) As Boolean

    ''' <summary>
    ''' Short MIDI messages pack status, data1 and data2 into the low three bytes, e.g. note-on
    ''' channel 0 (&amp;H90), note 60, velocity 100 gives &amp;H643C90. The handle comes from
    ''' midiOutOpen, and midiOutClose releases it.
    ''' </summary>
    Public Declare Function midiOutShortMsg Lib "winmm.dll" (ByVal hMidiOut As Integer, _
                ByVal dwMsg As Integer) As Integer

    Public Declare Function midiOutClose Lib "winmm.dll" (ByVal hMidiOut As Integer) _
                As Integer

    Public Declare Function midiOutOpen Lib "winmm.dll" (ByRef lphMidiOut As Integer, _
                ByVal uDeviceID As Integer, ByVal dwCallback As Integer, _
                ByVal dwInstance As Integer, ByVal dwFlags As Integer) _
                As Integer

    ''' <summary>
    ''' Privilege order: GetCurrentProcess, then OpenProcessToken, LookupPrivilegeValue,
    ''' AdjustTokenPrivileges, and only then ExitWindowsEx.
    ''' </summary>
    Public Declare Function GetCurrentProcess Lib "kernel32" () As Integer

    ''' <summary>
    ''' DesiredAccess takes TOKEN_* flags. The token handle is written through TokenHandle.
    ''' </summary>
    Public Declare Function OpenProcessToken Lib "advapi32" (ByVal ProcessHandle As Integer, _
            ByVal DesiredAccess As Integer, _
            ByRef TokenHandle As Integer) As Integer

    ''' <summary>
    ''' lpSystemName Nothing looks the privilege name up on the local computer. The result is
    ''' written into lpLuid.
    ''' </summary>
    Public Declare Function LookupPrivilegeValue Lib "advapi32" _
            Alias "LookupPrivilegeValueA" (ByVal lpSystemName As String, _
            ByVal lpName As String, _
            ByRef lpLuid As LUID) As Integer

    ''' <summary>
    ''' SetLastError is on, so Marshal.GetLastWin32Error can be read after the call. A nonzero
    ''' return can still mean the privilege was not granted, which that error code reports.
    ''' DisableAllPrivileges 0 makes NewState apply.
    ''' </summary>
    <DllImport("advapi32", EntryPoint:="AdjustTokenPrivileges", _
        CharSet:=CharSet.Ansi, ExactSpelling:=True, _
        SetLastError:=True)> _
            Public Function AdjustTokenPrivileges(ByVal TokenHandle As Integer, _
        ByVal DisableAllPrivileges As Integer, _
            ByRef NewState As TOKEN_PRIVILEGES, _
                ByVal BufferLength As Integer, _
                    ByRef PreviousState As TOKEN_PRIVILEGES, _
                        ByRef ReturnLength As Integer) As Integer
    End Function

    ''' <summary>
    ''' Starts the logoff or shutdown and returns at once. The system finishes it asynchronously.
    ''' </summary>
    Public Declare Function ExitWindowsEx Lib "user32.dll" (ByVal uFlags As Integer, _
          ByVal dwReserved As Integer) As Integer

    ''' <summary>
    ''' fEnable 0 disables the window so it ignores mouse and keyboard input; nonzero re-enables it.
    ''' </summary>
    Public Declare Function EnableWindow Lib "user32" (ByVal hWnd As Integer, _
            ByVal fEnable As Integer) As Integer

    Public Declare Function SendMessage Lib "user32" _
      Alias "SendMessageA" (ByVal hWnd As IntPtr, _
            ByVal wMsg As Integer, ByVal wParam As IntPtr, _
            ByRef lParam As HDITEM) As Integer


    ''' <summary>
    ''' Variant whose arguments and result are IntPtr, for messages that return handles, such as
    ''' LVM_GETHEADER or HDM_GETIMAGELIST.
    ''' </summary>
    Public Declare Function SendMessageLong Lib "user32" Alias "SendMessageA" _
            (ByVal hwnd As IntPtr, ByVal wMsg As Integer, _
                    ByVal wParam As IntPtr, _
                    ByVal lParam As IntPtr) As IntPtr

    Public Declare Function ShowWindow Lib "user32" _
        (ByVal hwnd As Integer, ByVal nCmdShow As Integer) As Integer

    ''' <summary>
    ''' Routes all mouse input to hwnd, even outside it, until ReleaseCapture is called.
    ''' </summary>
    Public Declare Function SetCapture Lib "user32" _
        (ByVal hwnd As Integer) As Integer

    Public Declare Function ReleaseCapture Lib "user32" () As Integer

    ''' <summary>
    ''' Writes up to nMaxCount characters of the class name into the preallocated buffer and returns
    ''' the count written.
    ''' </summary>
    Public Declare Function GetClassName Lib "user32" _
        Alias "GetClassNameA" ( _
        ByVal hwnd As Integer, _
        ByVal lpClassName As String, _
        ByVal nMaxCount As Integer) As Integer

    Public Declare Function GetParent Lib "user32" ( _
        ByVal hwnd As Integer) As Integer
    ''' <summary>
    ''' SetWindowText sets a caption. GetWindowText fills a buffer of cch characters and returns the
    ''' length without the null, e.g. Left(Space(256), result).
    ''' </summary>
    Public Declare Function SetWindowText Lib "user32" _
        Alias "SetWindowTextA" ( _
        ByVal hwnd As Integer, _
        ByVal lpString As String) As Integer

    Public Declare Function GetWindowText Lib "user32" _
        Alias "GetWindowTextA" ( _
        ByVal hwnd As Integer, _
        ByVal lpString As String, _
        ByVal cch As Integer) As Integer

    ''' <summary>
    ''' pszRootPath Nothing empties the bins of all drives. The return is an HRESULT, with 0 meaning
    ''' success.
    ''' </summary>
    Public Declare Function SHEmptyRecycleBin Lib "shell32.dll" _
        Alias "SHEmptyRecycleBinA" (ByVal hwnd As Integer, ByVal pszRootPath As String, _
        ByVal dwFlags As Integer) As Integer

    ''' <summary>
    ''' Refreshes the recycle bin icon so it reflects the new state after emptying.
    ''' </summary>
    Public Declare Function SHUpdateRecycleBinIcon Lib "shell32.dll" () As Integer

    ''' <summary>
    ''' Writes the cursor position in screen coordinates.
    ''' </summary>
    Public Declare Function GetCursorPos Lib "user32" _
        (ByRef lpPoint As POINTAPI) As Integer

    ''' <summary>
    ''' Each Id must be unique for hwnd; GlobalAddAtom can supply one. Presses of the key arrive at
    ''' hwnd as WM_HOTKEY. UnregisterHotkey with the same Id, then GlobalDeleteAtom, undo the
    ''' registration.
    ''' </summary>
    <DllImport("user32", EntryPoint:="RegisterHotKey", ExactSpelling:=True, _
        SetLastError:=True, CallingConvention:=CallingConvention.StdCall)> _
        Public Function RegisterHotkey(ByVal hwnd As IntPtr, ByVal Id As Integer, _
            <MarshalAs(UnmanagedType.U4)> ByVal fsModifiers As Integer, _
            <MarshalAs(UnmanagedType.U4)> ByVal vkey As Integer) As Boolean
    End Function

    <DllImport("user32", EntryPoint:="UnregisterHotKey", ExactSpelling:=True, _
        SetLastError:=True, CallingConvention:=CallingConvention.StdCall)> _
        Public Function UnregisterHotkey(ByVal hwnd As Integer, ByVal Id As Integer) As Boolean
    End Function

    ''' <summary>
    ''' Returns a nonzero atom for the string, or 0 on failure, with the cause available through
    ''' SetLastError.
    ''' </summary>
    <DllImport("kernel32", EntryPoint:="GlobalAddAtom", SetLastError:=True)> _
        Public Function GlobalAddAtom(<MarshalAs(UnmanagedType.LPTStr)> ByVal lpString As String) As Integer
    End Function

    <DllImport("kernel32", EntryPoint:="GlobalDeleteAtom", ExactSpelling:=True, _
        SetLastError:=True, CallingConvention:=CallingConvention.StdCall)> _
        Public Function GlobalDeleteAtom(ByVal nAtom As Integer) As Integer
    End Function



    ''' <summary>
    ''' hModule 0 gives the path of the running executable. The return is the number of characters
    ''' written into lpFileName.
    ''' </summary>
    Public Declare Function GetModuleFileName Lib "kernel32" _
        Alias "GetModuleFileNameA" ( _
        ByVal hModule As Integer, _
        ByVal lpFileName As String, _
        ByVal nSize As Integer) As Integer

    ''' <summary>
    ''' With GWL_STYLE or GWL_EXSTYLE this returns the bits that the WS_* constants test.
    ''' </summary>
    Public Declare Function GetWindowLong Lib "user32" _
      Alias "GetWindowLongA" (ByVal hwnd As Integer, _
      ByVal nIndex As Integer) As Integer

    ''' <summary>
    ''' Reads a key from an INI file into lpReturnedString and returns the number of characters
    ''' copied. lpDefault is copied instead when the key is missing.
    ''' </summary>
    Public Declare Function GetPrivateProfileString Lib "kernel32" _
        Alias "GetPrivateProfileStringA" ( _
        ByVal lpApplicationName As String, _
        ByVal lpKeyName As String, _
            ByVal lpDefault As String, _
            ByVal lpReturnedString As String, _
            ByVal nSize As Integer, _
            ByVal lpFileName As String) As Integer

    Public Declare Auto Sub GlobalMemoryStatusEx Lib "kernel32" _
     (ByRef lpBuffer As MEMORYSTATUSEX)

    Public Declare Function SHGetFileInfo Lib "shell32.dll" _
        Alias "SHGetFileInfoA" ( _
        ByVal pszPath As String, _
        ByVal dwFileAttributes As Integer, _
                ByRef psfi As SHFileInfo, _
                ByVal cbFileInfo As Integer, _
                ByVal uFlags As Integer) As Integer

    ''' <summary>
    ''' Path is a drive root, e.g. "C:\". The result is a drive type code.
    ''' </summary>
    Public Declare Auto Function GetDriveType Lib "kernel32" _
        (ByVal Path As String) As Integer

    ''' <summary>
    ''' Available is the free space this user may use, Capacity the total size and Free the total
    ''' free bytes, each as a 64-bit count. False means failure.
    ''' </summary>
    Public Declare Auto Function GetDiskFreeSpaceEx Lib "kernel32" _
    (ByVal Path As String, _
    ByRef Available As Long, _
    ByRef Capacity As Long, _
    ByRef Free As Long) As Boolean


#End Region

#Region "Error Message Handler"


    ''' <summary>
    ''' One error form created with the module and reused for every call, so its counter accumulates
    ''' across errors.
    ''' </summary>
    Private MyfrmErrorMessage As New frmErrorMessage

    ''' <summary>
    ''' Called with any caught exception. It fills the shared error form and raises its count by
    ''' one.
    ''' </summary>
    Public Sub HandleException(ByVal ex As Exception)
        'This method handles all of the unexpected exceptions and shows them to the user
        Dim UserErrorMessage As String = ex.Message
        Dim UserTargetSite As String = ex.TargetSite.ToString
        ' Joins the exception text onto one line, e.g. "A" CRLF "B" becomes "A - B".
        Dim ApplicationFlowErrorMessage As String = ex.ToString.Replace(vbCrLf, " - ")

        ' Shows the full text, including the stack trace. It replaces the previous text, so only
        ' the latest error is visible.
        MyfrmErrorMessage.lblLastErrorMessage.Text = ex.ToString
        ' Show is modeless and returns immediately, so the caller's code keeps running after
        ' reporting.
        MyfrmErrorMessage.Show()

        ' Parses the label's current text, adds one and writes it back, e.g. "2" becomes "3". The
        ' label must hold numeric text or CInt throws.
        MyfrmErrorMessage.lblNumberOfErrors.Text = CStr(CInt(MyfrmErrorMessage.lblNumberOfErrors.Text) + 1)
    End Sub

#End Region

End Module
