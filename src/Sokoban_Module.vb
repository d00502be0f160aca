''' <summary>
''' Holds one shared Image per Sokoban tile look: the plain tiles (space, floor, wall, goal,
''' package, package on goal) and the worker facing each direction, alone or on a goal.
''' </summary>
Module Sokoban_Module


  Public Sokoban_imgSpace As Image
  Public Sokoban_imgSokoLeftGoal As Image
  Public Sokoban_imgSokoRightGoal As Image
  Public Sokoban_imgSokoDownGoal As Image
  Public Sokoban_imgSokoUpGoal As Image
  Public Sokoban_imgSokoLeft As Image
  Public Sokoban_imgSokoRight As Image
  Public Sokoban_imgSokoDown As Image
  Public Sokoban_imgSokoUp As Image
  Public Sokoban_imgGoal As Image
  Public Sokoban_imgPackageGoal As Image
  Public Sokoban_imgPackage As Image
  Public Sokoban_imgFloor As Image
  Public Sokoban_imgWall As Image
End Module
