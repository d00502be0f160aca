' Wraps small networking and session tasks. It sends a text message to another machine through
' NetMessageBufferSend in netapi32, fetches a web page as a string or saves a download to disk
' with WebClient, and reads the machine, user and domain names of the current session. Each member
' works on its own and shares no state with the others.
Imports System.Security.Principal

Public Class Fenvira_Network

    Public Enum NetSendResult
        MessageSent
        UnknowError
    End Enum

#Region "NetSend functionality"
    Private Declare Unicode Function NetMessageBufferSend Lib "netapi32.dll" (ByVal servername As String, ByVal msgname As String, ByVal fromname As String, ByVal buf() As Byte, ByVal len As UInteger) As Integer

    Private Function SendNetMessage(ByVal message() As Byte, ByVal Machine As Object) As Integer
        Dim servername As String = Nothing
        Dim msgname As String = CStr(Machine)
        Dim fromname As String = Nothing
        ' A Nothing server name makes the local computer send the message. The length is in bytes,
        ' which for the UTF-16 text built by Fenvira_NetSend is twice the character count.
        Return NetMessageBufferSend(servername, msgname, fromname, message, Convert.ToUInt32(message.Length))
    End Function

    Public Function Fenvira_NetSend(ByVal ComputerName As String, ByVal Message As String) As NetSendResult
        Dim Res As Integer
        Res = SendNetMessage(System.Text.Encoding.Unicode.GetBytes(Message), ComputerName)
        ' Any nonzero status from the API is folded into UnknowError, so the specific code is not
        ' passed on.
        If Res = 0 Then
            Return NetSendResult.MessageSent
        Else
            Return NetSendResult.UnknowError
        End If
    End Function
#End Region

#Region "DownloadingFiles"
    Public Function Fenvira_DownloadFile_AndGetHTML(ByVal URL As String) As String
        ' The text is decoded by the charset that the server names, else as UTF-8.
        Dim MyWebClient As New System.Net.WebClient() With {.Encoding = System.Text.Encoding.UTF8}
        Return MyWebClient.DownloadString(URL)
    End Function

    Public Sub Fenvira_DownloadFile_AndSaveItAsFile(ByVal Address As String, ByVal FilenameToSave As String)
        Dim MyWebClient As New System.Net.WebClient()
        MyWebClient.DownloadFile(Address, FilenameToSave)
    End Sub
#End Region

    Public ReadOnly Property Fenvira_ComputerName() As String
        Get
            Return System.Environment.MachineName
        End Get
    End Property

    Public ReadOnly Property Fenvira_UserName() As String
        Get
            Return System.Environment.UserName
        End Get
    End Property

    Public ReadOnly Property Fenvira_GetDomainName() As String
        Get
            '// Single Sign On Name After Successful Mapping of Account To Windows Login
            Dim GetDomainName As String
            GetDomainName = WindowsIdentity.GetCurrent().Name
            Return Left(GetDomainName, InStr(GetDomainName, "\") - 1)
        End Get
    End Property

End Class
