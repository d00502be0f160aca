''' <summary>
''' One level as Sokoban_LevelSet.LoadLevel reads it from its map: the grid of ItemType values,
''' indexed (column, row), its size, its number of goals and its level number.
''' </summary>
Public Class Sokoban_Level

    Private MyFieldTypes(,) As ItemType
    Private MyWidth As Integer
    Private MyHeight As Integer
    Private MyNumOfGoals As Integer
    Private MyLevelNr As Integer

    Public Sub New(ByVal fieldTypes(,) As ItemType, ByVal width As Integer, ByVal height As Integer, ByVal numOfGoals As Integer, ByVal levelNr As Integer)
        MyFieldTypes = fieldTypes
        MyWidth = width
        MyHeight = height
        MyNumOfGoals = numOfGoals
        MyLevelNr = levelNr
    End Sub

    ''' <summary>
    ''' The grid, indexed (x, y) with x from 0 to Width - 1 and y from 0 to Height - 1.
    ''' </summary>
    Public ReadOnly Property FieldTypes() As ItemType(,)
        Get
            Return MyFieldTypes
        End Get
    End Property

    ''' <summary>
    ''' Number of columns.
    ''' </summary>
    Public ReadOnly Property Width() As Integer
        Get
            Return MyWidth
        End Get
    End Property

    ''' <summary>
    ''' Number of rows.
    ''' </summary>
    Public ReadOnly Property Height() As Integer
        Get
            Return MyHeight
        End Get
    End Property

    ''' <summary>
    ''' Goals in the level, counting those already covered by a package or the sokoban.
    ''' </summary>
    Public ReadOnly Property NumOfGoals() As Integer
        Get
            Return MyNumOfGoals
        End Get
    End Property

    ''' <summary>
    ''' The level number, from 1.
    ''' </summary>
    Public ReadOnly Property LevelNr() As Integer
        Get
            Return MyLevelNr
        End Get
    End Property

End Class
