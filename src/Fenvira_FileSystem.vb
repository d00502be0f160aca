Imports System.IO

''' <summary>
''' File system helpers. The synchronization events are raised synchronously on the calling thread
''' and carry no arguments.
''' </summary>
Public Class Fenvira_FileSystem

    ''' <summary>
    ''' This flag hides the progress dialog only and does not suppress the confirmation prompt.
    ''' </summary>
    Private Const SHERB_NOPROGRESSUI As Short = &H2

    Private Declare Ansi Function SHEmptyRecycleBin Lib "shell32.dll" Alias "SHEmptyRecycleBinA" (ByVal hWnd As Integer, ByVal pszRootPath As String, ByVal dwFlags As Integer) As Integer

    '-------------------------------------------------------------------------------------------

    '--EMPTY RECYCLE BIN--

    ''' <summary>
    ''' Empty recycle bin.
    ''' </summary>
    ''' <remarks>
    ''' Empties the recycle bins of all drives.
    ''' </remarks>
    Public Sub Fenvira_EmptyRecycleBin()
        ' The returned result is discarded, so an already empty bin or a failed call goes
        ' unnoticed.
        SHEmptyRecycleBin(0, "", SHERB_NOPROGRESSUI)
    End Sub

    '-------------------------------------------------------------------------------------------

    '--GET FILES IN A SPECIFIED DIRECTORY--

    ''' <summary>
    ''' Gets files in a specified directory.
    ''' </summary>
    ''' <param name="Path">
    ''' Directory path
    ''' </param>
    ''' <returns>
    ''' A collection contains files located in the specified directory.
    ''' </returns>
    Public Function Fenvira_GetFiles(ByVal Path As String) As Collection
        'declaring variables
        Dim my_files As New Collection
        Dim var As String

        'performing loop
        For Each var In System.IO.Directory.GetFiles(Path)
            my_files.Add(var)
        Next

        'returing my_files
        Return my_files
    End Function

    '-------------------------------------------------------------------------------------------

    '--GET DIRECTORIES OF A SPECIFIED DIRECTORY--

    ''' <summary>
    ''' Gets directories in a specified directory.
    ''' </summary>
    ''' <param name="Path">
    ''' Directory path.
    ''' </param>
    ''' <returns>
    ''' A collection contains directories located in the specified directory.
    ''' </returns>
    Public Function Fenvira_GetDirectories(ByVal Path As String) As Collection
        'declaring variables
        Dim my_directories As New Collection
        Dim var As String

        'performing loop
        For Each var In System.IO.Directory.GetDirectories(Path)
            my_directories.Add(var)
        Next

        'returing my_directories
        Return my_directories
    End Function

    '-------------------------------------------------------------------------------------------

    '--GET TEMPORARY FILE--
    ''' <summary>
    ''' Gets file name which can be used for temporary files.
    ''' </summary>
    ''' <returns>
    ''' A file name which can be used as temporary.
    ''' </returns>
    Public Function Fenvira_GetTemporaryFileName() As String
        ' GetTempFileName also creates the zero-byte file on disk, and the caller owns its
        ' deletion.
        Return System.IO.Path.GetTempFileName
    End Function

    '-------------------------------------------------------------------------------------------

    '--DIRECTORY SYNCHRONIZATION--
    ''' <summary>
    ''' Occures when synchronization tasks has been comleted.
    ''' </summary>
    Public Event Fenvira_Synchronization_Completed()


    ''' <summary>
    ''' Occures when current file being synchronized.
    ''' </summary>
    Public Event Fenvira_Synchronization_CurrentFile()


    ''' <summary>
    ''' Occures when a file has been copied.
    ''' </summary>
    Public Event Fenvira_Synchronization_FileCopied()


    ''' <summary>
    ''' Synchronizes the specified directory.
    ''' </summary>
    ''' <param name="SourceDirectory">Source directory.</param>
    ''' <param name="DirectoryToSynchronize">Direcotry to be synchronized</param>
    Public Sub Fenvira_Synchronization_DirectorySynchronize(ByVal SourceDirectory As String, ByVal DirectoryToSynchronize As String)

        '1 create the target directory if missing
        Directory.CreateDirectory(DirectoryToSynchronize)

        '2 copy directorys
        Fenvira_Synchronization_DirSync(SourceDirectory, DirectoryToSynchronize)

        '3 delete directories of des, then the files of its root
        Fenvira_Synchronization_DelDes(SourceDirectory, DirectoryToSynchronize)
        Fenvira_Synchronization_DelFile(SourceDirectory, DirectoryToSynchronize, DirectoryToSynchronize)

        ' This is reached only if both the copy and delete passes finish without an exception.
        RaiseEvent Fenvira_Synchronization_Completed()

    End Sub

    '2 copy directories
    Private Sub Fenvira_Synchronization_DirSync(ByVal SourceDirectory As String, ByVal DirectoryToSynchronize As String)
        'Declaring Variables
        Dim ADirectorys As Array
        Dim ADirectory As String

        Dim AFiles As Array
        Dim AFile As String

        'Work With Directories

        If Directory.Exists(SourceDirectory) Then

            ADirectorys = Directory.GetDirectories(SourceDirectory)

            For Each ADirectory In ADirectorys
                If ADirectory > " " Then
                    ' This strips the source prefix to leave a relative part. With source "C:\A"
                    ' and entry "C:\A\Sub" the result is "\Sub", and target "D:\B" becomes
                    ' "D:\B\Sub". Both roots must therefore agree on having or lacking a trailing
                    ' separator.
                    ADirectory = ADirectory.Remove(0, SourceDirectory.Length)
                    If Not Directory.Exists(DirectoryToSynchronize & ADirectory) Then
                        Directory.CreateDirectory(DirectoryToSynchronize & ADirectory)
                    End If
                    ' Subfolders are handled depth-first before this folder's own files.
                    Fenvira_Synchronization_DirSync((SourceDirectory & ADirectory), (DirectoryToSynchronize & ADirectory))
                End If
            Next

        End If

        '   Work With FIles
        AFiles = Directory.GetFiles(SourceDirectory)
        For Each AFile In AFiles
            If File.Exists(AFile) Then
                If File.Exists(DirectoryToSynchronize & AFile.Remove(0, SourceDirectory.Length)) Then
                    ' Files are compared only by last write time. Any difference, including a
                    ' newer target, overwrites the target.
                    If File.GetLastWriteTime(AFile) <> File.GetLastWriteTime(DirectoryToSynchronize & AFile.Remove(0, SourceDirectory.Length)) Then
                        RaiseEvent Fenvira_Synchronization_CurrentFile()
                        File.Copy(AFile, DirectoryToSynchronize & AFile.Remove(0, SourceDirectory.Length), True)
                        RaiseEvent Fenvira_Synchronization_FileCopied()
                    End If
                Else 'not exists
                    RaiseEvent Fenvira_Synchronization_CurrentFile()
                    ' The target is known to be absent here, so no overwrite flag is needed.
                    File.Copy(AFile, DirectoryToSynchronize & AFile.Remove(0, SourceDirectory.Length))
                    RaiseEvent Fenvira_Synchronization_FileCopied()
                End If
            End If
        Next

    End Sub

    Private Sub Fenvira_Synchronization_DelDes(ByVal SyncSource As String, ByVal DesDir As String)

        Dim ADes As Array
        Dim ADir As String

        'delete extra directories
        If Directory.Exists(DesDir) Then
            ADes = Directory.GetDirectories(DesDir)

            For Each ADir In ADes
                If ADir > " " Then
                    ADir = ADir.Remove(0, DesDir.Length)
                    If Not Directory.Exists(SyncSource & ADir) Then

                        ' Nested folders are emptied first, then this folder's files are removed,
                        ' because the non-recursive Directory.Delete below fails on a non-empty
                        ' folder.
                        Fenvira_Synchronization_DelDes(SyncSource & ADir, DesDir & ADir)
                        Fenvira_Synchronization_DelFile(SyncSource, DesDir, DesDir & ADir)
                        Directory.Delete(DesDir & ADir)

                    Else 'already Exist: delete its items not exist
                        Fenvira_Synchronization_DelDes(SyncSource & ADir, DesDir & ADir)
                        Fenvira_Synchronization_DelFile(SyncSource, DesDir, DesDir & ADir)
                    End If
                End If
            Next
        End If
    End Sub

    Private Sub Fenvira_Synchronization_DelFile(ByVal SyncSource As String, ByVal DesDir As String, ByVal DelDir As String)
        Dim TheFiles As Array
        Dim AFile As String

        TheFiles = Directory.GetFiles(DelDir)
        For Each AFile In TheFiles
            ' Target "D:\B\Old\x.txt" minus "D:\B" gives "\Old\x.txt", which is then checked as
            ' "C:\A\Old\x.txt" in the source.
            If Not File.Exists(SyncSource & AFile.Remove(0, DesDir.Length)) Then
                'del readonly, system or hidden att.
                File.SetAttributes(AFile, FileAttributes.Normal)
                File.Delete(AFile)
            End If
        Next
    End Sub

    '-------------------------------------------------------------------------------------------

    '--CREATE TEXT FILE WITH SPECIFIED TEXT--

    ''' <summary>
    ''' Creates a text file which contains the pecified text.
    ''' </summary>
    ''' <param name="FileName">
    ''' The name of the file the wanted to be created (with path).
    ''' </param>
    ''' <param name="Text">
    ''' Text to be written in the file.
    ''' </param>
    Public Function Fenvira_CreateTextFile(ByVal FileName As String, ByVal Text As String) As Boolean
        'declaring variables
        Dim objwriter As StreamWriter = Nothing

        'creating the file
        Try
            'creating the file 
            objwriter = File.CreateText(FileName)

            'writing text
            objwriter.Write(Text)

            'saving stream
            objwriter.Flush()

        Catch ex As Exception
            ' Any exception, including one thrown from Write, yields False after Finally closes
            ' the stream, and a partly written file may remain.
            Return False
        Finally
            'closing stream
            If Not (objwriter Is Nothing) Then
                objwriter.Close()
            End If
        End Try

        'returning True if no error occured during the operations
        Return True

    End Function

End Class
