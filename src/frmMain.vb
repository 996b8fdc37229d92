' Runs a single-window tic-tac-toe game in which a chosen player places X tiles and the AI answers
' with O tiles, and it keeps per-player win and loss counts. A tile click writes PLAYER into
' MyBoard, clears playersTurn and calls AfterTurnProcesses, which asks AI for the board state,
' lets the computer move, and on a finished game records the result, clears the board and starts
' again. The gameover and playersTurn fields are shared by every handler and together decide
' whether clicks are accepted. Changing the selected player resets the board. Player data is
' loaded at startup and saved on close.
Option Strict On
Namespace Tic_Tac_Toe
Public Class frmMain

#Region " Constructor "

    Public Sub New()
        ' InitializeComponent must run before any handler touches the controls it creates, such as
        ' cboPlayers, the row picture boxes and printDoc.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

#Region "   Main Entry "
    'Main, this is the start up of the Windows Form
    <STAThread()> _
    Public Shared Sub Main()
        ' Windows Forms needs the single-threaded apartment from STAThread, and Application.Run
        ' blocks here until the form closes.
        Application.Run(New frmMain)
    End Sub
#End Region

#Region " Form Variables "
    ''' <summary>
    ''' This is the only board instance; every row handler, setBoard and AI call reads or writes it.
    ''' </summary>
    Private MyBoard As New Board 'The Board object
    ''' <summary>
    ''' True means the human may place a tile, and False means it is the computer's move. Each row
    ''' click handler accepts a click only while this is True.
    ''' </summary>
    Public playersTurn As Boolean = True  'Used to determine what turn it is
    ''' <summary>
    ''' This starts as True, so the board ignores clicks until selecting a player sets it to False.
    ''' </summary>
    Private gameover As Boolean = True
#End Region

#Region " Main Menu Events "
    'The save/print handler functions are called the file
    '"mnuMainFileSavePlayerList_Click" & "mnuMainFilePrintPlayerList_Click" respectivly
    'The function being called on (that does all the work) can be either
    'in the Player class or a printing class

    Private Sub mnuMainFileSavePlayerList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainFileSavePlayerList.Click
        'Call the Player Class to do the Saving
        Players.Save()  'To save the list of players
    End Sub
    Private Sub mnuMainFilePrintPlayerList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainFilePrintPlayerList.Click
        ' Printing raises printDoc_PrintPage, which draws the player list.
        printDoc.Print()
    End Sub
#End Region

#Region "Gameover Functions"
    Private Sub AfterTurnProcesses()
        ' On PLAYING, the method calls itself after the computer moves, so the board is checked
        ' again after each move. This repeats only while the result stays PLAYING and playersTurn
        ' is still False. The MakeMove call is the only step here that receives playersTurn before
        ' the repeat.
        Select Case AI.CheckForWinner(MyBoard)
            Case AI.WinModes.COMPUTER
                gameover = True

                ' A computer win is charged as a loss to the player at the current combo box
                ' index.
                Players.AddLose(cboPlayers.SelectedIndex)

                ' Resetting the turn before the message box lets the label show the player's turn
                ' while the result is on screen.
                playersTurn = True

                setTurnLabel()

                MessageBox.Show("You Lose!", "You Lose!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' The board is passed to its own ClearBoard. setBoard then blanks every picture
                ' box to match.
                MyBoard.ClearBoard(MyBoard)
                setBoard()

                ' The next game starts at once with the same player, because gameover is set back
                ' to False.
                gameover = False
            Case AI.WinModes.PLAYER
                gameover = True

                Players.AddWin(cboPlayers.SelectedIndex)

                playersTurn = True

                setTurnLabel()

                MessageBox.Show("You Won!", "Winner!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                MyBoard.ClearBoard(MyBoard)
                setBoard()

                gameover = False
            Case AI.WinModes.PLAYING
                gameover = False

                ' This runs right after a tile click, which has already set playersTurn to False.
                If playersTurn = False Then
                    AI.MakeMove(MyBoard, playersTurn)
                    setBoard()
                    setTurnLabel()
                    AfterTurnProcesses()
                End If
            ' A tie changes no win or loss counts and goes straight to a fresh board.
            Case AI.WinModes.TIE
                gameover = True
                MessageBox.Show("There was a Tie!", "Tie!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                MyBoard.ClearBoard(MyBoard)
                setBoard()
                playersTurn = True
                setTurnLabel()

                gameover = False
        End Select
    End Sub

#End Region

#Region "Main Menu File Events"
    Private Sub mnuMainFileExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainFileExit.Click
        ' Closing the form raises frmMain_Closing, so the player list is saved on this path too.
        Me.Close()
    End Sub

#End Region

#Region "Set Board and Tiles"
    ''' <summary>
    ''' Control names follow row number then column, so row21 shows MyBoard.Row2(1). Together these
    ''' calls redraw all nine cells from the board state.
    ''' </summary>
    Private Sub setBoard()
        setTile(row10, MyBoard.Row1(0))
        setTile(row11, MyBoard.Row1(1))
        setTile(row12, MyBoard.Row1(2))

        setTile(row20, MyBoard.Row2(0))
        setTile(row21, MyBoard.Row2(1))
        setTile(row22, MyBoard.Row2(2))

        setTile(row30, MyBoard.Row3(0))
        setTile(row31, MyBoard.Row3(1))
        setTile(row32, MyBoard.Row3(2))
    End Sub

    ''' <summary>
    ''' Any tile value other than COMPUTER or PLAYER, EMPTY included, leaves the picture box blank.
    ''' </summary>
    Private Sub setTile(ByRef pBox As PictureBox, ByVal tile As Board.Tiles)
        Select Case tile
            Case Board.Tiles.COMPUTER
                pBox.Image = oPic.Image
            Case Board.Tiles.PLAYER
                pBox.Image = xPic.Image
            Case Board.Tiles.EMPTY
                pBox.Image = Nothing
            Case Else
                pBox.Image = Nothing
        End Select
    End Sub

#End Region

#Region "Launch Functions"
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Load all startup stuff
        Players.Load() ' Load the players

        ' With no saved players, nothing gets selected and gameover stays True, so the board
        ' refuses clicks until a player is added.
        If Players.Count > 0 Then
            'Filter player names into the combo box
            Dim x As Integer
            For x = 0 To (Players.Count - 1)
                cboPlayers.Items.Add(Players.Names(x))
            Next
            ' Selecting the first entry raises cboPlayers_SelectedIndexChanged, which clears the
            ' board and starts the first game.
            cboPlayers.SelectedItem = cboPlayers.Items(0) 'changes the selected item in the combo box
        End If

        setBoard()
        setTurnLabel()
    End Sub
#End Region

#Region "Turn Label"
    Private Sub setTurnLabel()
        ' The stats labels keep their old text when the list is empty.
        If Players.Count > 0 Then
            lblMyWins.Text = Convert.ToString(Players.Wins(cboPlayers.SelectedIndex))
            lblMyLoses.Text = Convert.ToString(Players.Loses(cboPlayers.SelectedIndex))
        End If

        If playersTurn = True Then
            ' With no selection the turn label is left empty instead of indexing Players.Names.
            If cboPlayers.SelectedItem Is Nothing Then
                lblCurrentTurn.Text = Nothing
            Else
                lblCurrentTurn.Text = Players.Names(cboPlayers.SelectedIndex) + "'s Turn"
            End If
        Else
            lblCurrentTurn.Text = "Computer's Turn"
        End If
    End Sub
#End Region

#Region "Edit Menu - Add Player"
    Private Sub mnuMainEditAddPlayer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainEditAddPlayer.Click
        'Do the processing when Edit -> Add Player is clicked
        Dim addplayer As New frmAddPlayer

        ' Only an OK result rebuilds the list. The new player is taken to be the last entry in
        ' Players.
        If addplayer.ShowDialog() = DialogResult.OK Then
            'refresh the list of players in the combo box
            cboPlayers.Items.Clear()

            If Players.Count > 0 Then
                'Filter player names into the combo box
                Dim x As Integer
                For x = 0 To (Players.Count - 1)
                    cboPlayers.Items.Add(Players.Names(x))
                Next
                ' Selecting the last entry raises SelectedIndexChanged, which starts a new game
                ' for that player.
                cboPlayers.SelectedItem = cboPlayers.Items(Players.Count - 1) 'changes the selected item in the combo box
            End If
        End If

        addplayer.Close()
        addplayer.Dispose()
    End Sub
#End Region

#Region "Player Combo Box Items"
    ''' <summary>
    ''' Any change of player ends the game in progress without recording a result. The board clears
    ''' and the human moves first.
    ''' </summary>
    Private Sub cboPlayers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPlayers.SelectedIndexChanged
        lblMyWins.Text = Convert.ToString(Players.Wins(cboPlayers.SelectedIndex))
        lblMyLoses.Text = Convert.ToString(Players.Loses(cboPlayers.SelectedIndex))

        'Stuff to do at beginning of game
        gameover = False
        playersTurn = True
        MyBoard.ClearBoard(MyBoard)
        setBoard()
        setTurnLabel()
    End Sub
#End Region

#Region " Help Stuff "
    Private Sub mnuMainHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainHelpAbout.Click
        Dim about As New frmAbout
        ' ShowDialog blocks until the window closes, so Close and Dispose run only afterwards.
        about.ShowDialog()
        about.Close()
        about.Dispose()
    End Sub

    Private Sub mnuMainHelpInstructions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainHelpInstructions.Click
        Dim inst As New frmInstructions
        ' The same modal show, close and dispose steps as the About window.
        inst.ShowDialog()
        inst.Close()
        inst.Dispose()
    End Sub
#End Region

#Region "Row Clicks"
    ''' <summary>
    ''' The three checks must all pass, in this order: a game is live, it is the player's turn, and
    ''' the cell is empty. A click on a filled cell or during the computer's turn changes nothing.
    ''' </summary>
    Private Sub row10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles row10.Click
        If gameover = False Then
            If playersTurn = True Then
                If MyBoard.Row1(0) = Board.Tiles.EMPTY Then
                    MyBoard.Row1(0) = Board.Tiles.PLAYER
                    row10.Image = xPic.Image
                    ' Clearing the turn before AfterTurnProcesses is what makes that method play
                    ' the computer's reply.
                    playersTurn = False

                    AfterTurnProcesses()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' This follows the row10 pattern for MyBoard.Row1(1).
    ''' </summary>
    Private Sub row11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles row11.Click
        If gameover = False Then
            If playersTurn = True Then
                If MyBoard.Row1(1) = Board.Tiles.EMPTY Then
                    MyBoard.Row1(1) = Board.Tiles.PLAYER
                    row11.Image = xPic.Image
                    playersTurn = False

                    AfterTurnProcesses()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' This follows the row10 pattern for MyBoard.Row1(2).
    ''' </summary>
    Private Sub row12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles row12.Click
        If gameover = False Then
            If playersTurn = True Then
                If MyBoard.Row1(2) = Board.Tiles.EMPTY Then
                    MyBoard.Row1(2) = Board.Tiles.PLAYER
                    row12.Image = xPic.Image
                    playersTurn = False

                    AfterTurnProcesses()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' This follows the row10 pattern for the second row, column 0.
    ''' </summary>
    Private Sub row20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles row20.Click
        If gameover = False Then
            If playersTurn = True Then
                If MyBoard.Row2(0) = Board.Tiles.EMPTY Then
                    MyBoard.Row2(0) = Board.Tiles.PLAYER
                    row20.Image = xPic.Image
                    playersTurn = False

                    AfterTurnProcesses()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The centre cell, MyBoard.Row2(1), uses the same guarded steps.
    ''' </summary>
    Private Sub row21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles row21.Click
        If gameover = False Then
            If playersTurn = True Then
                If MyBoard.Row2(1) = Board.Tiles.EMPTY Then
                    MyBoard.Row2(1) = Board.Tiles.PLAYER
                    row21.Image = xPic.Image
                    playersTurn = False

                    AfterTurnProcesses()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' This follows the row10 pattern for MyBoard.Row2(2).
    ''' </summary>
    Private Sub row22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles row22.Click
        If gameover = False Then
            If playersTurn = True Then
                If MyBoard.Row2(2) = Board.Tiles.EMPTY Then
                    MyBoard.Row2(2) = Board.Tiles.PLAYER
                    row22.Image = xPic.Image
                    playersTurn = False

                    AfterTurnProcesses()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' This follows the row10 pattern for the third row, column 0.
    ''' </summary>
    Private Sub row30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles row30.Click
        If gameover = False Then
            If playersTurn = True Then
                If MyBoard.Row3(0) = Board.Tiles.EMPTY Then
                    MyBoard.Row3(0) = Board.Tiles.PLAYER
                    row30.Image = xPic.Image
                    playersTurn = False

                    AfterTurnProcesses()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' This follows the row10 pattern for MyBoard.Row3(1).
    ''' </summary>
    Private Sub row31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles row31.Click
        If gameover = False Then
            If playersTurn = True Then
                If MyBoard.Row3(1) = Board.Tiles.EMPTY Then
                    MyBoard.Row3(1) = Board.Tiles.PLAYER
                    row31.Image = xPic.Image
                    playersTurn = False

                    AfterTurnProcesses()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' This follows the row10 pattern for MyBoard.Row3(2).
    ''' </summary>
    Private Sub row32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles row32.Click
        If gameover = False Then
            If playersTurn = True Then
                If MyBoard.Row3(2) = Board.Tiles.EMPTY Then
                    MyBoard.Row3(2) = Board.Tiles.PLAYER
                    row32.Image = xPic.Image
                    playersTurn = False

                    AfterTurnProcesses()
                End If
            End If
        End If
    End Sub
#End Region

#Region "Print a List of Players"
    ''' <summary>
    ''' All players are drawn in a single call. HasMorePages is never set, so the output is one
    ''' page.
    ''' </summary>
    Private Sub printDoc_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles printDoc.PrintPage
        'Print the player info in the list
        'Load the data into a message to send to the printer
        Dim printFont As New Font("Verdana", 12, FontStyle.Bold) 'For the font we are going to use.
        Dim printString As String
        ' Vertical positions start at the page top, not at the top margin. Only the left edge uses
        ' MarginBounds.
        Dim vertIndent As Integer = 0   'how far down the page to print the message
        'go through all the players and print their names and scores
        Dim count As Integer = 0
        ' The indent grows before each draw, so the first line sits one line height down. For
        ' example, a font height of 19.4 gives CInt(20.4) = 20, so lines fall at y = 20, 40 and
        ' 60.
        For count = 0 To (Players.Count - 1)
            'count up the indent
            vertIndent += CInt(printFont.GetHeight + 1)
            ' Each line reads like "Player: name  Wins: 3  Loses: 1", using the same index into
            ' all three Players lists.
            printString = "Player: " & Players.Names(count) & "  Wins: " & CStr(Players.Wins(count)) & "  Loses: " & CStr(Players.Loses(count))
            e.Graphics.DrawString(printString, printFont, System.Drawing.Brushes.Black, e.MarginBounds.Left, vertIndent)
        Next
        'count up the indent
        vertIndent += CInt(printFont.GetHeight + 3)
        ' The font is created on every page event and released here.
        printFont.Dispose()
    End Sub
#End Region

#Region "Remove Player"
    Private Sub mnuMainEditRemovePlayer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainEditRemovePlayer.Click
        ' With no players nothing is selected, so there is no one to remove.
        If cboPlayers.SelectedIndex = -1 Then Exit Sub
        ' The question names the selected player in both the text and the caption. Removal happens
        ' only on OK.
        If MessageBox.Show("Are you sure you want to remove " & Players.Names(cboPlayers.SelectedIndex) & "?", "Remove " & Players.Names(cboPlayers.SelectedIndex) & "?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
            Players.RemovePlayer(cboPlayers.SelectedIndex)

            'refresh the list of players in the combo box
            cboPlayers.Items.Clear()

            If Players.Count > 0 Then
                'Filter player names into the combo box
                Dim x As Integer
                For x = 0 To (Players.Count - 1)
                    cboPlayers.Items.Add(Players.Names(x))
                Next
                ' After a removal the last remaining player is selected, not a neighbour of the
                ' removed one.
                cboPlayers.SelectedItem = cboPlayers.Items(Players.Count - 1) 'changes the selected item in the combo box
            End If
            ' With no players left, gameover is False but playersTurn is also False. Because every
            ' tile click requires playersTurn to be True, the board stays locked until a player is
            ' added.
            If Players.Count = 0 Then
                gameover = False
                playersTurn = False
            End If
        End If
    End Sub
#End Region

#Region "Before Closing"
    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' The player list is saved on every close, including the File > Exit path.
        Players.Save()
    End Sub
#End Region

End Class
End Namespace
