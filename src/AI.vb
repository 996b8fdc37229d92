Namespace Tic_Tac_Toe
Public Class AI
    'Base AI module

    Enum WinModes
        ''' <summary>
        ''' CheckRow returns plain integers, so these members must keep this order: PLAYER 0,
        ''' COMPUTER 1, TIE 2, PLAYING 3.
        ''' </summary>
        PLAYER
        COMPUTER
        TIE
        PLAYING
    End Enum
    'Called to check if anyone has won yet

    Public Shared Function CheckForWinner(ByRef MyBoard As Board) As WinModes

        ' One result per line of three: indexes 0-2 are rows, 3-5 columns, 6-7 diagonals.
        Dim ThingArray(7) As WinModes

        ThingArray(0) = CheckRow(MyBoard.Row1(0), MyBoard.Row1(1), MyBoard.Row1(2))
        ThingArray(1) = CheckRow(MyBoard.Row2(0), MyBoard.Row2(1), MyBoard.Row2(2))
        ThingArray(2) = CheckRow(MyBoard.Row3(0), MyBoard.Row3(1), MyBoard.Row3(2))

        'vertical columns
        ThingArray(3) = CheckRow(MyBoard.Row1(0), MyBoard.Row2(0), MyBoard.Row3(0))
        ThingArray(4) = CheckRow(MyBoard.Row1(1), MyBoard.Row2(1), MyBoard.Row3(1))
        ThingArray(5) = CheckRow(MyBoard.Row1(2), MyBoard.Row2(2), MyBoard.Row3(2))
        'diagonals
        ThingArray(6) = CheckRow(MyBoard.Row1(0), MyBoard.Row2(1), MyBoard.Row3(2))
        ThingArray(7) = CheckRow(MyBoard.Row1(2), MyBoard.Row2(1), MyBoard.Row3(0))

        ' The first completed line in that order decides the result; TIE and PLAYING entries are
        ' ignored here.
        For Each I As WinModes In ThingArray
            Select Case I
                Case WinModes.COMPUTER
                    Return WinModes.COMPUTER
                Case WinModes.PLAYER
                    Return WinModes.PLAYER
            End Select
        Next

        ' A full board counts as a tie only when no line has been completed.
        If MyBoard.isFull(MyBoard) = True Then
            Return WinModes.TIE
        End If

        Return WinModes.PLAYING

    End Function
    'Simply checks 3 squares to see if they match.

    Private Shared Function CheckRow(ByVal r0 As Board.Tiles, ByVal r1 As Board.Tiles, ByVal r2 As Board.Tiles) As WinModes

        ' CheckForWinner acts only on a COMPUTER or PLAYER result, so the other returns here never
        ' change the outcome.
        If r0 = Board.Tiles.COMPUTER And r1 = Board.Tiles.COMPUTER And r2 = Board.Tiles.COMPUTER Then
            Return 1
        ElseIf r0 = Board.Tiles.PLAYER And r1 = Board.Tiles.PLAYER And r2 = Board.Tiles.PLAYER Then
            Return 0
        ElseIf r0 <> Board.Tiles.EMPTY And r1 = Board.Tiles.EMPTY And r2 = Board.Tiles.EMPTY Then
            Return 2
        End If

        Return 3

    End Function
    'Called when its the AI's turn to move.

    Public Shared Sub MakeMove(ByRef MyBoard As Board, ByRef pTurn As Boolean)

        ' At least one tile must be empty before calling, or no row succeeds and the loop never
        ' ends.
        Dim success As Boolean = False
        Dim nextRow As Integer
        Dim ranGen As New Random

        ' The upper bound of Next is exclusive, so the search starts on row 1 or 2, and row 3 is
        ' reached only by wrapping.
        nextRow = ranGen.Next(1, 3)
        While nextRow <> 0
            If success = False Then
                If nextRow = 1 Then
                    If MyBoard.spaceLeft(MyBoard, Board.Rows.Row1) > 0 Then
                        If MyBoard.Row1(0) = Board.Tiles.EMPTY Then
                            MyBoard.Row1(0) = Board.Tiles.COMPUTER
                            success = True
                        ElseIf MyBoard.Row1(1) = Board.Tiles.EMPTY Then
                            MyBoard.Row1(1) = Board.Tiles.COMPUTER
                            success = True
                        Else
                            ' With space left and tiles 0 and 1 taken, tile 2 must be the empty
                            ' one.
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
            pTurn = True
            If success = False Then
                ' Rows are tried in a cycle, so starting on row 2 with rows 2 and 3 full puts the
                ' move in row 1.
                If nextRow = 3 Then
                    nextRow = 1
                Else
                    nextRow = nextRow + 1
                End If
            End If
            If success = True Then nextRow = 0
        End While
    End Sub
End Class
End Namespace
