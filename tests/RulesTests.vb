Namespace Tic_Tac_Toe
Public Class RulesTests
    ''' <summary>
    ''' Each call fills a fresh Board from three rows of X, O and . and asks AI.CheckForWinner for
    ''' the result.
    ''' </summary>
    Private Shared Function Winner(ParamArray rows() As String) As AI.WinModes
        Return AI.CheckForWinner(GameTest.Fill(New Board, rows))
    End Function

    <Fact>
    Public Sub ALineOfThreeWinsForWhoeverHoldsIt()
        ' The four lines checked are a row, a column, the anti-diagonal and the main diagonal.
        Assert.Equal(AI.WinModes.PLAYER, Winner("...", "XXX", "O.O"))
        Assert.Equal(AI.WinModes.COMPUTER, Winner("XO.", "XO.", ".O."))
        Assert.Equal(AI.WinModes.PLAYER, Winner("OOX", ".X.", "X.."))
        Assert.Equal(AI.WinModes.COMPUTER, Winner("OX.", "XO.", "..O"))
    End Sub

    <Fact>
    Public Sub AFullBoardIsATieOnlyWithoutALine()
        Assert.Equal(AI.WinModes.TIE, Winner("XOX", "XOO", "OXX"))
        ' A full board whose main diagonal is all X is the player's win, not a tie, and a board
        ' with empty tiles and no line is still PLAYING.
        Assert.Equal(AI.WinModes.PLAYER, Winner("XOX", "OXO", "OXX"))
        Assert.Equal(AI.WinModes.PLAYING, Winner("XO.", "...", "..."))
    End Sub

    <Fact>
    Public Sub TheComputerTakesAnEmptyTileWrappingFromRow3ToRow1()
        ' The search starts on row 1 or 2 at random; from row 2 it must go on to row 3, then row 1.
        For i As Integer = 1 To 20
            ' The only empty tile is row 1, column 2, so whichever row the search starts on, it
            ' must end there.
            Dim b As Board = GameTest.Fill(New Board, "XO.", "OXO", "XOX")
            Dim playersTurn As Boolean = False
            AI.MakeMove(b, playersTurn)
            Assert.Equal(Board.Tiles.COMPUTER, b.Row1(2))
            ' MakeMove hands the turn back by setting the flag it is given.
            Assert.True(playersTurn)
        Next
    End Sub

    <Fact>
    Public Sub TheBoardCountsEmptyTilesAndClearsInPlace()
        Dim b As Board = GameTest.Fill(New Board, "X.O", "...", "XOX")
        ' Counting the empty tiles per row gives "X.O" 1, "..." 3 and "XOX" 0.
        Assert.Equal({1, 3, 0}, {b.spaceLeft(b, Board.Rows.Row1), b.spaceLeft(b, Board.Rows.Row2), b.spaceLeft(b, Board.Rows.Row3)})
        Assert.False(b.isFull(b))
        GameTest.Fill(b, "XOX", "OXO", "OXO")
        Assert.True(b.isFull(b))
        ' The row array is held before clearing, and its emptied contents show that ClearBoard
        ' writes into the existing arrays instead of replacing them.
        Dim row3() As Board.Tiles = b.Row3
        b.ClearBoard(b)
        Assert.Equal({Board.Tiles.EMPTY, Board.Tiles.EMPTY, Board.Tiles.EMPTY}, row3)
        Assert.Equal(3, b.spaceLeft(b, Board.Rows.Row1))
    End Sub
End Class
End Namespace
