Namespace Tic_Tac_Toe
Public Class PlayerListTests
    Inherits GameTest

    <Fact>
    Public Sub AddPlayerListsAndSelectsTheNewNameReadyToPlay()
        Start()
        ' The Add Player dialog is the only window, and pressing Add closes it.
        Assert.Equal({"Add Player"}, Answer(Sub() Game.mnuMainEditAddPlayer.PerformClick(), Typing("Ann")))
        Assert.Equal("Ann", Game.cboPlayers.SelectedItem)
        ' The click takes effect, which proves the new name was selected and the game is ready to
        ' play.
        Click(Game.row10)
        Assert.Same(Game.xPic.Image, Game.row10.Image)
    End Sub

    <Fact>
    Public Sub AnExistingNameIsRefusedWithAWarningAndTheDialogStaysOpen()
        Saved("Ann")
        Start()
        ' -1 marks that the third answer never ran, so an assertion of 1 shows the count was read
        ' while the dialog was still open.
        Dim count As Integer = -1
        ' Typing the existing name raises the Duplicate Name box. Pressing OK returns to the same
        ' Add Player dialog, which is then closed without adding anything.
        Dim captions() As String = Answer(Sub() Game.mnuMainEditAddPlayer.PerformClick(),
                                          Typing("Ann"), Press("OK"),
                                          Sub(f)
                                              count = Players.Count
                                              f.Close()
                                          End Sub)
        Assert.Equal({"Add Player", "Duplicate Name", "Add Player"}, captions)
        Assert.Equal(1, count)
        Assert.Equal(1, Players.Count)
        Assert.Equal(1, Game.cboPlayers.Items.Count)
    End Sub

    <Fact>
    Public Sub ChoosingAnotherPlayerShowsTheirScoreAndAFreshBoard()
        ' Scores are set directly here, because Saved only adds names: Bob ends with 1 win and 2
        ' loses.
        Players.AddPlayer("Ann")
        Players.AddPlayer("Bob")
        Players.AddWin(1)
        Players.AddLose(1)
        Players.AddLose(1)
        Players.Save()
        Start()
        ' A move is made first so that the cleared board afterwards shows that switching players
        ' resets it.
        Click(Game.row11)
        Game.cboPlayers.SelectedIndex = 1
        Assert.Equal({"1", "2"}, {Game.lblMyWins.Text, Game.lblMyLoses.Text})
        Assert.Equal("Bob's Turn", Game.lblCurrentTurn.Text)
        Assert.All(Tiles(), Sub(t) Assert.Null(t.Image))
    End Sub

    <Fact>
    Public Sub RemovePlayerRemovesTheSelectedOneOnlyOnOK()
        Saved("Ann", "Bob", "Cid")
        Start()
        ' Selecting Bob puts his name into the confirmation caption, and Cancel leaves all three
        ' players.
        Game.cboPlayers.SelectedIndex = 1
        Assert.Equal({"Remove Bob?"}, Answer(Sub() Game.mnuMainEditRemovePlayer.PerformClick(), Press("Cancel")))
        Assert.Equal(3, Players.Count)
        Answer(Sub() Game.mnuMainEditRemovePlayer.PerformClick(), Press("OK"))
        Assert.Equal({"Ann", "Cid"}, Game.cboPlayers.Items.Cast(Of String)())
        ' After OK, Cid moves up from index 2 to index 1 in both the list and the combo box, and
        ' the selection stays at index 1, which is now Cid.
        Assert.Equal("Cid", Players.Names(1))
        Assert.Equal(1, Game.cboPlayers.SelectedIndex)
    End Sub

    <Fact>
    Public Sub RemovingTheOnlyPlayerLeavesTheBoxEmptyAndTheTilesIdle()
        Saved("Ann")
        Start()
        ' Ann is the only player, so OK empties the list, and clicks are then ignored as if no
        ' player were selected.
        Answer(Sub() Game.mnuMainEditRemovePlayer.PerformClick(), Press("OK"))
        Assert.Equal(0, Players.Count)
        Assert.Equal(0, Game.cboPlayers.Items.Count)
        Click(Game.row10)
        Assert.Null(Game.row10.Image)
        ' With no one left to remove, Remove Player asks nothing.
        Assert.Empty(Answer(Sub() Game.mnuMainEditRemovePlayer.PerformClick()))
    End Sub

    <Fact>
    Public Sub SavePlayerListKeepsNamesAndScoresForTheNextStart()
        Saved("Ann")
        Start()
        Answer(Sub() Game.mnuMainEditAddPlayer.PerformClick(), Typing("Bob"))
        ' Bob, just added, is the selected player, so this finished line is recorded as his win.
        Arrange("XX.", "OO.", "...")
        Answer(Sub() Click(Game.row12), Press("OK"))
        Game.mnuMainFileSavePlayerList.PerformClick()
        ' Start replaces Game, and Dispose in the harness releases only the newer window, so the
        ' first one is kept here and disposed by hand.
        Dim first As frmMain = Game
        Start()
        first.Dispose()
        Assert.Equal({"Ann", "Bob"}, Game.cboPlayers.Items.Cast(Of String)())
        Game.cboPlayers.SelectedIndex = 1
        ' Bob's 1 win and 0 loses come back from the file written by Save Player List.
        Assert.Equal({"1", "0"}, {Game.lblMyWins.Text, Game.lblMyLoses.Text})
    End Sub

    <Fact>
    Public Sub ASaveFileOfAnotherTypeIsRefused()
        ' A Hashtable is serialized into game.save in place of the player data.
        Using stream As New IO.FileStream(SavePath, IO.FileMode.Create)
            Dim formatter As New Runtime.Serialization.Formatters.Binary.BinaryFormatter
            formatter.Serialize(stream, New Hashtable)
        End Using
        ' Loading it fails with SerializationException instead of accepting the wrong type.
        Assert.Throws(Of Runtime.Serialization.SerializationException)(Sub() Players.Load())
    End Sub

    <Fact>
    Public Sub ByNameWinsAndLosesReachEveryNamesakeButRemovalOnlyTheFirst()
        ' Two players share the name "Ann", at index 0 and index 2.
        Players.AddPlayer("Ann")
        Players.AddPlayer("Bob")
        Players.AddPlayer("Ann")
        Players.AddWin(2)
        ' AddWin and AddLose by name reach both Anns, which gives index 2 its 2 wins (one by
        ' index, one by name) and 1 lose.
        Players.AddWin("Ann")
        Players.AddLose("Ann")
        Assert.Equal({1, 0, 2}, {Players.Wins(0), Players.Wins(1), Players.Wins(2)})
        Assert.Equal({1, 0, 1}, {Players.Loses(0), Players.Loses(1), Players.Loses(2)})
        ' Removing by name drops only index 0. The second Ann moves to index 1 and keeps her 2
        ' wins.
        Players.RemovePlayer("Ann")
        Assert.Equal({"Bob", "Ann"}, {Players.Names(0), Players.Names(1)})
        Assert.Equal(2, Players.Wins(1))
    End Sub
End Class
End Namespace
