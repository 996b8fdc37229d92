' Holds the game's rule check and the computer's move for a three-by-three board. CheckForWinner
' reads the board's three row arrays as eight lines of three squares and reports a win, a tie or
' an ongoing game. MakeMove writes one COMPUTER tile into the first empty square of a chosen row
' and hands the turn back by setting pTurn. Both are Shared and keep no state of their own, so the
' Board passed in is the only data they share.
Namespace Tic_Tac_Toe
Public Class AI
    'Base AI module

    Enum WinModes
        PLAYER
        COMPUTER
        TIE
        PLAYING
    End Enum
    'Called to check if anyone has won yet

    Public Shared Function CheckForWinner(ByRef MyBoard As Board) As WinModes

        ' Slots 0 to 2 hold the rows, 3 to 5 the columns, and 6 and 7 the two diagonals; the bound
        ' of 7 gives eight elements.
        Dim LineResults(7) As WinModes

        LineResults(0) = CheckRow(MyBoard.Row1(0), MyBoard.Row1(1), MyBoard.Row1(2))
        LineResults(1) = CheckRow(MyBoard.Row2(0), MyBoard.Row2(1), MyBoard.Row2(2))
        LineResults(2) = CheckRow(MyBoard.Row3(0), MyBoard.Row3(1), MyBoard.Row3(2))

        'vertical columns
        LineResults(3) = CheckRow(MyBoard.Row1(0), MyBoard.Row2(0), MyBoard.Row3(0))
        LineResults(4) = CheckRow(MyBoard.Row1(1), MyBoard.Row2(1), MyBoard.Row3(1))
        LineResults(5) = CheckRow(MyBoard.Row1(2), MyBoard.Row2(2), MyBoard.Row3(2))
        'diagonals
        LineResults(6) = CheckRow(MyBoard.Row1(0), MyBoard.Row2(1), MyBoard.Row3(2))
        LineResults(7) = CheckRow(MyBoard.Row1(2), MyBoard.Row2(1), MyBoard.Row3(0))

        ' Lines are checked in array order, and the first full line of either side decides the
        ' result; a TIE or PLAYING from a single line is passed over here, so TIE comes only from
        ' a full board.
        For Each Result As WinModes In LineResults
            Select Case Result
                Case WinModes.COMPUTER
                    Return WinModes.COMPUTER
                Case WinModes.PLAYER
                    Return WinModes.PLAYER
            End Select
        Next

        If MyBoard.isFull(MyBoard) = True Then
            Return WinModes.TIE
        End If

        Return WinModes.PLAYING

    End Function
    'Simply checks 3 squares to see if they match.

    Private Shared Function CheckRow(ByVal r0 As Board.Tiles, ByVal r1 As Board.Tiles, ByVal r2 As Board.Tiles) As WinModes

        ' A line counts as won only when all three squares hold the same side; any mix of sides or
        ' any EMPTY square falls through.
        If r0 = Board.Tiles.COMPUTER And r1 = Board.Tiles.COMPUTER And r2 = Board.Tiles.COMPUTER Then
            Return WinModes.COMPUTER
        ElseIf r0 = Board.Tiles.PLAYER And r1 = Board.Tiles.PLAYER And r2 = Board.Tiles.PLAYER Then
            Return WinModes.PLAYER
        ElseIf r0 <> Board.Tiles.EMPTY And r1 = Board.Tiles.EMPTY And r2 = Board.Tiles.EMPTY Then
            Return WinModes.TIE
        End If

        Return WinModes.PLAYING

    End Function
    'Called when its the AI's turn to move.

    Public Shared Sub MakeMove(ByRef MyBoard As Board, ByRef pTurn As Boolean)

        Dim success As Boolean = False
        Dim nextRow As Integer
        Dim ranGen As New Random

        ' Random.Next excludes its upper bound, so the first row tried is 1 or 2; row 3 is reached
        ' only by stepping on from row 2.
        nextRow = ranGen.Next(1, 3)
        ' Each pass tries the current row once and then moves on in the cycle 1, 2, 3, 1 until a
        ' tile is placed; the loop ends only after a placement, so it needs at least one EMPTY
        ' tile on the board.
        While nextRow <> 0
            If success = False Then
                If nextRow = 1 Then
                    If MyBoard.spaceLeft(MyBoard, Board.Rows.Row1) > 0 Then
                        ' Squares are filled left to right; reaching Else means squares 0 and 1
                        ' are taken while spaceLeft found an empty one, so square 2 must be EMPTY.
                        If MyBoard.Row1(0) = Board.Tiles.EMPTY Then
                            MyBoard.Row1(0) = Board.Tiles.COMPUTER
                            success = True
                        ElseIf MyBoard.Row1(1) = Board.Tiles.EMPTY Then
                            MyBoard.Row1(1) = Board.Tiles.COMPUTER
                            success = True
                        Else
                            MyBoard.Row1(2) = Board.Tiles.COMPUTER
                            success = True
                        End If
                    End If
                End If
            End If
            If success = False Then
                If nextRow = 2 Then
                    If MyBoard.spaceLeft(MyBoard, Board.Rows.Row2) > 0 Then
                        If MyBoard.Row2(0) = Board.Tiles.EMPTY Then
                            MyBoard.Row2(0) = Board.Tiles.COMPUTER
                            success = True
                        ElseIf MyBoard.Row2(1) = Board.Tiles.EMPTY Then
                            MyBoard.Row2(1) = Board.Tiles.COMPUTER
                            success = True
                        Else
                            MyBoard.Row2(2) = Board.Tiles.COMPUTER
                            success = True
                        End If
                    End If
                End If
            End If

            If success = False Then
                If nextRow = 3 Then
                    If MyBoard.spaceLeft(MyBoard, Board.Rows.Row3) > 0 Then
                        If MyBoard.Row3(0) = Board.Tiles.EMPTY Then
                            MyBoard.Row3(0) = Board.Tiles.COMPUTER
                            success = True
                        ElseIf MyBoard.Row3(1) = Board.Tiles.EMPTY Then
                            MyBoard.Row3(1) = Board.Tiles.COMPUTER
                            success = True
                        Else
                            MyBoard.Row3(2) = Board.Tiles.COMPUTER
                            success = True
                        End If
                    End If
                End If
            End If
            ' This is set on every pass, so the turn is back with the player once the move is
            ' made.
            pTurn = True
            If success = False Then
                ' Example: starting at row 2 with rows 2 and 3 full, the passes visit row 2, then
                ' row 3, then wrap to row 1.
                If nextRow = 3 Then
                    nextRow = 1
                Else
                    nextRow = nextRow + 1
                End If
            End If
            ' Zero is not a row number, so it serves as the exit signal for the While.
            If success = True Then nextRow = 0
        End While
    End Sub
End Class
End Namespace
