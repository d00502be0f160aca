Option Explicit On
Option Strict On

Imports System.ComponentModel
Imports System.IO

''' <summary>
''' Combo box with helpers to fill it from a folder or a text file, save it, and move the selected
''' item. The background colour switches on Enter and Leave.
''' </summary>
Public Class Fenvira_ComboBox
    Inherits System.Windows.Forms.ComboBox

    ' ********************************************************************************************************************************
    ' FUNCTION: Loads the folders and files of a folder into the ComboBox
    '   INPUT:  Path (Path of the folder whose folders and files are read)
    '  OUTPUT:  Boolean that tells whether the reading succeeded
    ' ********************************************************************************************************************************
    Public Function Fenvira_LoadFoldersAndFiles(ByVal Path As String) As Boolean
        Dim MyStringArray() As String
        Dim Counter As Int32
        Try
            ' Read every entry of the given Path
            MyStringArray = Directory.GetFileSystemEntries(Path)
            Me.Items.Clear()
            ' An empty folder gives UBound -1, so the loop adds nothing.
            For Counter = 0 To UBound(MyStringArray)
                Me.Items.Add(MyStringArray(Counter))
            Next Counter
        Catch
            Fenvira_LoadFoldersAndFiles = False
            Exit Function
        End Try
        Fenvira_LoadFoldersAndFiles = True
    End Function


    ' ********************************************************************************************************************************
    ' FUNCTION: Adds an item to the ComboBox if it is not there yet
    '   INPUT:  Value (Item to add)
    '  OUTPUT:  Nothing
    ' ********************************************************************************************************************************
    Public Sub Fenvira_AddIfItDoesNotExists(ByVal Value As String)
        ' FindStringExact ignores case, so "abc" is not added when "ABC" is present.
        If Me.FindStringExact(Value) = -1 Then Me.Items.Add(Value)
    End Sub

    ' ********************************************************************************************************************************
    ' FUNCTION: Loads a file into the ComboBox
    '   INPUT:  FileName (Name of the file to load)
    '  OUTPUT:  Nothing
    ' ********************************************************************************************************************************
    Public Sub Fenvira_LoadFile(ByVal FileName As String)
        Dim FileString As String
        Dim I As Integer
        ' Dir returns "" when nothing matches, so a missing file changes nothing.
        FileString = Dir(FileName, vbNormal)
        If FileString <> "" Then
            ' Uses fixed file number 1, which must not be open elsewhere. Lines are appended after
            ' any existing items.
            FileOpen(1, FileName, OpenMode.Input)
            Do While Not (EOF(1))
                FileString = LineInput(1)
                I = I + 1
                Me.Items.Add(FileString)
            Loop
            FileClose(1)
        End If
    End Sub

    ' ********************************************************************************************************************************
    ' FUNCTION: Saves the ComboBox's items to a file
    '   INPUT:  FileName (Name of the file to save)
    '  OUTPUT:  Nothing
    ' ********************************************************************************************************************************
    Public Sub Fenvira_SaveFile(ByVal FileName As String)
        Dim I As Int32
        ' Output mode creates or overwrites the file with one line per item, using fixed file
        ' number 2.
        FileOpen(2, FileName, OpenMode.Output)
        For I = 0 To Me.Items.Count - 1
            PrintLine(2, Me.Items(I))
        Next I
        FileClose(2)
    End Sub

    ' ********************************************************************************************************************************
    ' FUNCTION: Moves the selected item back by one
    '   INPUT:  Nothing
    '  OUTPUT:  Nothing
    ' ********************************************************************************************************************************
    Public Sub Fenvira_MoveSelectedItemUp()
        Dim BackupPosition As Int32
        Dim ActualPosition As Int32
        ' A SelectedIndex of 0 or -1 leaves the list unchanged.
        BackupPosition = Me.SelectedIndex
        ActualPosition = Me.SelectedIndex
        If BackupPosition > 0 Then
            ActualPosition = BackupPosition - 1
            Dim o As Object = Me.SelectedItem
            ' Remove, then reinsert one place earlier and reselect, so the selection follows the
            ' item. Example: index 3 moves to 2, and the old item at 2 moves to 3.
            Me.Items.RemoveAt(BackupPosition)
            Me.Items.Insert(ActualPosition, o)
            Me.SelectedIndex = ActualPosition
        End If
    End Sub

    ' ********************************************************************************************************************************
    ' FUNCTION: Moves the selected item forward by one
    '   INPUT:  Nothing
    '  OUTPUT:  Nothing
    ' ********************************************************************************************************************************
    Public Sub Fenvira_MoveSelectedItemDown()
        Dim BackupPosition As Int32
        Dim ActualPosition As Int32
        BackupPosition = Me.SelectedIndex
        ActualPosition = Me.SelectedIndex
        ' The last item stays where it is, and nothing moves while no item is selected.
        If BackupPosition >= 0 And BackupPosition < Me.Items.Count - 1 Then
            ActualPosition = BackupPosition + 1
            Dim o As Object = Me.SelectedItem
            Me.Items.RemoveAt(BackupPosition)
            Me.Items.Insert(ActualPosition, o)
            Me.SelectedIndex = ActualPosition
        End If
    End Sub

    ' ********************************************************************************************************************************
    ' FUNCTION: Moves the selected item to the top of the list
    '   INPUT:  Nothing
    '  OUTPUT:  Nothing
    ' ********************************************************************************************************************************
    Public Sub Fenvira_MoveSelectedItemFirst()
        Dim BackupPosition As Int32
        Dim ActualPosition As Int32
        ' There is no guard, so a selection is required. SelectedIndex -1 makes RemoveAt throw.
        BackupPosition = Me.SelectedIndex
        ActualPosition = 0
        Dim o As Object = Me.SelectedItem
        Me.Items.RemoveAt(BackupPosition)
        Me.Items.Insert(ActualPosition, o)
        Me.SelectedIndex = ActualPosition
    End Sub

    ' ********************************************************************************************************************************
    ' FUNCTION: Moves the selected item to the end of the list
    '   INPUT:  Nothing
    '  OUTPUT:  Nothing
    ' ********************************************************************************************************************************
    Public Sub Fenvira_MoveSelectedItemLast()
        Dim BackupPosition As Int32
        Dim ActualPosition As Int32
        ' Requires a selection, as in Fenvira_MoveSelectedItemFirst.
        BackupPosition = Me.SelectedIndex
        ActualPosition = Me.Items.Count
        Dim o As Object = Me.SelectedItem
        Me.Items.RemoveAt(BackupPosition)
        ' After the removal, Count is one past the end, so this appends. Example: 5 items with
        ' index 1 selected gives 4 items, an insert at 4, and SelectedIndex 4.
        Me.Items.Insert(Me.Items.Count, o)
        Me.SelectedIndex = Me.Items.Count - 1
    End Sub

    Private m_ActiveControlColor As Color = Color.LightYellow
    Private m_NotActiveControlColor As Color = SystemColors.Window
    Private m_ActiveControlColorEnable As Boolean = True

    ''' <summary>
    ''' Only stored here; the new colour shows at the next Enter or Leave.
    ''' </summary>
    <Category("Fenvira Extensions"), Description("The color to display the control when the user activate it")> Public Property Fenvira_ActiveControlColor() As Color
        Get
            Return m_ActiveControlColor
        End Get
        Set(ByVal Value As Color)
            m_ActiveControlColor = Value
        End Set
    End Property

    <Category("Fenvira Extensions"), Description("The color to display the control when the user deactivate it")> Public Property Fenvira_NotActiveControlColor() As Color
        Get
            Return m_NotActiveControlColor
        End Get
        Set(ByVal Value As Color)
            m_NotActiveControlColor = Value
        End Set
    End Property

    ''' <summary>
    ''' When false, Enter and Leave leave BackColor untouched.
    ''' </summary>
    <Category("Fenvira Extensions"), DefaultValue(True), Description("If true, the properties Fenvira_ActiveControlColor and Fenvira_NotActiveControlColor are active")> Public Property Fenvira_ActiveControlColorEnable() As Boolean
        Get
            Return m_ActiveControlColorEnable
        End Get
        Set(ByVal Value As Boolean)
            m_ActiveControlColorEnable = Value
        End Set
    End Property

    Private Sub Fenvira_ActiveControlColor_Paint()
        If m_ActiveControlColorEnable = True Then
            MyBase.BackColor = Me.Fenvira_ActiveControlColor
        End If
    End Sub

    Private Sub Fenvira_NotActiveControlColor_Paint()
        If m_ActiveControlColorEnable = True Then
            MyBase.BackColor = Me.Fenvira_NotActiveControlColor
        End If
    End Sub

    Private Sub Fenvira_ComboBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        Fenvira_ActiveControlColor_Paint()
    End Sub

    Private Sub Fenvira_ComboBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Leave
        Fenvira_NotActiveControlColor_Paint()
    End Sub

End Class
