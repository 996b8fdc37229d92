<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
Namespace Tic_Tac_Toe
''' <summary>
''' Base of the tests: each starts with no game.save and an empty player list, and removes the
''' save file and the game window that it leaves.
''' </summary>
Public MustInherit Class GameTest
    Implements IDisposable

    Protected Shared ReadOnly SavePath As String = Application.StartupPath & "\\game.save"
    Protected Game As frmMain

    Protected Sub New()
        IO.File.Delete(SavePath)
        Players.Load()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Game IsNot Nothing Then Game.Dispose()
        IO.File.Delete(SavePath)
    End Sub

    ''' <summary>Starts the game as Sub Main does, reading the save file in frmMain_Load.</summary>
    Protected Sub Start()
        Game = New frmMain
        Game.Show()
    End Sub

    ''' <summary>Writes these players to game.save, as an earlier session leaves them.</summary>
    Protected Shared Sub Saved(ParamArray names() As String)
        For Each name As String In names
            Players.AddPlayer(name)
        Next
        Players.Save()
    End Sub

    ''' <summary>Clicks a tile as the mouse does.</summary>
    Protected Shared Sub Click(tile As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(tile, {EventArgs.Empty})
    End Sub

    Protected Function Tiles() As PictureBox()
        Return {Game.row10, Game.row11, Game.row12, Game.row20, Game.row21, Game.row22, Game.row30, Game.row31, Game.row32}
    End Function

    ''' <summary>The game's own board, set from three rows of X, O and . (empty).</summary>
    Protected Sub Arrange(ParamArray rows() As String)
        Fill(DirectCast(GetType(frmMain).GetField("MyBoard", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(Game), Board), rows)
    End Sub

    Friend Shared Function Fill(b As Board, ParamArray rows() As String) As Board
        Dim all()() As Board.Tiles = {b.Row1, b.Row2, b.Row3}
        For r As Integer = 0 To 2
            For c As Integer = 0 To 2
                all(r)(c) = If(rows(r)(c) = "X"c, Board.Tiles.PLAYER, If(rows(r)(c) = "O"c, Board.Tiles.COMPUTER, Board.Tiles.EMPTY))
            Next
        Next
        Return b
    End Function

    ''' <summary>
    ''' Runs act and answers each modal window that it opens, in turn, with the next of answers, as
    ''' a user would. A window with no answer left is closed and fails the test. Returns the
    ''' captions of the windows answered.
    ''' </summary>
    Protected Shared Function Answer(act As Action, ParamArray answers() As Action(Of Form)) As String()
        Dim pending As New Queue(Of Action(Of Form))(answers)
        Dim captions As New List(Of String)
        Dim failure As Exception = Nothing
        Dim waiting As Boolean = False
        Dim ticker As New Timer With {.Interval = 20}
        AddHandler ticker.Tick,
            Sub()
                If waiting OrElse Application.OpenForms.Count = 0 Then Return
                Dim top As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                If Not top.Modal OrElse top.DialogResult <> DialogResult.None Then Return
                captions.Add(top.Text)
                If pending.Count = 0 Then
                    failure = New InvalidOperationException("Unexpected window: " & top.Text)
                    top.Close()
                    Return
                End If
                Dim answerIt As Action(Of Form) = pending.Dequeue()
                waiting = True
                top.BeginInvoke(New MethodInvoker(
                    Sub()
                        waiting = False
                        Try
                            answerIt(top)
                        Catch ex As Exception
                            failure = ex
                            top.Close()
                        End Try
                    End Sub))
            End Sub
        ticker.Start()
        Try
            act()
        Finally
            ticker.Dispose()
        End Try
        If failure IsNot Nothing Then Throw New Exception("A window was not answered", failure)
        Assert.Empty(pending)
        Return captions.ToArray()
    End Function

    ''' <summary>Presses the button with this text, as on a message box.</summary>
    Protected Shared Function Press(text As String) As Action(Of Form)
        Return Sub(f) f.Controls.OfType(Of Button)().First(Function(b) b.Text = text).PerformClick()
    End Function

    ''' <summary>Types a name into Add Player and presses Add.</summary>
    Protected Shared Function Typing(name As String) As Action(Of Form)
        Return Sub(f)
                   DirectCast(f, frmAddPlayer).txtBoxName.Text = name
                   DirectCast(f, frmAddPlayer).btnAdd.PerformClick()
               End Sub
    End Function
End Class
End Namespace
