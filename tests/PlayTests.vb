Namespace Tic_Tac_Toe
Public Class PlayTests
    Inherits GameTest

    <Fact>
    Public Sub AClickPlacesAnXAndTheComputerAnswersWithAnO()
        Saved("Ann")
        Start()
        ' Clicking the centre as Ann puts the X there. The computer's O may land on any free tile,
        ' so the test counts O images instead of checking one tile, and the label shows the turn
        ' has gone back to Ann.
        Click(Game.row11)
        Assert.Same(Game.xPic.Image, Game.row11.Image)
        Assert.Equal(1, Tiles().Count(Function(t) t.Image Is Game.oPic.Image))
        Assert.Equal("Ann's Turn", Game.lblCurrentTurn.Text)
    End Sub

    <Theory>
    <InlineData("XX.", "OO.", "...", "row12", "Winner!", 1, 0)>
    <InlineData("OO.", "XOX", "X..", "row32", "You Lose!", 0, 1)>
    <InlineData("XOX", "XOO", "OX.", "row32", "Tie!", 0, 0)>
    Public Sub AWinALossOrATieEndsTheGameAndKeepsTheScore(row1 As String, row2 As String, row3 As String, tile As String, caption As String, wins As Integer, loses As Integer)
        ' Three boards, each one click from its end: completing the top row wins for the player,
        ' the second board leaves no line for the player but one for the computer, and the third
        ' fills the board with no line.
        Saved("Ann")
        Start()
        ' Each board is one move from its end: the loss leaves the computer a line whichever row
        ' it tries first.
        Arrange(row1, row2, row3)
        ' Exactly one modal window opens, with the expected caption, and pressing OK on it is the
        ' only answer supplied.
        Assert.Equal({caption}, Answer(Sub() Click(Game.Controls(tile)), Press("OK")))
        ' Once the result box is dismissed the board is cleared, the score is kept against player
        ' 0 and shown on the labels, and a new game accepts clicks at once.
        Assert.All(Tiles(), Sub(t) Assert.Null(t.Image))
        Assert.Equal({wins, loses}, {Players.Wins(0), Players.Loses(0)})
        Assert.Equal({CStr(wins), CStr(loses)}, {Game.lblMyWins.Text, Game.lblMyLoses.Text})
        Click(Game.row10)
        Assert.Same(Game.xPic.Image, Game.row10.Image)
    End Sub

    <Fact>
    Public Sub TilesIgnoreClicksUntilAPlayerIsSelected()
        ' With no save file there is no player to select, so the click leaves the tile empty.
        Start()
        Click(Game.row10)
        Assert.Null(Game.row10.Image)
    End Sub

    <Fact>
    Public Sub HelpWindowsShowTheirTextAndBothPictures()
        Start()
        Dim seen As New List(Of String)
        Dim pictures As New List(Of Image)
        For Each item As MenuItem In {Game.mnuMainHelpInstructions, Game.mnuMainHelpAbout}
            ' Each menu item opens one modal window, which this answer reads and then closes
            ' itself, since it has no button to press.
            Answer(Sub() item.PerformClick(),
                   Sub(f)
                       seen.Add(f.Controls(If(TypeOf f Is frmAbout, "lblAbout", "lblInstructions")).Text)
                       pictures.Add(DirectCast(f.Controls("xPic"), PictureBox).Image)
                       pictures.Add(DirectCast(f.Controls("oPic"), PictureBox).Image)
                       f.Close()
                   End Sub)
        Next
        ' Two pictures from each of the two windows, none of them empty.
        Assert.Equal(4, pictures.Count)
        Assert.DoesNotContain(Nothing, pictures)
        ' The order of the loop makes seen(0) the Instructions text and seen(1) the About text.
        Assert.Contains("3 in a row", seen(0))
        Assert.Contains("school project", seen(1))
    End Sub

    <Fact>
    Public Sub ExitClosesTheWindowAndSavesTheListForTheNextStart()
        Saved("Ann")
        Start()
        ' Bob is added through the dialog but never saved by the test, so only Exit can put him
        ' into game.save.
        Answer(Sub() Game.mnuMainEditAddPlayer.PerformClick(), Typing("Bob"))
        Game.mnuMainFileExit.PerformClick()
        Assert.True(Game.IsDisposed)
        ' This new window reads game.save in its Load handler, so Bob appearing proves Exit wrote
        ' the list.
        Start()
        Assert.Equal({"Ann", "Bob"}, Game.cboPlayers.Items.Cast(Of String)())
    End Sub
End Class
End Namespace
