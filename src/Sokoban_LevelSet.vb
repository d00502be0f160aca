''' <summary>
''' Holds the built-in Sokoban puzzles as rows of text and turns each one into a grid of ItemType
''' cells wrapped in a Sokoban_Level. The constructor only fills MyLevel with 40 levels of 14 row
''' strings each, and parses nothing. SetLevelsInLevelSet rebuilds the levels list by calling
''' LoadLevel for levels 1 to 40 in order. LoadLevel maps one level's characters to cell types,
''' counts its goal cells and appends the result to the list. Item reads that list by zero-based
''' position, so it returns levels only after SetLevelsInLevelSet has run.
''' </summary>
Public Class Sokoban_LevelSet

    ''' <summary>
    ''' Every row is read as exactly 16 cells: shorter strings are padded with Space in LoadLevel,
    ''' and characters past column 15 are never read.
    ''' </summary>
    Public Const levelWidth As Integer = 16
    ''' <summary>
    ''' Each level has 14 row strings in MyLevel, rows 0 to 13, and title text and blank padding
    ''' rows count toward these 14.
    ''' </summary>
    Public Const levelHeight As Integer = 14
    ''' <summary>
    ''' Sets MyLevel's first upper bound (NumOfLevels - 1) and how many times SetLevelsInLevelSet
    ''' calls LoadLevel, so the stored levels are indices 0 to 39.
    ''' </summary>
    Public Const NumOfLevels As Integer = 40

    ''' <summary>
    ''' Parsed levels in load order, so position 0 holds level 1; it stays empty until
    ''' SetLevelsInLevelSet runs and is replaced by a fresh list on each call.
    ''' </summary>
    Private levels As New Fenvira_ArrayList
    ''' <summary>
    ''' Both start at 0 and are not changed anywhere in this class; other code reads and writes them
    ''' directly.
    ''' </summary>
    Public CurrentLevel As Integer = 0
    Public LastFinishedLevel As Integer = 0

    ''' <summary>
    ''' Raw map text indexed as (level number - 1, row); filled once by the constructor and read
    ''' only by LoadLevel.
    ''' </summary>
    Private MyLevel(,) As String
    'Get the levels
    Public ReadOnly Property Item(ByVal index As Integer) As Sokoban_Level
        Get
            ' Zero-based: Item(0) is level 1, because LoadLevel appends levels in order 1 to 40.
            ' No range check is made here, so an index outside 0 to 39, or any index before
            ' SetLevelsInLevelSet has run, is left to the list to reject.
            Return levels(index)

        End Get


    End Property
    ''' <summary>
    ''' Builds new Sokoban_Level objects from the text in MyLevel and replaces any built by an
    ''' earlier call; the constructor must already have filled MyLevel.
    ''' </summary>
    Public Sub SetLevelsInLevelSet()
        'Load All Levels

        levels = New Fenvira_ArrayList
        ' Level numbers are 1-based here; LoadLevel subtracts 1 to index MyLevel, and this loop's
        ' order fixes each level's position in levels.
        For LoadCounter As Integer = 1 To NumOfLevels

            LoadLevel(LoadCounter)
        Next
    End Sub

    ''' <summary>
    ''' Parses one level, where levelNr is 1-based and must be 1 to NumOfLevels. A cell's type
    ''' depends on its character and, for blanks and characters without a case, on whether a '#' has
    ''' appeared earlier in the same row. Goal cells are counted while scanning.
    ''' </summary>
    Private Sub LoadLevel(ByVal levelNr As Integer)


        ' structure of level file:
        ' ''''''''''''''''''

        ' levelname (starting in column 0; any characters except '[' or '#')
        ' levelmap
        ' blank line
        ' levelhint (starting with '[' and ending with ']'; any characters; optional)
        ' blank line
        ' first line of next level (see above)

        ' levelmap characters:
        ' ''''''''''''''''''''''

        ' space = floor
        ' #     = wall
        ' $     = package
        ' .     = goal
        ' @     = sokoban
        ' *     = package on goal
        ' +     = sokoban on goal
        ' =     = mark for 1-way-walls (unused; cannot be space)

        Dim NumOfGoals As Integer = 0
        Dim x As Integer
        Dim y As Integer = -1
        Dim levelLine As String
        ' Declared fresh on every call, so each Sokoban_Level gets its own grid, indexed (x, y)
        ' with x as the column. Visual Basic bounds are upper bounds, so the array spans 0 to 16
        ' by 0 to 14, while the loops below fill 0 to 15 by 0 to 13.
        Dim cFieldTypes(levelWidth, levelHeight) As ItemType
        ' Records whether this row has reached a wall yet, which separates the outside of the map
        ' from the floor inside it.
        Dim WallpieceFound As Boolean

        ' Rows outer, columns inner: y runs over all 14 stored rows, title and padding rows
        ' included.
        For y = 0 To levelHeight - 1
            ' Level 1 reads MyLevel(0, y). A row left as Nothing would throw at the Length check
            ' below.
            levelLine = MyLevel(levelNr - 1, y)

            ' Reset for each row, so the inside-or-outside decision is remade row by row, scanning
            ' from the left.
            WallpieceFound = False
            'loop column (x) from 0 to 15
            For x = 0 To levelWidth - 1

                ' Rows may be shorter than 16 characters. For example, '      ###' has length 9,
                ' so x = 9 to 15 become Space here. This test runs before the character match, so
                ' cells past the end of a row stay Space even when the row contains a wall.
                If x >= levelLine.Length Then
                    cFieldTypes(x, y) = ItemType.Space
                Else
                    ' Only reached when x is inside the string, so Chars never reads past its end.
                    Dim c As Char = levelLine.Chars(x)


                    ' Matches on the one-character string. Each map code sets a single cell, and
                    ' only the three goal-bearing codes add to NumOfGoals.
                    Select Case (c.ToString)
                        ' space = floor
                        ' #     = wall
                        ' $     = package
                        ' .     = goal
                        ' @     = sokoban
                        ' *     = package on goal
                        ' +     = sokoban on goal
                        ' =     = mark for 1-way-walls (unused; cannot be space)
                        Case "#"
                            cFieldTypes(x, y) = ItemType.Wall
                            ' Stays True for the rest of this row, so every later blank in the row
                            ' becomes Floor.
                            WallpieceFound = True
                        Case "$"
                            ' Packages are not counted, and only goal cells make up NumOfGoals.
                            cFieldTypes(x, y) = ItemType.Package
                        Case "."
                            cFieldTypes(x, y) = ItemType.Goal
                            NumOfGoals += 1
                        Case "@"
                            cFieldTypes(x, y) = ItemType.Sokoban
                        Case "*"
                            cFieldTypes(x, y) = ItemType.PackageOnGoal
                            ' Goals already covered by a package or by the player still count, so
                            ' NumOfGoals is the total of '.', '*' and '+' cells. Level 1 has four
                            ' '.' and no '*' or '+', which gives 4.
                            NumOfGoals += 1
                        Case "+"
                            cFieldTypes(x, y) = ItemType.SokobanOnGoal
                            NumOfGoals += 1
                        ' '=' always becomes Space, even after a wall, so a '=' gap between wall
                        ' pieces never turns into floor. In level 2, the '=' at column 8 of row 4
                        ' lies between walls at columns 7 and 9 and still becomes Space.
                        Case "="
                            cFieldTypes(x, y) = ItemType.Space
                        ' Blanks and any character without a case end up here, including the
                        ' letters of title rows.
                        Case Else
                            ' Example: in '    #. $@###', columns 0 to 3 come before the first '#'
                            ' and become Space, while the blank at column 6 comes after it and
                            ' becomes Floor.
                            If WallpieceFound = True Then
                                cFieldTypes(x, y) = ItemType.Floor
                            Else
                                cFieldTypes(x, y) = ItemType.Space
                            End If
                    End Select

                End If
            Next
        Next

        ' levelNr is passed unchanged, so the level keeps its 1-based number while it sits at
        ' position levelNr - 1 in levels.
        levels.Add(New Sokoban_Level(cFieldTypes, levelWidth, levelHeight, NumOfGoals, levelNr))

    End Sub

    ''' <summary>
    ''' Only fills the raw text; levels stays empty until SetLevelsInLevelSet is called.
    ''' </summary>
    Public Sub New()

        ' Upper bounds 39 and 13 give 40 levels by 14 rows, which matches the ranges LoadLevel
        ' reads.
        MyLevel = New String(NumOfLevels - 1, levelHeight - 1) {}

        ' Row 0 holds the title. It has no '#', so every character in it, letters included, maps
        ' to Space and no title character becomes a real cell. All-blank padding rows map to Space
        ' the same way.
        MyLevel(0, 0) = " Level 1        "
        MyLevel(0, 1) = "                "
        MyLevel(0, 2) = "                "
        ' Traced through LoadLevel, level 1 has four '.' (rows 4, 6, 7 and 9) and four '$', so its
        ' goal count is 4, and the player starts at column 8 of row 7.
        MyLevel(0, 3) = "      ###"
        MyLevel(0, 4) = "      #.#"
        MyLevel(0, 5) = "      # ####"
        MyLevel(0, 6) = "    ###$ $.#"
        MyLevel(0, 7) = "    #. $@###"
        MyLevel(0, 8) = "    ####$#"
        MyLevel(0, 9) = "       #.#"
        MyLevel(0, 10) = "       ###"
        MyLevel(0, 11) = "                "
        MyLevel(0, 12) = "                "
        MyLevel(0, 13) = "                "

        MyLevel(1, 0) = " Level 2        "
        MyLevel(1, 1) = "                "
        MyLevel(1, 2) = "   #####"
        MyLevel(1, 3) = "   #@  #"
        MyLevel(1, 4) = "   # $$#=###"
        MyLevel(1, 5) = "   # $ #=#.#"
        MyLevel(1, 6) = "   ### ###.#"
        MyLevel(1, 7) = "    ##    .#"
        MyLevel(1, 8) = "    #   #  #"
        MyLevel(1, 9) = "    #   ####"
        MyLevel(1, 10) = "    #####"
        MyLevel(1, 11) = "                "
        MyLevel(1, 12) = "                "
        MyLevel(1, 13) = "                "

        MyLevel(2, 0) = " Level 3        "
        MyLevel(2, 1) = "                "
        MyLevel(2, 2) = "                "
        MyLevel(2, 3) = "    #######"
        MyLevel(2, 4) = "    #     ###"
        MyLevel(2, 5) = "   ##$###   #"
        MyLevel(2, 6) = "   # @ $  $ #"
        MyLevel(2, 7) = "   # ..# $ ##"
        MyLevel(2, 8) = "   ##..#   #"
        MyLevel(2, 9) = "    ########"
        MyLevel(2, 10) = "                "
        MyLevel(2, 11) = "                "
        MyLevel(2, 12) = "                "
        MyLevel(2, 13) = "                "

        MyLevel(3, 0) = " Level 4        "
        MyLevel(3, 1) = "                "
        MyLevel(3, 2) = "                "
        MyLevel(3, 3) = "      ####"
        MyLevel(3, 4) = "     ##  #"
        MyLevel(3, 5) = "     #@$ #"
        MyLevel(3, 6) = "     ##$ ##"
        MyLevel(3, 7) = "     ## $ #"
        MyLevel(3, 8) = "     #.$  #"
        MyLevel(3, 9) = "     #..*.#"
        MyLevel(3, 10) = "     ######"
        MyLevel(3, 11) = "                "
        MyLevel(3, 12) = "                "
        MyLevel(3, 13) = "                "

        MyLevel(4, 0) = " Level 5        "
        MyLevel(4, 1) = "                "
        MyLevel(4, 2) = "                "
        MyLevel(4, 3) = "     ####"
        MyLevel(4, 4) = "     #@ ###"
        MyLevel(4, 5) = "     # $  #"
        MyLevel(4, 6) = "    ### # ##"
        MyLevel(4, 7) = "    #.# #  #"
        MyLevel(4, 8) = "    #.$  # #"
        MyLevel(4, 9) = "    #.   $ #"
        MyLevel(4, 10) = "    ########"
        MyLevel(4, 11) = "                "
        MyLevel(4, 12) = "                "
        MyLevel(4, 13) = "                "

        MyLevel(5, 0) = " Level 6        "
        ' Level 6 starts its map at row 1, right after the title, and uses rows up to 11; maps
        ' have no fixed row offset, because LoadLevel reads all 14 rows the same way.
        MyLevel(5, 1) = "    #######"
        MyLevel(5, 2) = " ####     #"
        MyLevel(5, 3) = " #   .### #"
        MyLevel(5, 4) = " # # #    ##"
        MyLevel(5, 5) = " # # $ $#. #"
        MyLevel(5, 6) = " # #  *  # #"
        MyLevel(5, 7) = " # .#$ $ # #"
        MyLevel(5, 8) = " ##    # # ###"
        MyLevel(5, 9) = "  # ###.    @#"
        MyLevel(5, 10) = "  #     ##   #"
        MyLevel(5, 11) = "  ############"
        MyLevel(5, 12) = "                "
        MyLevel(5, 13) = "                "

        MyLevel(6, 0) = " Level 7        "
        MyLevel(6, 1) = "                "
        MyLevel(6, 2) = "                "
        MyLevel(6, 3) = "      #######"
        MyLevel(6, 4) = "     ##  # @#"
        MyLevel(6, 5) = "     #   #  #"
        MyLevel(6, 6) = "     #$ $ $ #"
        MyLevel(6, 7) = "     # $##  #"
        MyLevel(6, 8) = "   ### $ # ##"
        MyLevel(6, 9) = "   #.....  #"
        MyLevel(6, 10) = "   #########"
        MyLevel(6, 11) = "                "
        MyLevel(6, 12) = "                "
        MyLevel(6, 13) = "                "

        MyLevel(7, 0) = " Level 8        "
        MyLevel(7, 1) = "                "
        MyLevel(7, 2) = "                "
        MyLevel(7, 3) = "      ######"
        MyLevel(7, 4) = "    ###    #"
        MyLevel(7, 5) = "   ##. $## ##"
        MyLevel(7, 6) = "   #..$ $  @#"
        MyLevel(7, 7) = "   #.. $ $ ##"
        MyLevel(7, 8) = "   ######  #"
        MyLevel(7, 9) = "        ####"
        MyLevel(7, 10) = "                "
        MyLevel(7, 11) = "                "
        MyLevel(7, 12) = "                "
        MyLevel(7, 13) = "                "

        MyLevel(8, 0) = " Level 9        "
        MyLevel(8, 1) = "                "
        MyLevel(8, 2) = "   #########"
        MyLevel(8, 3) = "   #  ##   #"
        MyLevel(8, 4) = "   #   $   #"
        MyLevel(8, 5) = "   #$ ### $#"
        MyLevel(8, 6) = "   # #...# #"
        MyLevel(8, 7) = "  ## #...# ##"
        MyLevel(8, 8) = "  # $  $  $ #"
        MyLevel(8, 9) = "  #     # @ #"
        MyLevel(8, 10) = "  ###########"
        MyLevel(8, 11) = "                "
        MyLevel(8, 12) = "                "
        MyLevel(8, 13) = "                "

        MyLevel(9, 0) = " Level 10       "
        MyLevel(9, 1) = "                "
        MyLevel(9, 2) = "                "
        MyLevel(9, 3) = "      ######"
        MyLevel(9, 4) = "      #    #"
        MyLevel(9, 5) = "    ###$$$ #"
        MyLevel(9, 6) = "    #@ $.. #"
        MyLevel(9, 7) = "    # $...##"
        MyLevel(9, 8) = "    ####  #"
        MyLevel(9, 9) = "       ####"
        MyLevel(9, 10) = "                "
        MyLevel(9, 11) = "                "
        MyLevel(9, 12) = "                "
        MyLevel(9, 13) = "                "

        MyLevel(10, 0) = " Level 11       "
        MyLevel(10, 1) = "                "
        MyLevel(10, 2) = "                "
        MyLevel(10, 3) = "                "
        ' The '==' pairs at columns 7 and 8 of rows 4 and 5 become Space cells in the grid,
        ' between wall pieces on either side.
        MyLevel(10, 4) = "   ####==#####"
        MyLevel(10, 5) = "  ##  #==#   #"
        MyLevel(10, 6) = "  # $ ####$  #"
        MyLevel(10, 7) = "  #  $.... $ #"
        MyLevel(10, 8) = "  ##    # @ ##"
        MyLevel(10, 9) = "   ##########"
        MyLevel(10, 10) = "                "
        MyLevel(10, 11) = "                "
        MyLevel(10, 12) = "                "
        MyLevel(10, 13) = "                "

        MyLevel(11, 0) = " Level 12       "
        MyLevel(11, 1) = "                "
        MyLevel(11, 2) = "                "
        MyLevel(11, 3) = "      #####"
        MyLevel(11, 4) = "    ###  @#"
        MyLevel(11, 5) = "    #  $. ##"
        MyLevel(11, 6) = "    #  .$. #"
        MyLevel(11, 7) = "    ### *$ #"
        MyLevel(11, 8) = "      #   ##"
        MyLevel(11, 9) = "      #####"
        MyLevel(11, 10) = "                "
        MyLevel(11, 11) = "                "
        MyLevel(11, 12) = "                "
        MyLevel(11, 13) = "                "

        MyLevel(12, 0) = " Level 13       "
        MyLevel(12, 1) = "                "
        MyLevel(12, 2) = "                "
        MyLevel(12, 3) = "      ####"
        MyLevel(12, 4) = "      #..#"
        MyLevel(12, 5) = "     ## .##"
        MyLevel(12, 6) = "     #  $.#"
        MyLevel(12, 7) = "    ## $  ##"
        MyLevel(12, 8) = "    #  #$$ #"
        MyLevel(12, 9) = "    #  @   #"
        MyLevel(12, 10) = "    ########"
        MyLevel(12, 11) = "                "
        MyLevel(12, 12) = "                "
        MyLevel(12, 13) = "                "


        MyLevel(13, 0) = " Level 14       "
        MyLevel(13, 1) = "                "
        MyLevel(13, 2) = "                "
        MyLevel(13, 3) = "    ########"
        MyLevel(13, 4) = "    #  #   #"
        MyLevel(13, 5) = "    # $..$ #"
        MyLevel(13, 6) = "    #@$.* ##"
        MyLevel(13, 7) = "    # $..$ #"
        MyLevel(13, 8) = "    #  #   #"
        MyLevel(13, 9) = "    ########"
        MyLevel(13, 10) = "                "
        MyLevel(13, 11) = "                "
        MyLevel(13, 12) = "                "
        MyLevel(13, 13) = "                "

        MyLevel(14, 0) = " Level 15       "
        MyLevel(14, 1) = "                "
        MyLevel(14, 2) = "                "
        MyLevel(14, 3) = "     ######"
        MyLevel(14, 4) = "    ##    ##"
        MyLevel(14, 5) = "    # $ $$ #"
        MyLevel(14, 6) = "    #......#"
        MyLevel(14, 7) = "    # $$ $ #"
        MyLevel(14, 8) = "    ### @###"
        MyLevel(14, 9) = "      ####"
        MyLevel(14, 10) = "                "
        MyLevel(14, 11) = "                "
        MyLevel(14, 12) = "                "
        MyLevel(14, 13) = "                "

        MyLevel(15, 0) = " Level 16       "
        MyLevel(15, 1) = "                "
        MyLevel(15, 2) = "     ######"
        MyLevel(15, 3) = "     #    ###"
        MyLevel(15, 4) = "     # $    #"
        MyLevel(15, 5) = "   ### $ ## #"
        MyLevel(15, 6) = "   #... $   #"
        MyLevel(15, 7) = "   #...$#$ ##"
        MyLevel(15, 8) = "   #### # $ #"
        MyLevel(15, 9) = "      #  @  #"
        MyLevel(15, 10) = "      #######"
        MyLevel(15, 11) = "                "
        MyLevel(15, 12) = "                "
        MyLevel(15, 13) = "                "

        MyLevel(16, 0) = " Level 17       "
        MyLevel(16, 1) = "                "
        MyLevel(16, 2) = "                "
        MyLevel(16, 3) = "   ######"
        MyLevel(16, 4) = "   #    #"
        MyLevel(16, 5) = "   # $$$##"
        MyLevel(16, 6) = "   #  #..###"
        MyLevel(16, 7) = "   ##  ..$ #"
        MyLevel(16, 8) = "    # @    #"
        MyLevel(16, 9) = "    ########"
        MyLevel(16, 10) = "                "
        MyLevel(16, 11) = "                "
        MyLevel(16, 12) = "                "
        MyLevel(16, 13) = "                "

        MyLevel(17, 0) = " Level 18       "
        MyLevel(17, 1) = "                "
        MyLevel(17, 2) = "     ########"
        MyLevel(17, 3) = "     #   #. #"
        MyLevel(17, 4) = "    ##  $...#"
        MyLevel(17, 5) = "    #  $ #*.#"
        MyLevel(17, 6) = "   ## ##$# ##"
        MyLevel(17, 7) = "   #   $  $ #"
        MyLevel(17, 8) = "   #   #    #"
        MyLevel(17, 9) = "   #######@ #"
        MyLevel(17, 10) = "         ####"
        MyLevel(17, 11) = "                "
        MyLevel(17, 12) = "                "
        MyLevel(17, 13) = "                "


        MyLevel(18, 0) = " Level 19       "
        MyLevel(18, 1) = "                "
        MyLevel(18, 2) = "                "
        MyLevel(18, 3) = "    #######"
        MyLevel(18, 4) = "    #.... #"
        MyLevel(18, 5) = "   ###...$###"
        MyLevel(18, 6) = "   #  $#$ $ #"
        MyLevel(18, 7) = "   # $$  #$ #"
        MyLevel(18, 8) = "   #    #   #"
        MyLevel(18, 9) = "   #### @ ###"
        MyLevel(18, 10) = "      #####"
        MyLevel(18, 11) = "                "
        MyLevel(18, 12) = "                "
        MyLevel(18, 13) = "                "

        MyLevel(19, 0) = " Level 20       "
        MyLevel(19, 1) = "                "
        MyLevel(19, 2) = "                "
        MyLevel(19, 3) = "    #######"
        MyLevel(19, 4) = "    #..$..#"
        MyLevel(19, 5) = "    #..#..#"
        MyLevel(19, 6) = "    # $$$ #"
        MyLevel(19, 7) = "    #  $  #"
        MyLevel(19, 8) = "    # $$$ #"
        MyLevel(19, 9) = "    #  #@ #"
        MyLevel(19, 10) = "    #######"
        MyLevel(19, 11) = "                "
        MyLevel(19, 12) = "                "
        MyLevel(19, 13) = "                "

        MyLevel(20, 0) = " Level 21       "
        MyLevel(20, 1) = "                "
        MyLevel(20, 2) = "                "
        MyLevel(20, 3) = "     ######"
        MyLevel(20, 4) = "     # ...#"
        MyLevel(20, 5) = "  ####....#"
        MyLevel(20, 6) = "  #  ###$ ###"
        MyLevel(20, 7) = "  # $ $  $$ #"
        MyLevel(20, 8) = "  #@ $ $    #"
        MyLevel(20, 9) = "  #   ###   #"
        ' The '=' at column 7 of this bottom wall row maps to Space.
        MyLevel(20, 10) = "  #####=#####"
        MyLevel(20, 11) = "                "
        MyLevel(20, 12) = "                "
        MyLevel(20, 13) = "                "

        MyLevel(21, 0) = " Level 22       "
        MyLevel(21, 1) = "                "
        MyLevel(21, 2) = "                "
        MyLevel(21, 3) = "   ########"
        MyLevel(21, 4) = "   #      #"
        MyLevel(21, 5) = "   # #$$  #"
        MyLevel(21, 6) = "   # ...# #"
        MyLevel(21, 7) = "   ##...$ ##"
        MyLevel(21, 8) = "    # ## $ #"
        MyLevel(21, 9) = "    #$  $  #"
        MyLevel(21, 10) = "    #  #  @#"
        MyLevel(21, 11) = "    ########"
        MyLevel(21, 12) = "                "
        MyLevel(21, 13) = "                "

        MyLevel(22, 0) = " Level 23       "
        MyLevel(22, 1) = "                "
        MyLevel(22, 2) = "                "
        MyLevel(22, 3) = "     #####"
        MyLevel(22, 4) = "   ###   ####"
        MyLevel(22, 5) = "   #   $ $  #"
        MyLevel(22, 6) = "   # $   $ @#"
        MyLevel(22, 7) = "   ###$$#####"
        MyLevel(22, 8) = "     #  ..#"
        MyLevel(22, 9) = "     #....#"
        MyLevel(22, 10) = "     ######"
        MyLevel(22, 11) = "                "
        MyLevel(22, 12) = "                "
        MyLevel(22, 13) = "                "

        MyLevel(23, 0) = " Level 24       "
        MyLevel(23, 1) = "                "
        ' Level 24 uses columns 0 to 14. The '=' at columns 7 to 9 of row 2 and at column 9 of
        ' rows 3 and 4 become Space.
        MyLevel(23, 2) = " ######===#####"
        MyLevel(23, 3) = " #    ###=#  .#"
        MyLevel(23, 4) = " #  $ $ #=#...#"
        MyLevel(23, 5) = " # #  $ ###  .#"
        MyLevel(23, 6) = " #  $$$   $ @.#"
        MyLevel(23, 7) = " ###  $  $#  .#"
        MyLevel(23, 8) = "   #  $#$ #...#"
        MyLevel(23, 9) = "   ##     #  .#"
        MyLevel(23, 10) = "    ###########"
        MyLevel(23, 11) = "                "
        MyLevel(23, 12) = "                "
        MyLevel(23, 13) = "                "

        MyLevel(24, 0) = " Level 25       "
        MyLevel(24, 1) = "                "
        MyLevel(24, 2) = "       ######"
        MyLevel(24, 3) = "   #####.   #"
        MyLevel(24, 4) = "   #  #..## #"
        MyLevel(24, 5) = "   #  $..   #"
        MyLevel(24, 6) = "   #  # .# ##"
        MyLevel(24, 7) = "  ### ##$#  #"
        MyLevel(24, 8) = "  # $    $$ #"
        MyLevel(24, 9) = "  # #$#  #  #"
        MyLevel(24, 10) = "  #@  #######"
        MyLevel(24, 11) = "  #####"
        MyLevel(24, 12) = "                "
        MyLevel(24, 13) = "                "

        MyLevel(25, 0) = " Level 26       "
        MyLevel(25, 1) = "  #########"
        MyLevel(25, 2) = "  #   ##  ####"
        MyLevel(25, 3) = "  # $        #"
        MyLevel(25, 4) = "  ##$### ##  #"
        MyLevel(25, 5) = "  #  ## * # ##"
        MyLevel(25, 6) = "  # $...... #"
        MyLevel(25, 7) = " ## ### . # #"
        MyLevel(25, 8) = " #     $###$#"
        MyLevel(25, 9) = " #   #    $@#"
        MyLevel(25, 10) = " #####$# ####"
        MyLevel(25, 11) = "     #   #"
        MyLevel(25, 12) = "     #####"
        MyLevel(25, 13) = "                "

        MyLevel(26, 0) = " Level 27       "
        MyLevel(26, 1) = "      #########"
        MyLevel(26, 2) = "      #       #"
        MyLevel(26, 3) = "      # # # # #"
        MyLevel(26, 4) = "      #  $ $# #"
        ' A row whose first character is '#' sets WallpieceFound at once, so every later blank in
        ' that row becomes Floor.
        MyLevel(26, 5) = "#######   $   #"
        MyLevel(26, 6) = "#..#  ## $ $# #"
        MyLevel(26, 7) = "#..   ## $ $  #"
        MyLevel(26, 8) = "#..#  ## ######"
        MyLevel(26, 9) = "#..# # $ $ #"
        MyLevel(26, 10) = "#..     $  #"
        MyLevel(26, 11) = "#  ### @ ###"
        MyLevel(26, 12) = "####=#####"
        MyLevel(26, 13) = "                "

        ' Level 28 puts its map in rows 0 to 12 and its title in row 13. The order does not matter
        ' to LoadLevel, which treats the title row like any other row without a wall and fills it
        ' with Space.
        MyLevel(27, 0) = "    ####"
        MyLevel(27, 1) = "#####  #"
        ' This row is exactly 16 characters, so it fills every column and gets no Space padding.
        MyLevel(27, 2) = "#  $ $ #=#######"
        ' This row alone adds 5 to NumOfGoals: three '*' at columns 10, 12 and 14 and two '.' at
        ' columns 11 and 13.
        MyLevel(27, 3) = "#   $  #=#*.*.*#"
        MyLevel(27, 4) = "## $ $ ###.*.*.#"
        MyLevel(27, 5) = " #$ $  #  *.*.*#"
        MyLevel(27, 6) = " #@$ $    .*.*##"
        MyLevel(27, 7) = " #$ $  #  *.*.*#"
        MyLevel(27, 8) = "## $ $ ###.*.*.#"
        MyLevel(27, 9) = "#   $  #=#*.*.*#"
        MyLevel(27, 10) = "#  $ $ #=#######"
        MyLevel(27, 11) = "#####  #"
        MyLevel(27, 12) = "    ####"
        MyLevel(27, 13) = " Level 28       "

        MyLevel(28, 0) = " Level 29       "
        MyLevel(28, 1) = "                "
        MyLevel(28, 2) = "                "
        MyLevel(28, 3) = "   ########"
        MyLevel(28, 4) = "   #......#"
        MyLevel(28, 5) = "   #  $ # ##"
        MyLevel(28, 6) = "   # $ # $ #"
        MyLevel(28, 7) = "   ##$ $ $ #"
        MyLevel(28, 8) = "    #  @   #"
        MyLevel(28, 9) = "    ########"
        MyLevel(28, 10) = "                "
        MyLevel(28, 11) = "                "
        MyLevel(28, 12) = "                "
        MyLevel(28, 13) = "                "
        MyLevel(29, 0) = " Level 30       "
        MyLevel(29, 1) = "                "
        MyLevel(29, 2) = "                "
        MyLevel(29, 3) = "    ##########"
        MyLevel(29, 4) = "  ###   .    #"
        MyLevel(29, 5) = "  #   ##$##  #"
        MyLevel(29, 6) = "  # @$. . .$##"
        MyLevel(29, 7) = "  ## $##$## #"
        MyLevel(29, 8) = "   #    .   #"
        MyLevel(29, 9) = "   ##########"
        MyLevel(29, 10) = "                "
        MyLevel(29, 11) = "                "
        MyLevel(29, 12) = "                "
        MyLevel(29, 13) = "                "

        MyLevel(30, 0) = " Level 31       "
        MyLevel(30, 1) = "                "
        MyLevel(30, 2) = "                "
        MyLevel(30, 3) = "      ######"
        MyLevel(30, 4) = "   ####.  @#"
        MyLevel(30, 5) = "   #  $$$  #"
        MyLevel(30, 6) = "   #.##.##.#"
        MyLevel(30, 7) = "   #   $   #"
        MyLevel(30, 8) = "   #  $.# ##"
        MyLevel(30, 9) = "   ####   #"
        MyLevel(30, 10) = "      #####"
        MyLevel(30, 11) = "                "
        MyLevel(30, 12) = "                "
        MyLevel(30, 13) = "                "

        MyLevel(31, 0) = " Level 32       "
        MyLevel(31, 1) = "                "
        MyLevel(31, 2) = "                "
        MyLevel(31, 3) = "     ######"
        MyLevel(31, 4) = "     #. ..#"
        MyLevel(31, 5) = "     #. $.#"
        MyLevel(31, 6) = "    ###  $##"
        MyLevel(31, 7) = "    # $  $ #"
        MyLevel(31, 8) = "    # #$## #"
        MyLevel(31, 9) = "    #   @  #"
        MyLevel(31, 10) = "    ########"
        MyLevel(31, 11) = "                "
        MyLevel(31, 12) = "                "
        MyLevel(31, 13) = "                "

        MyLevel(32, 0) = " Level 33       "
        MyLevel(32, 1) = "     ######"
        MyLevel(32, 2) = "   ###    ###"
        MyLevel(32, 3) = "   #   #$   ###"
        MyLevel(32, 4) = "   #   $   $$ #"
        MyLevel(32, 5) = "   # $$ #$    #"
        MyLevel(32, 6) = "   ##   $   $ #"
        MyLevel(32, 7) = " ###### #$#####"
        MyLevel(32, 8) = " #..@ #$  #"
        MyLevel(32, 9) = " #.#..  $##"
        MyLevel(32, 10) = " #....$# #"
        MyLevel(32, 11) = " #....   #"
        MyLevel(32, 12) = " #########"
        MyLevel(32, 13) = "                "

        ' Level 34's top wall is in row 0 and its title in row 13. Its map spans columns 0 to 14,
        ' and each row starts with '#', so its blanks are Floor.
        MyLevel(33, 0) = "###############"
        MyLevel(33, 1) = "#      #      #"
        MyLevel(33, 2) = "# $ #$ # $##$ #"
        MyLevel(33, 3) = "# #  $ #      #"
        MyLevel(33, 4) = "#   ##$#$##$$ #"
        MyLevel(33, 5) = "# # # ... #   #"
        MyLevel(33, 6) = "# $  . # .$ # #"
        ' The player '@' is at column 4 of row 7, right after a wall at column 3.
        MyLevel(33, 7) = "# $#@$...# #  #"
        MyLevel(33, 8) = "#    . # .  $ #"
        MyLevel(33, 9) = "# ##.$###$. # #"
        MyLevel(33, 10) = "# # $..... ## #"
        MyLevel(33, 11) = "#             #"
        MyLevel(33, 12) = "###############"
        MyLevel(33, 13) = " Level 34       "

        MyLevel(34, 0) = " Level 35       "

        MyLevel(34, 1) = "                "

        MyLevel(34, 2) = "   #########"

        MyLevel(34, 3) = "   #   ##  #"

        MyLevel(34, 4) = "   # # $ $ #"

        MyLevel(34, 5) = "   #  *.#  #"

        MyLevel(34, 6) = "   ## #.@.##"

        MyLevel(34, 7) = "   ##$###*###"

        MyLevel(34, 8) = "   #        #"

        MyLevel(34, 9) = "   #   ## # #"

        MyLevel(34, 10) = "   ######   #"

        MyLevel(34, 11) = "        #####"

        MyLevel(34, 12) = "                "

        MyLevel(34, 13) = "                "

        MyLevel(35, 0) = " Level 36       "

        ' Level 36's map starts at column 0 of row 1, so these blanks come after the first '#' and
        ' become Floor.
        MyLevel(35, 1) = "########"

        MyLevel(35, 2) = "#      #"

        MyLevel(35, 3) = "# $$   ###"

        MyLevel(35, 4) = "#  $ $$$ #####"

        MyLevel(35, 5) = "## ## ...    ##"

        MyLevel(35, 6) = " # #@#...###$ #"

        MyLevel(35, 7) = " # # $...     #"

        MyLevel(35, 8) = "## # $...$ # ##"

        MyLevel(35, 9) = "#  ##### ### #"

        MyLevel(35, 10) = "#      $   $ #"

        MyLevel(35, 11) = "###########  #"

        MyLevel(35, 12) = "          ####"

        MyLevel(35, 13) = "                "

        MyLevel(36, 0) = " Level 37       "

        MyLevel(36, 1) = "                "

        MyLevel(36, 2) = "                "

        MyLevel(36, 3) = "      #####"

        MyLevel(36, 4) = "      # @ #"

        MyLevel(36, 5) = "      #$$$#"

        MyLevel(36, 6) = "   ####   #"

        MyLevel(36, 7) = "   #   .#$##"

        MyLevel(36, 8) = "   # $.$. .#"

        MyLevel(36, 9) = "   #  #.#.##"

        MyLevel(36, 10) = "   ########"

        MyLevel(36, 11) = "                "

        MyLevel(36, 12) = "                "

        MyLevel(36, 13) = "                "

        MyLevel(37, 0) = " Level 38       "

        MyLevel(37, 1) = "  ############"

        MyLevel(37, 2) = "  #... #     #"

        MyLevel(37, 3) = "  #..  # ##  #"

        MyLevel(37, 4) = "  #..     #  #"

        MyLevel(37, 5) = "  #..  # $## #"

        MyLevel(37, 6) = "  #... #$ $  #"

        MyLevel(37, 7) = "  ######  $$ #"

        MyLevel(37, 8) = "   ##  $ $$  #"

        MyLevel(37, 9) = "   #@ $$$  # #"

        MyLevel(37, 10) = "   ## $ ##   #"

        MyLevel(37, 11) = "   #         #"

        MyLevel(37, 12) = "   ###########"

        MyLevel(37, 13) = "                "

        MyLevel(38, 0) = " Level 39       "

        MyLevel(38, 1) = "                "

        MyLevel(38, 2) = "  #########"

        MyLevel(38, 3) = "  #       #"

        MyLevel(38, 4) = "  #  $ $ $#"

        MyLevel(38, 5) = "  ## #$## #"

        MyLevel(38, 6) = "   # .. ..##"

        MyLevel(38, 7) = "   ##.. .. #"

        MyLevel(38, 8) = "    # ##$# ##"

        MyLevel(38, 9) = "    #$ $ $  #"

        MyLevel(38, 10) = "    #      @#"

        MyLevel(38, 11) = "    #########"

        MyLevel(38, 12) = "                "

        MyLevel(38, 13) = "                "

        ' Level 40 starts its top wall in row 0, and the six '=' at columns 5 to 10 become Space.
        MyLevel(39, 0) = "#####======####"

        MyLevel(39, 1) = "#@  ########  #"

        MyLevel(39, 2) = "## $       $  #"

        MyLevel(39, 3) = " # # #  ####  #"

        MyLevel(39, 4) = " #  $   ####$##"

        MyLevel(39, 5) = " #$ ## # $ $ #"

        MyLevel(39, 6) = "## $  $#     #"

        MyLevel(39, 7) = "#   #      # #"

        MyLevel(39, 8) = "#   #####$####"

        MyLevel(39, 9) = "#####   #   #"

        ' The title is spread over rows 10 to 13, to the left of the wall. 'Le', 've', 'l' and
        ' '40' all lie before the first '#' in their rows and become Space, while the map to their
        ' right is parsed as usual.
        MyLevel(39, 10) = " Le #...  $ #"

        MyLevel(39, 11) = " ve #....#  #"

        MyLevel(39, 12) = " l  #....####"

        MyLevel(39, 13) = " 40 ######"



    End Sub

End Class
