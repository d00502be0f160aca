' Holds an 8x8 Othello-style board and implements flipping, move rating, a simple computer
' opponent, end-of-game tests and undo. Play adds up PlayMove over eight directions. With
' actuallPlay False it only counts the pieces that would flip, which lets ScanForBestMove and
' IsMovePossible rate every empty cell without changing the board. ScanForBestMove weights those
' counts by board position and returns the chosen cell as one number, x*8+y, which GetX and Gety
' split back. createHisotry shifts nine snapshot arrays back by one step, and UndoMove restores
' the third, so undo depends on history having been recorded before earlier moves.
Option Explicit On 

Public Class clsBoard
    ''' <summary>
    ''' Indexed (x, y) with each index 0 to 7, because a VB array bound is the highest index.
    ''' </summary>
    Dim intBoard(7, 7) As Integer  '0 is empty, 1 player 1, 2 player 2  
    ''' <summary>
    ''' Snapshot ring filled by createHisotry: History1 is the newest copy and History9 the oldest.
    ''' </summary>
    Dim intBoardHistory1(7, 7) As Integer
    Dim intBoardHistory2(7, 7) As Integer
    Dim intBoardHistory3(7, 7) As Integer
    Dim intBoardHistory4(7, 7) As Integer
    Dim intBoardHistory5(7, 7) As Integer
    Dim intBoardHistory6(7, 7) As Integer
    Dim intBoardHistory7(7, 7) As Integer
    Dim intBoardHistory8(7, 7) As Integer
    Dim intBoardHistory9(7, 7) As Integer

    ''' <summary>
    ''' Only checks that the cell is empty, not that anything would flip; callers rely on Play
    ''' returning 0 for empty cells that flip nothing. An x or y outside 0-7 throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Public Function isPlayValid(ByVal x As Integer, ByVal y As Integer) As Boolean

        If intBoard(x, y) = 0 Then
            Return True
        End If

        Return False

    End Function
    ''' <summary>
    ''' Greedy one-ply choice for player. If no cell flips anything, rule 0 leaves the result at 0,
    ''' which is cell (0,0). Rule 1 still accepts scores of 0, so it picks the last empty cell
    ''' scanned.
    ''' </summary>
    Public Function ScanForBestMove(ByVal player As Integer) As Integer

        Dim intX, intY As Integer
        Dim intScore As Integer = 0
        Dim intPoint As Integer = 0

        Dim intPossibleScore As Integer = 0

        Dim intApoint As Integer() = {0, 0}
        Dim intRandomTieBreak As Integer
        Dim randnum As System.Random

        randnum = New System.Random

        ' Next(0, 2) yields 0 or 1, which picks whether ties keep the first or the last best cell
        ' in scan order (x outer, y inner).
        intRandomTieBreak = randnum.Next(0, 2)

        intScore = 0
        intPoint = 0
        For intX = 0 To 7
            For intY = 0 To 7
                If isPlayValid(intX, intY) Then

                    ' Dry run: gives the number of opponent pieces this cell would flip and leaves
                    ' the board untouched.
                    intPossibleScore = Play(intX, intY, player, False)

                    'adjustment for corners
                    If intX = 0 And intY = 0 And intPossibleScore > 0 Then
                        ' Corners get a bonus of 11, so a corner flipping 2 scores 13.
                        intPossibleScore = intPossibleScore + 11
                    End If

                    If intX = 0 And intY = 7 And intPossibleScore > 0 Then
                        intPossibleScore = intPossibleScore + 11
                    End If

                    If intX = 7 And intY = 0 And intPossibleScore > 0 Then
                        intPossibleScore = intPossibleScore + 11
                    End If

                    If intX = 7 And intY = 7 And intPossibleScore > 0 Then
                        intPossibleScore = intPossibleScore + 11
                    End If

                    'adjustment not adjust next to the corners
                    If intX = 1 And intY = 0 And intPossibleScore > 0 Then
                        ' The twelve cells touching a corner are forced down to 1. Any other legal
                        ' move that flips two or more pieces, or gains an edge bonus, beats them.
                        intPossibleScore = 1
                    End If

                    If intX = 1 And intY = 1 And intPossibleScore > 0 Then intPossibleScore = 1
                    If intX = 0 And intY = 1 And intPossibleScore > 0 Then intPossibleScore = 1

                    If intX = 0 And intY = 6 And intPossibleScore > 0 Then intPossibleScore = 1
                    If intX = 1 And intY = 6 And intPossibleScore > 0 Then intPossibleScore = 1
                    If intX = 1 And intY = 7 And intPossibleScore > 0 Then intPossibleScore = 1

                    If intX = 6 And intY = 0 And intPossibleScore > 0 Then intPossibleScore = 1
                    If intX = 6 And intY = 1 And intPossibleScore > 0 Then intPossibleScore = 1
                    If intX = 7 And intY = 1 And intPossibleScore > 0 Then intPossibleScore = 1

                    If intX = 7 And intY = 6 And intPossibleScore > 0 Then intPossibleScore = 1
                    If intX = 6 And intY = 6 And intPossibleScore > 0 Then intPossibleScore = 1
                    If intX = 6 And intY = 7 And intPossibleScore > 0 Then intPossibleScore = 1


                    ' Edge cells at least two steps from a corner get +5, so (0,3) flipping 2
                    ' scores 7. Corner-adjacent cells are left out by the 1..6 exclusive bounds.
                    If intX = 0 And intY > 1 And intY < 6 And intPossibleScore > 0 Then intPossibleScore = intPossibleScore + 5
                    If intX = 7 And intY > 1 And intY < 6 And intPossibleScore > 0 Then intPossibleScore = intPossibleScore + 5
                    If intY = 0 And intX > 1 And intX < 6 And intPossibleScore > 0 Then intPossibleScore = intPossibleScore + 5
                    If intY = 7 And intX > 1 And intX < 6 And intPossibleScore > 0 Then intPossibleScore = intPossibleScore + 5

                    ' Strict greater-than keeps the first cell reaching the highest score.
                    If intRandomTieBreak = 0 Then
                        If intPossibleScore > intScore Then
                            intScore = intPossibleScore
                            intApoint(0) = intX
                            intApoint(1) = intY
                        End If
                    End If


                    If intRandomTieBreak = 1 Then
                        ' Greater-or-equal lets later cells with the same score replace earlier
                        ' ones.
                        If intPossibleScore >= intScore Then
                            intScore = intPossibleScore
                            intApoint(0) = intX
                            intApoint(1) = intY
                        End If
                    End If

                End If
            Next intY
        Next intX

        ' Encodes the chosen cell, for example (2,3) becomes 19.
        Return GetXYValue(intApoint(0), intApoint(1))

    End Function

    ''' <summary>
    ''' True when at least one empty cell would flip one or more opponent pieces for player. The
    ''' board is not changed.
    ''' </summary>
    Public Function IsMovePossible(ByVal player As Integer) As Boolean

        Dim intX, intY As Integer
        Dim intScore As Integer = 0
        Dim intPoint As Integer = 0

        Dim intApoint As Integer() = {0, 0}
        Dim intPossibleScore As Integer
        intScore = 0
        intPoint = 0
        For intX = 0 To 7
            For intY = 0 To 7

                If isPlayValid(intX, intY) Then
                    intPossibleScore = Play(intX, intY, player, False)
                    If intPossibleScore > intScore Then
                        intScore = intPossibleScore
                        intApoint(0) = intX
                        intApoint(1) = intY
                    End If
                End If
            Next intY
        Next intX

        If intScore = 0 Then
            Return False
        Else
            Return True
        End If


    End Function
    ''' <summary>
    ''' Returns the board array itself, not a copy, since arrays are reference types; callers that
    ''' write to it change this board.
    ''' </summary>
    Public Function getMatrix() As Integer(,)
        Return intBoard
    End Function

    ''' <summary>
    ''' Sets one cell directly, with no flipping and no check; flips come from Play, which must run
    ''' first (see PlayMove).
    ''' </summary>
    Public Function ProcessPlay(ByVal x As Integer, ByVal y As Integer, ByVal player As Integer) As Boolean

        intBoard(x, y) = player

    End Function

    ''' <summary>
    ''' Any value other than 1 maps to 1.
    ''' </summary>
    Public Function OtherPlayer(ByVal player As Integer) As Integer
        If player = 1 Then Return 2
        Return 1
    End Function

    ''' <summary>
    ''' Rolls the board back to the third-newest snapshot. The history arrays themselves are not
    ''' shifted back.
    ''' </summary>
    Public Sub UndoMove()
        ArrayEq(intBoard, intBoardHistory3)
    End Sub
    ''' <summary>
    ''' Copies each cell of intArray2 into intArray1 (destination first), so both arrays keep their
    ''' own storage.
    ''' </summary>
    Private Sub ArrayEq(ByRef intArray1(,) As Integer, ByRef intArray2(,) As Integer)
        Dim intX, intY As Integer

        For intX = 0 To 7
            For intY = 0 To 7
                intArray1(intX, intY) = intArray2(intX, intY)

            Next intY
        Next intX

    End Sub
    ''' <summary>
    ''' Shifts from the oldest end so that each snapshot is copied before it is overwritten;
    ''' reversing the order would spread the current board into all nine.
    ''' </summary>
    Public Sub createHisotry()

        ArrayEq(intBoardHistory9, intBoardHistory8)
        ArrayEq(intBoardHistory8, intBoardHistory7)
        ArrayEq(intBoardHistory7, intBoardHistory6)
        ArrayEq(intBoardHistory6, intBoardHistory5)
        ArrayEq(intBoardHistory5, intBoardHistory4)
        ArrayEq(intBoardHistory4, intBoardHistory3)
        ArrayEq(intBoardHistory3, intBoardHistory2)
        ArrayEq(intBoardHistory2, intBoardHistory1)
        ArrayEq(intBoardHistory1, intBoard)

    End Sub
    ''' <summary>
    ''' Total flips over all eight directions; for example 2 to the east plus 1 diagonally returns
    ''' 3.
    ''' </summary>
    Public Function Play(ByVal x As Integer, ByVal y As Integer, ByVal player As Integer, Optional ByVal actuallPlay As Boolean = True) As Integer

        Dim intNumberOfAdjustments As Integer = 0
        intNumberOfAdjustments = PlayMove(x, y, player, 0, -1, actuallPlay)
        intNumberOfAdjustments = intNumberOfAdjustments + PlayMove(x, y, player, 0, 1, actuallPlay)
        intNumberOfAdjustments = intNumberOfAdjustments + PlayMove(x, y, player, 1, 0, actuallPlay)
        intNumberOfAdjustments = intNumberOfAdjustments + PlayMove(x, y, player, -1, 0, actuallPlay)
        intNumberOfAdjustments = intNumberOfAdjustments + PlayMove(x, y, player, -1, -1, actuallPlay)
        intNumberOfAdjustments = intNumberOfAdjustments + PlayMove(x, y, player, 1, -1, actuallPlay)
        intNumberOfAdjustments = intNumberOfAdjustments + PlayMove(x, y, player, 1, 1, actuallPlay)
        intNumberOfAdjustments = intNumberOfAdjustments + PlayMove(x, y, player, -1, 1, actuallPlay)

        Return intNumberOfAdjustments

    End Function
    ''' <summary>
    ''' Debug display: one text row per x value, cells separated by tabs, shown in a message box.
    ''' </summary>
    Private Sub printArray(ByVal strMessage As String, ByVal intArray(,) As Integer)

        strMessage = strMessage & vbCrLf
        Dim x, y As Integer
        For x = 0 To 7
            For y = 0 To 7
                strMessage = strMessage & intArray(x, y).ToString & vbTab
            Next y
            strMessage = strMessage & vbCrLf
        Next x
        MessageBox.Show(strMessage)

    End Sub
    ''' <summary>
    ''' Counts, and with actuallPlay also flips, the opponent run starting next to (row, col) in
    ''' direction (addRow, addCol). The origin cell is never written here, so Play must run before
    ''' the piece is placed; once the cell is taken, the next check returns 0.
    ''' </summary>
    Public Function PlayMove(ByVal row As Integer, ByVal col As Integer, ByVal player As Integer, ByVal addRow As Integer, ByVal addCol As Integer, ByVal actuallPlay As Boolean) As Integer

        Dim ROW_COLUMN As Integer = 8
        Dim test_row As Integer = row + addRow
        Dim test_col As Integer = col + addCol
        Dim number_of_adjustments As Integer = 0

        If intBoard(row, col) <> 0 Then Return 0

        ' The first step must stay on the board.
        If Not (test_row >= 0 And test_col < ROW_COLUMN And test_col >= 0 And test_row < ROW_COLUMN) Then
            Return 0
        End If
        ' The neighbour must be an opponent piece, since an empty or own neighbour closes nothing.
        If intBoard(test_row, test_col) = player Then
            Return 0
        ElseIf intBoard(test_row, test_col) = 0 Then
            Return 0
        End If

        test_row = test_row + addRow
        test_col = test_col + addCol

        ' Walks past opponent pieces until it finds an empty cell (nothing flips), an own piece,
        ' or the board edge.
        While (test_row >= 0 And test_col < ROW_COLUMN And test_col >= 0 And test_row < ROW_COLUMN)
            If intBoard(test_row, test_col) = 0 Then
                Return 0
            ElseIf intBoard(test_row, test_col) = player Then
                test_row = test_row - addRow
                test_col = test_col - addCol

                ' Walks back from the closing piece, flipping opponent pieces, and stops on the
                ' still-empty origin. Example: player 1 at (3,3) facing east, with (3,4)=2,
                ' (3,5)=2 and (3,6)=1, returns 2.
                While (intBoard(test_row, test_col) <> 0)
                    If actuallPlay Then
                        intBoard(test_row, test_col) = player
                    End If
                    test_row = test_row - addRow
                    test_col = test_col - addCol
                    number_of_adjustments = number_of_adjustments + 1
                End While

                Return number_of_adjustments
            Else
                test_row = test_row + addRow
                test_col = test_col + addCol
            End If
        End While

        ' Ran off the board without an own piece closing the run.
        Return 0

    End Function
    ''' <summary>
    ''' Number of cells held by player, 0 to 64.
    ''' </summary>
    Public Function tallyScore(ByVal player As Integer) As Integer

        Dim intScore As Integer = 0
        Dim intX, intY As Integer

        For intX = 0 To 7
            For intY = 0 To 7
                If intBoard(intX, intY) = player Then
                    intScore = intScore + 1
                End If
            Next intY
        Next intX

        Return intScore

    End Function
    ''' <summary>
    ''' The game ends when either player has no pieces or the board is full. The third counting loop
    ''' repeats these tests.
    ''' </summary>
    Public Function CheckForWin() As Boolean
        Dim intTotalMoves, intNumberOf1sOnBoard, intNumberOf2sOnBoard As Integer
        intTotalMoves = 0
        intNumberOf1sOnBoard = 0
        intNumberOf2sOnBoard = 0

        If tallyScore(1) = 0 Then Return True
        If tallyScore(2) = 0 Then Return True

        For x As Integer = 0 To 7
            For y As Integer = 0 To 7

                If Not intBoard(x, y) = 0 Then
                    intTotalMoves = intTotalMoves + 1
                End If
                If intBoard(x, y) = 1 Then
                    intNumberOf1sOnBoard = intNumberOf1sOnBoard + 1
                End If
                If intBoard(x, y) = 2 Then
                    intNumberOf2sOnBoard = intNumberOf2sOnBoard + 1
                End If
            Next y
        Next x
        ' 64 filled cells means every square is taken.
        If intTotalMoves = 64 Then Return True
        If intTotalMoves > 5 And intNumberOf1sOnBoard = 0 Then Return True
        If intTotalMoves > 5 And intNumberOf2sOnBoard = 0 Then Return True
        Return False
    End Function
    ''' <summary>
    ''' Returns 3 for a tie; otherwise the player holding more cells.
    ''' </summary>
    Public Function Winner() As Integer

        If tallyScore(1) = tallyScore(2) Then
            Return 3
        ElseIf tallyScore(1) > tallyScore(2) Then
            Return 1
        Else
            Return 2
        End If

    End Function
    ''' <summary>
    ''' Row from an encoded cell, the value divided by 8 and floored: 19 gives 2.
    ''' </summary>
    Public Function GetX(ByVal PawnNumber As Integer) As Integer
        Return CInt(Int(Math.Abs(PawnNumber / 8)))
    End Function
    ''' <summary>
    ''' Column as the remainder after removing whole rows: 19 - 2*8 = 3.
    ''' </summary>
    Public Function Gety(ByVal PawnNumber As Integer) As Integer
        Return PawnNumber - (CInt(Int(Math.Abs(PawnNumber / 8))) * 8)
    End Function

    ''' <summary>
    ''' Inverse of GetX and Gety, so (2,3) gives 19. Valid cells map to 0 to 63.
    ''' </summary>
    Public Function GetXYValue(ByVal intX As Integer, ByVal intY As Integer) As Integer
        Return (intX * 8) + intY
    End Function

End Class
