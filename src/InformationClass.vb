' Reports hardware, operating system and memory details as display strings through read-only
' properties. The computer and baseboard properties run a fresh WMI query every time they are
' read. They walk all returned instances while pumping the Windows Forms message loop, and turn a
' failure into an empty string or "N/A". The uptime property splits the system tick count into
' days, hours, minutes and seconds. The memory properties pass byte counts from My.Computer.Info
' through the shared FormatBytes helper. No property reads another or depends on call order, so
' each can be read on its own.
Imports System.Management

Public Class InformationClass

    Private info As ManagementObject
    Private mdteTemp As New DateTime
    Private Const mstrRevision As String = "Revision"
    Private Const mdteDefault As Date = #1/1/2006#

#Region "COMPUTER SYSTEM"

    ''' <summary>
    ''' Reads Manufacturer from every Win32_ComputerSystem instance, and the last non-null value
    ''' wins. With no instances, or on any exception, the result stays empty.
    ''' </summary>
    Public ReadOnly Property Comptuer_ComputerManufacturer() As String
        Get
            Dim strComputerManufacturer As String

            strComputerManufacturer = ""
            Try
                Dim myQuery As New SelectQuery("Win32_ComputerSystem")
                Dim objSearcher As New ManagementObjectSearcher(myQuery)
                For Each info As ManagementBaseObject In objSearcher.Get
                    ' Lets the calling form repaint and handle input while WMI enumerates, which
                    ' also means other event handlers of the form can run in the middle of this
                    ' read.
                    Application.DoEvents()
                    If Not info("Manufacturer") Is Nothing Then
                        strComputerManufacturer = info("Manufacturer").ToString
                    End If
                Next
            Catch
                strComputerManufacturer = ""
            End Try
            Return strComputerManufacturer
        End Get
    End Property

    ''' <summary>
    ''' Same pattern as the manufacturer property, reading Model instead: last non-null value wins,
    ''' empty on no instances or failure.
    ''' </summary>
    Public ReadOnly Property Computer_ComputerModel() As String
        Get
            Dim strComputerModel As String

            strComputerModel = ""
            Try
                Dim myQuery As New SelectQuery("Win32_ComputerSystem")
                Dim objSearcher As New ManagementObjectSearcher(myQuery)
                For Each info As ManagementBaseObject In objSearcher.Get
                    Application.DoEvents()
                    If Not info("Model") Is Nothing Then
                        strComputerModel = info("Model").ToString
                    End If
                Next
            Catch
                strComputerModel = ""
            End Try
            Return strComputerModel
        End Get
    End Property

    ''' <summary>
    ''' A null Manufacturer gives "N/A" and so does an exception. An empty result set leaves ""
    ''' because the loop body never runs.
    ''' </summary>
    Public ReadOnly Property Computer_MainboardChipsetManufacturer() As String
        Get
            Dim strComputerMBChipsetManufacturer As String

            strComputerMBChipsetManufacturer = ""
            Try
                Dim myQuery As New SelectQuery("Win32_BaseBoard")
                Dim objSearcher As New ManagementObjectSearcher(myQuery)
                For Each info As ManagementBaseObject In objSearcher.Get
                    Application.DoEvents()
                    If Not info("Manufacturer") Is Nothing Then
                        strComputerMBChipsetManufacturer = info("Manufacturer").ToString
                    Else
                        strComputerMBChipsetManufacturer = "N/A"
                    End If
                Next
                ' Reached only when enumeration finishes; an exception jumps to the Catch without
                ' disposing.
                objSearcher.Dispose()
            Catch
                strComputerMBChipsetManufacturer = "N/A"
            End Try
            Return strComputerMBChipsetManufacturer
        End Get
    End Property

    ''' <summary>
    ''' Reads Product from Win32_BaseBoard. A null Product gives "N/A", while an exception or an
    ''' empty result set gives "", so callers can see either marker for a missing model.
    ''' </summary>
    Public ReadOnly Property Computer_MainboardOrChipsetModel() As String
        Get
            Dim strComputerMBChipsetModel As String

            strComputerMBChipsetModel = ""
            Try
                Dim myQuery As New SelectQuery("Win32_BaseBoard")
                Dim objSearcher As New ManagementObjectSearcher(myQuery)
                For Each info As ManagementBaseObject In objSearcher.Get
                    Application.DoEvents()
                    If Not info("Product") Is Nothing Then
                        strComputerMBChipsetModel = info("Product").ToString
                    Else
                        strComputerMBChipsetModel = "N/A"
                    End If
                Next
                objSearcher.Dispose()
            Catch
                strComputerMBChipsetModel = ""
            End Try
            Return strComputerMBChipsetModel
        End Get
    End Property

    ''' <summary>
    ''' Reads Description from Win32_ComputerSystem with the same last-non-null, empty-on-failure
    ''' rules.
    ''' </summary>
    Public ReadOnly Property Computer_ComputerDescription() As String
        Get
            Dim strComputerDescription As String

            strComputerDescription = ""
            Try
                Dim myQuery As New SelectQuery("Win32_ComputerSystem")
                Dim objSearcher As New ManagementObjectSearcher(myQuery)
                For Each info As ManagementBaseObject In objSearcher.Get
                    Application.DoEvents()
                    If Not info("Description") Is Nothing Then
                        strComputerDescription = info("Description").ToString
                    End If
                Next
            Catch
                strComputerDescription = ""
            End Try
            Return strComputerDescription
        End Get
    End Property

    ''' <summary>
    ''' Reads SystemType from Win32_ComputerSystem; the last non-null value wins, and it is empty on
    ''' no instances or failure.
    ''' </summary>
    Public ReadOnly Property Computer_ComputerSystemType() As String
        Get
            Dim strComputerSystemType As String

            strComputerSystemType = ""
            Try
                Dim myQuery As New SelectQuery("Win32_ComputerSystem")
                Dim objSearcher As New ManagementObjectSearcher(myQuery)
                For Each info As ManagementBaseObject In objSearcher.Get
                    Application.DoEvents()
                    If Not info("SystemType") Is Nothing Then
                        strComputerSystemType = info("SystemType").ToString
                    End If
                Next
            Catch
                strComputerSystemType = ""
            End Try
            Return strComputerSystemType
        End Get
    End Property
#End Region

#Region "Operating System"

    ''' <summary>
    ''' Takes BootupState from Win32_ComputerSystem, the same class the computer properties query,
    ''' with the same last-non-null, empty-on-failure rules.
    ''' </summary>
    Public ReadOnly Property OperatingSystem_OperatingSystemBootupState() As String
        Get
            Dim strOperatingSystemBootupState As String

            strOperatingSystemBootupState = ""
            Try
                Dim myQuery As New SelectQuery("Win32_ComputerSystem")
                Dim objSearcher As New ManagementObjectSearcher(myQuery)
                For Each info As ManagementBaseObject In objSearcher.Get
                    Application.DoEvents()
                    If Not info("BootupState") Is Nothing Then
                        strOperatingSystemBootupState = info("BootupState").ToString
                    End If
                Next
            Catch
                strOperatingSystemBootupState = ""
            End Try
            Return strOperatingSystemBootupState
        End Get
    End Property

    ''' <summary>
    ''' Peels days, hours, minutes and seconds off the millisecond count in turn, each from the
    ''' previous remainder. Leftover milliseconds are dropped, not rounded, so 1999 ms counts as one
    ''' second.
    ''' </summary>
    Public ReadOnly Property OSUpTime() As String
        Get
            Dim rDays, rHours, rMins, rSecs, intRemainder As Integer, intTickCount As Long
            Dim strDays As String = "", strHours As String = "", strMins As String = "", strSecs As String = ""

            Try
                Application.DoEvents()
                ' Milliseconds since system start. TickCount is a 32-bit Integer that turns
                ' negative after about 24.9 days, so it is read as unsigned (up to 49.7 days).
                intTickCount = Environment.TickCount And &HFFFFFFFFL
                ' Each Do loop runs exactly once, because after Mod the remainder is always below
                ' the divisor and the Until test holds on the first pass. The Long remainder is
                ' under 86400000, so it fits the Integer intRemainder.
                Do
                    ' 86400000 ms is one day. The later steps take hours
                    ' (3600000), minutes (60000) and seconds (1000) from the remainder.
                    rDays = Int(intTickCount / 86400000)
                    intRemainder = intTickCount Mod 86400000
                Loop Until intRemainder <= 86400000

                Do
                    ' Int divides as Double and then truncates. The counts here are never
                    ' negative, so this matches integer division.
                    rHours = Int(intRemainder / 3600000)
                    intRemainder = intRemainder Mod 3600000
                Loop Until intRemainder <= 3600000

                Do
                    rMins = Int(intRemainder / 60000)
                    intRemainder = intRemainder Mod 60000
                Loop Until intRemainder <= 60000

                Do
                    rSecs = Int(intRemainder / 1000)
                    intRemainder = intRemainder Mod 1000
                Loop Until intRemainder <= 1000

                ' Example: 90061000 ms gives " 1:01:01:01" and 5000 ms gives "00:05". The first
                ' field is dropped when zero and space-padded to two places. Three or more digits
                ' match no branch and leave that field empty.
                'days
                If rDays = 0 Then
                    strDays = ""
                ElseIf Trim(rDays).Length = 1 Then
                    strDays = " " & Trim(rDays) & ":"
                ElseIf Trim(rDays).Length = 2 Then
                    strDays = Trim(rDays) & ":"
                End If
                'hours
                If rHours = 0 And rDays = 0 Then
                    strHours = ""
                ElseIf Trim(rHours).Length = 1 Then
                    strHours = "0" & Trim(rHours) & ":"
                ElseIf Trim(rHours).Length = 2 Then
                    strHours = Trim(rHours) & ":"
                End If
                'mins
                If rMins = 0 Then
                    strMins = "00:"
                ElseIf Trim(rMins).Length = 1 Then
                    strMins = "0" & Trim(rMins) & ":"
                ElseIf Trim(rMins).Length = 2 Then
                    strMins = Trim(rMins) & ":"
                End If
                If rSecs = 0 Then
                    strSecs = "00"
                ElseIf Trim(rSecs).Length = 1 Then
                    strSecs = "0" & Trim(rSecs)
                ElseIf Trim(rSecs).Length = 2 Then
                    strSecs = Trim(rSecs)
                End If

                ' Concatenation order fixes the layout. Each non-empty field before seconds
                ' already carries its trailing colon.
                Return strDays & strHours & strMins & strSecs

            Catch ex As Exception
                Return ""
            End Try

        End Get
    End Property
#End Region

#Region "Memory"

    ''' <summary>
    ''' My.Computer.Info supplies the count in bytes, and FormatBytes picks the unit. An exception
    ''' while reading it returns an empty string.
    ''' </summary>
    Public ReadOnly Property Memory_TotalPhysicalMemory() As String
        Get
            Dim dblValue As Double

            Try
                dblValue = My.Computer.Info.TotalPhysicalMemory
                Return FormatBytes(dblValue)
            Catch
                Return ""
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Same as the total property, but for physical memory currently free.
    ''' </summary>
    Public ReadOnly Property Memory_AvailablePhysicalMemory() As String
        Get
            Dim dblValue As Double

            Try
                dblValue = My.Computer.Info.AvailablePhysicalMemory
                Return FormatBytes(dblValue)
            Catch
                Return ""
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Same formatting path for the total virtual memory figure.
    ''' </summary>
    Public ReadOnly Property Memory_TotalVirtualMemory() As String
        Get
            Dim dblValue As Double

            Try
                dblValue = My.Computer.Info.TotalVirtualMemory
                Return FormatBytes(dblValue)
            Catch
                Return ""
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Same formatting path for the available virtual memory figure.
    ''' </summary>
    Public ReadOnly Property Memory_AvailableVirtualMemory() As String
        Get
            Dim dblValue As Double

            Try
                dblValue = My.Computer.Info.AvailableVirtualMemory
                Return FormatBytes(dblValue)
            Catch
                Return ""
            End Try
        End Get
    End Property

#End Region

#Region "Misc"

    ''' <summary>
    ''' Picks the largest 1024-based unit the value reaches. GB keeps two decimals and the smaller
    ''' units none, so 8589934592 gives "8.00 GB" and 536870912 gives "512 MB". Digit grouping and
    ''' separators follow the current regional settings through TriState.UseDefault.
    ''' </summary>
    Private Shared Function FormatBytes(ByVal bytes As Double) As String

        Try
            Dim value As Double
            Select Case bytes
                Case Is >= 1073741824
                    value = bytes / 1073741824
                    Return FormatNumber(value, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault) & " GB"
                ' The ranges only cover whole numbers at their edges. A fraction between one upper
                ' bound and the next lower bound, such as 1023.5, matches no Case.
                Case 1048576 To 1073741823
                    value = bytes / 1048576
                    Return FormatNumber(value, 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault) & " MB"
                Case 1024 To 1048575
                    value = bytes / 1024
                    Return FormatNumber(value, 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault) & " KB"
                Case 0 To 1023
                    value = bytes
                    Return FormatNumber(value, 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault) & " bytes"
            End Select
            ' Reached only when no Case matched, such as negative input or a fractional value in a
            ' gap between ranges.
            Return ""
        Catch
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Same scheme as FormatBytes but with 1000-based units and two decimals for every unit above
    ''' Hz. For example 2400000000 gives "2.40 GHz" and 3500000 gives "3.50 MHz". Negative input or
    ''' a fraction between ranges, such as 999.5, matches no Case and returns "".
    ''' </summary>
    Private Shared Function FormatHertz(ByVal hertz As Double) As String

        Try
            Dim value As Double
            Select Case hertz
                Case Is >= 1000000000
                    value = hertz / 1000000000
                    Return FormatNumber(value, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault) & " GHz"
                Case 1000000 To 999999999
                    value = hertz / 1000000
                    Return FormatNumber(value, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault) & " MHz"
                Case 1000 To 999999
                    value = hertz / 1000
                    Return FormatNumber(value, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault) & " KHz"
                Case 0 To 999
                    value = hertz
                    Return FormatNumber(value, 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault) & " Hz"
            End Select
            Return ""
        Catch
            Return ""
        End Try

    End Function

#End Region

End Class
