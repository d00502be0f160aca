#Region "Sokoban enumerations"
'' <summary>
'' The different item types
'' </summary>
Public Enum ItemType
  Wall
  Floor
  Package
  Goal
  Sokoban
  ''' <summary>
  ''' These values mark a cell holding two items at once.
  ''' </summary>
  PackageOnGoal
  SokobanOnGoal
  Space
End Enum

'' <summary>
'' The direction the sokoban walks.
'' </summary>
Public Enum MoveDirection
  Right
  Up
  Down
  Left
End Enum

#End Region
