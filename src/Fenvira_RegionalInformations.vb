''' <summary>
''' Reads locale details for the keyboard layout active in a given thread, using
''' GetKeyboardLayout and GetLocaleInfo.
''' </summary>
Public Class Fenvira_RegionalInformations

    Public Const LOCALE_ICALENDARTYPE As Integer = &H1009                 '// type of calendar *
    Public Const LOCALE_ICURRDIGITS As Integer = &H19                '// # local monetary digits
    Public Const LOCALE_ICURRENCY As Integer = &H1B                  '// positive currency mode
    Public Const LOCALE_IDIGITS As Integer = &H11                    '// # local digits
    Public Const LOCALE_IDIGITSUBSTITUTION As Integer = &H1014
    Public Const LOCALE_IFIRSTDAYOFWEEK As Integer = &H100C            '// first day of week *
    Public Const LOCALE_IFIRSTWEEKOFYEAR As Integer = &H100D           '// first week of year *
    Public Const LOCALE_ILZERO As Integer = &H12                     '// leading zeros for decimal
    Public Const LOCALE_IMEASURE As Integer = &HD                    '// system of measurement
    Public Const LOCALE_INEGCURR As Integer = &H1C                   '// negative currency mode
    Public Const LOCALE_INEGNUMBER As Integer = &H1010
    Public Const LOCALE_IPAPERSIZE As Integer = &H100A
    Public Const LOCALE_ITIME As Integer = &H23                      '// time format specifier *

    Public Const LOCALE_S1159 As Integer = &H28                      '// AM designator *
    Public Const LOCALE_S2359 As Integer = &H29                      '// PM designator *
    Public Const LOCALE_SCURRENCY As Integer = &H14                  '// local monetary symbol
    Public Const LOCALE_SDATE As Integer = &H1D                      '// date separator *
    Public Const LOCALE_SDECIMAL As Integer = &HE                    '// decimal separator
    Public Const LOCALE_SGROUPING As Integer = &H10                  '// digit grouping
    Public Const LOCALE_SLIST As Integer = &HC                       '// list item separator *
    Public Const LOCALE_SLONGDATE As Integer = &H20 '// long date format string *
    Public Const LOCALE_SMONDECIMALSEP As Integer = &H16             '// monetary decimal separator
    Public Const LOCALE_SMONGROUPING As Integer = &H18               '// monetary grouping
    Public Const LOCALE_SMONTHOUSANDSEP As Integer = &H17            '// monetary thousands separator
    Public Const LOCALE_SNATIVEDIGITS As Integer = &H13
    Public Const LOCALE_SNEGATIVESIGN As Integer = &H51              '// negative sign *
    Public Const LOCALE_SPOSITIVESIGN As Integer = &H50              '// positive sign *
    Public Const LOCALE_SSHORTDATE As Integer = &H1F '// short date format string *
    Public Const LOCALE_STHOUSAND As Integer = &HF                   '// thousand separator
    Public Const LOCALE_STIME As Integer = &H1E                      '// time separator *
    Public Const LOCALE_STIMEFORMAT As Integer = &H1003 '// time format string *
    Public Const LOCALE_SYEARMONTH As Integer = &H1006


    Public Const LOCALE_SABBREVDAYNAME1 As Integer = &H31            '// abbreviated day name for Monday *
    Public Const LOCALE_SABBREVDAYNAME2 As Integer = &H32            '// abbreviated day name for Tuesday *
    Public Const LOCALE_SABBREVDAYNAME3 As Integer = &H33            '// abbreviated day name for Wednesday *
    Public Const LOCALE_SABBREVDAYNAME4 As Integer = &H34            '// abbreviated day name for Thursday *
    Public Const LOCALE_SABBREVDAYNAME5 As Integer = &H35            '// abbreviated day name for Friday *
    Public Const LOCALE_SABBREVDAYNAME6 As Integer = &H36            '// abbreviated day name for Saturday *
    Public Const LOCALE_SABBREVDAYNAME7 As Integer = &H37            '// abbreviated day name for Sunday *


    Public Const LOCALE_SABBREVMONTHNAME1 As Integer = &H44          '// abbreviated month name for January *
    Public Const LOCALE_SABBREVMONTHNAME2 As Integer = &H45          '// abbreviated month name for February *
    Public Const LOCALE_SABBREVMONTHNAME3 As Integer = &H46          '// abbreviated month name for March *
    Public Const LOCALE_SABBREVMONTHNAME4 As Integer = &H47          '// abbreviated month name for April *
    Public Const LOCALE_SABBREVMONTHNAME5 As Integer = &H48          '// abbreviated month name for May *
    Public Const LOCALE_SABBREVMONTHNAME6 As Integer = &H49          '// abbreviated month name for June *
    Public Const LOCALE_SABBREVMONTHNAME7 As Integer = &H4A          '// abbreviated month name for July *
    Public Const LOCALE_SABBREVMONTHNAME8 As Integer = &H4B          '// abbreviated month name for August *
    Public Const LOCALE_SABBREVMONTHNAME9 As Integer = &H4C          '// abbreviated month name for September *
    Public Const LOCALE_SABBREVMONTHNAME10 As Integer = &H4D         '// abbreviated month name for October *
    Public Const LOCALE_SABBREVMONTHNAME11 As Integer = &H4E         '// abbreviated month name for November *
    Public Const LOCALE_SABBREVMONTHNAME12 As Integer = &H4F         '// abbreviated month name for December *
    Public Const LOCALE_SABBREVMONTHNAME13 As Integer = &H100F

    '// Calendar specific information.
    '// LOCALE_ILANGUAGE field returns an LCID value and LOCALE_SLONGDATE
    '// returns a long date format string for the default calendar for the
    '// specified locale.
    Public Const LOCALE_ILANGUAGE As Integer = &H1                   '// language id *
    Public Const LOCALE_SLANGUAGE As Integer = &H2                   '// localized name of language
    Public Const LOCALE_SENGLANGUAGE As Integer = &H1001             '// English name of language
    Public Const LOCALE_SABBREVLANGNAME As Integer = &H3             '// abbreviated language name
    Public Const LOCALE_SCOUNTRY As Integer = &H6                    '// localized name of country
    Public Const LOCALE_SENGCOUNTRY As Integer = &H1002              '// English name of country
    Public Const LOCALE_SABBREVCTRYNAME As Integer = &H7             '// abbreviated country name

    Public Const LOCALE_SISO639LANGNAME As Integer = &H59            '// 2 letter iso language name
    Public Const LOCALE_SISO3166CTRYNAME As Integer = &H5A           '// 2 letter iso country name

    ''' <summary>
    ''' Locale ID for the current user's default locale, usable in place of a language ID taken
    ''' from a keyboard layout.
    ''' </summary>
    Public Const LOCALE_USER_DEFAULT As Integer = &H400
    Public Const LOCALE_SNATIVELANGNAME As Integer = &H4             '// native name of language
    Public Const LOCALE_SNATIVECTRYNAME As Integer = &H8             '// native name of country
    Public Const LOCALE_FONTSIGNATURE As Integer = &H58 '// font signature
    Public Const LOCALE_ICENTURY As Integer = &H24                   '//century format specifier (short date)
    Public Const LOCALE_ICOUNTRY As Integer = &H5                    '// country code *
    Public Const LOCALE_IDATE As Integer = &H21                      '// short date format ordering *
    Public Const LOCALE_IDAYLZERO As Integer = &H26                  '// leading zeros in day field (short date)
    Public Const LOCALE_IDEFAULTANSICODEPAGE As Integer = &H1004 '// default ansi code page *
    Public Const LOCALE_IDEFAULTCODEPAGE As Integer = &HB            '// default oem code page
    Public Const LOCALE_IDEFAULTCOUNTRY As Integer = &HA             '// default country code
    Public Const LOCALE_IDEFAULTEBCDICCODEPAGE As Integer = &H1012   '// default EBCDIC code page
    Public Const LOCALE_IDEFAULTLANGUAGE As Integer = &H9            '// default language id
    Public Const LOCALE_IDEFAULTMACCODEPAGE As Integer = &H1011      '// default MAC code page
    Public Const LOCALE_IINTLCURRDIGITS As Integer = &H1A            '// # of digits after decimal in intl currency format*
    Public Const LOCALE_ILDATE As Integer = &H22                     '// long date format ordering *
    Public Const LOCALE_IMONLZERO As Integer = &H27                  '// leading zeros in month field (short date)
    Public Const LOCALE_INEGSEPBYSPACE As Integer = &H57             '// +1 if sep by space from neg currency symbol
    Public Const LOCALE_INEGSIGNPOSN As Integer = &H53               '// negative sign position *
    Public Const LOCALE_INEGSYMPRECEDES As Integer = &H56            '// +1 if currency symbol precedes a neg amount
    Public Const LOCALE_IOPTIONALCALENDAR As Integer = &H100B        '// additional calendar types (entry - # - cal type)
    Public Const LOCALE_IPOSSEPBYSPACE As Integer = &H55             '// +1 if sep by space from pos currency symbol
    Public Const LOCALE_IPOSSIGNPOSN As Integer = &H52               '// positive sign position *
    Public Const LOCALE_IPOSSYMPRECEDES As Integer = &H54            '// +1 if currency symbol precedes a positive amt
    Public Const LOCALE_ITIMEMARKPOSN As Integer = &H1005            '// time marker position *
    Public Const LOCALE_ITLZERO As Integer = &H25                    '// leading zeros in time field *
    ''' <summary>
    ''' These are flag bits to Or into an LCType, not types of their own; &amp;H80000000 is
    ''' negative as an Integer.
    ''' </summary>
    Public Const LOCALE_NOUSEROVERRIDE As Integer = &H80000000
    Public Const LOCALE_RETURN_NUMBER As Integer = &H20000000

    '// Windows API
    Declare Function GetLocaleInfo Lib "kernel32" Alias "GetLocaleInfoA" (ByVal Locale As Integer,
        ByVal LCType As Integer, ByVal lpLCData As String, ByVal cchData As Integer) As Integer

    '// Returns the Numerical ID of the Active Keyboard Language
    '// "ActiveWindow" or "CurrentWindow"
    Declare Function GetKeyboardLayout Lib "user32" (ByVal dwLayout As Integer) As Integer

    '//  Language code (that is, the low word of lResult) can be used to obtain further information.
    '//  Call GetLocalInfo with this language code value and a requested LCType
    '//  (such as LOCALE_SENGLANGUAGE) to obtain the English name value for the layout handle currently active
    '//  in the specified thread (or, if the dwLayout parameterValue given is a thread identifier, the layout value).

    Enum Fenvira_Language
        ''' <summary>
        ''' Set from the ISO 639 name. Any language other than English or Greek, and any failed
        ''' lookup, gives Unknown.
        ''' </summary>
        Greek
        English
        Unknown
    End Enum

    ''' <summary>
    ''' Takes the low 16 bits of a keyboard layout, which hold the language ID. Example: layout
    ''' &amp;H04090409 gives &amp;H0409, 1033.
    ''' </summary>
    Private Function LoWord(ByRef wParam As Integer) As Short
        If wParam And &H8000 Then
            LoWord = &H8000 Or (wParam And &H7FFF)
        Else
            LoWord = wParam And &HFFFF
        End If
    End Function

    ''' <summary>
    ''' Makes two calls. The first, with an empty buffer and length 0, only returns the size
    ''' needed including the terminating null; the second fills a buffer of that many spaces.
    ''' The null is cut off, so "English" comes back as 7 characters from a length of 8. A
    ''' failure in either call returns an empty string.
    ''' </summary>
    Private Function GetUserLocaleInfo(ByVal dwLocaleID As Integer, ByVal dwLCType As Integer) As String
        Dim ReturnLength As Integer
        Dim LocaleData As String = ""
        ReturnLength = GetLocaleInfo(dwLocaleID, dwLCType, LocaleData, Len(LocaleData))
        If ReturnLength > 0 Then
            LocaleData = Space(ReturnLength)
            ReturnLength = GetLocaleInfo(dwLocaleID, dwLCType, LocaleData, Len(LocaleData))
            If ReturnLength > 0 Then
                Return Left(LocaleData, ReturnLength - 1)
            End If
        End If
        Return ""
    End Function

    '// Active Window
    Structure Fenvira_LocalInformation
        Dim KeyboardLanguageCode As String
        Dim LocalizedOrCountryRegion As String
        Dim EnglishCountryOrRegion As String
        Dim EnglishName As String
        Dim CountryOrRegionISO3166 As String
        Dim AbbreiationLanguageISO639 As String
        Dim AbreviationLanguage3Chars As String
        Dim Language As Fenvira_Language
    End Structure

    Function Fenvira_GetLocalInformation_CurrentWindow() As Fenvira_LocalInformation
        ' GetKeyboardLayout takes a thread ID, so this reads the layout of whichever thread
        ' calls the method.
        Return Fenvira_GetLocalInformation_FromWindowID(GetCurrentThreadId())
    End Function

    Function Fenvira_GetLocalInformation_ActiveWindow() As Fenvira_LocalInformation
        Dim ProcessID As Integer
        Dim ThreadID As Integer
        ' GetWindowThreadProcessId returns the ID of the thread that created the window; the
        ' process ID it writes is not used. The foreground window can belong to another
        ' process, whose layout may differ from this one.
        ThreadID = GetWindowThreadProcessId(GetForegroundWindow(), ProcessID)
        Return Fenvira_GetLocalInformation_FromWindowID(ThreadID)

    End Function

    Function Fenvira_GetLocalInformation_FromWindowHandle(ByVal WindowHandle As Integer) As Fenvira_LocalInformation
        Dim ProcessID As Integer
        Dim ThreadID As Integer
        ' The lookup needs the ID of the thread that created the window, not the handle
        ' itself.
        ThreadID = GetWindowThreadProcessId(WindowHandle, ProcessID)
        Return Fenvira_GetLocalInformation_FromWindowID(ThreadID)
    End Function


    Function Fenvira_GetLocalInformation_FromWindowID(ByVal ThreadID As Integer) As Fenvira_LocalInformation
        Dim idCurLayout As Integer
        Dim LocaleID As Integer
        ' Starting from Nothing means every string field stays Nothing when no layout or
        ' language ID is found, and Language is then Unknown.
        Fenvira_GetLocalInformation_FromWindowID = Nothing
        Fenvira_GetLocalInformation_FromWindowID.Language = Fenvira_Language.Unknown
        ' A thread ID of 0 asks for the calling thread's layout.
        idCurLayout = GetKeyboardLayout(ThreadID)
        ' The layout arrives as a signed Integer, so a layout with its top bit set is negative;
        ' only zero means no layout.
        If idCurLayout <> 0 Then
            LocaleID = LoWord(idCurLayout) '// Language Code
            If LocaleID <> 0 Then
                ' This holds the language ID as hex text, such as "0409".
                Fenvira_GetLocalInformation_FromWindowID.KeyboardLanguageCode = GetUserLocaleInfo(LocaleID, LOCALE_ILANGUAGE)
                Fenvira_GetLocalInformation_FromWindowID.LocalizedOrCountryRegion = GetUserLocaleInfo(LocaleID, LOCALE_SCOUNTRY)
                Fenvira_GetLocalInformation_FromWindowID.EnglishCountryOrRegion =
                    GetUserLocaleInfo(LocaleID, LOCALE_SENGCOUNTRY)
                Fenvira_GetLocalInformation_FromWindowID.EnglishName = GetUserLocaleInfo(LocaleID, LOCALE_SENGLANGUAGE)
                Fenvira_GetLocalInformation_FromWindowID.CountryOrRegionISO3166 =
                    GetUserLocaleInfo(LocaleID, LOCALE_SISO3166CTRYNAME)
                Fenvira_GetLocalInformation_FromWindowID.AbbreiationLanguageISO639 =
                    GetUserLocaleInfo(LocaleID, LOCALE_SISO639LANGNAME)
                ' A three-letter name such as "ENU".
                Fenvira_GetLocalInformation_FromWindowID.AbreviationLanguage3Chars = GetUserLocaleInfo(LocaleID, LOCALE_SABBREVLANGNAME)
                ' Compared against the two-letter codes "en" and "el"; an empty result from a
                ' failed lookup falls through to Unknown.
                Select Case Fenvira_GetLocalInformation_FromWindowID.AbbreiationLanguageISO639
                    Case "en"
                        Fenvira_GetLocalInformation_FromWindowID.Language = Fenvira_Language.English
                    Case "el"
                        Fenvira_GetLocalInformation_FromWindowID.Language = Fenvira_Language.Greek
                    Case Else
                        Fenvira_GetLocalInformation_FromWindowID.Language = Fenvira_Language.Unknown
                End Select
            End If
        End If
    End Function

End Class
