' Stores a tic-tac-toe grid as three public three-element arrays of Tiles, one per row, which AI
' reads and writes directly by index. ClearBoard resets all nine squares to EMPTY, spaceLeft
' counts the empty squares in one row, and isFull reports whether no square is empty. AI uses
' spaceLeft to choose where the computer's tile goes and isFull to detect a tie.
Namespace Tic_Tac_Toe
Public Class Board
    ''' <summary>
    ''' EMPTY is the last member, so a blank square has the value 2, and PLAYER and COMPUTER are 0
    ''' and 1.
    ''' </summary>
    Enum Tiles
        PLAYER
        COMPUTER
        EMPTY
    End Enum
    Enum Rows
        Row1
        Row2
        Row3
    End Enum

    ''' <summary>
    ''' Index 0 is the left square of the row; each array starts EMPTY here, and the constructor
    ''' clears it again.
    ''' </summary>
    Public Row1() As Tiles = {Tiles.EMPTY, Tiles.EMPTY, Tiles.EMPTY}
    Public Row2() As Tiles = {Tiles.EMPTY, Tiles.EMPTY, Tiles.EMPTY}
    Public Row3() As Tiles = {Tiles.EMPTY, Tiles.EMPTY, Tiles.EMPTY}
    ''' <summary>
    ''' Works on the board passed in, which may be a different instance from the one it is called
    ''' on.
    ''' </summary>
    Sub ClearBoard(ByRef board As Board)
        board.Row1(0) = Tiles.EMPTY
        board.Row1(1) = Tiles.EMPTY
        board.Row1(2) = Tiles.EMPTY
        board.Row2(0) = Tiles.EMPTY
        board.Row2(1) = Tiles.EMPTY
        board.Row2(2) = Tiles.EMPTY
        board.Row3(0) = Tiles.EMPTY
        board.Row3(1) = Tiles.EMPTY
        board.Row3(2) = Tiles.EMPTY
    End Sub
    Sub New()
        Me.ClearBoard(Me)
    End Sub
    ''' <summary>
    ''' Returns 0 to 3; a value outside the Rows enum reaches Case Else and gives 0, which AI treats
    ''' the same as a full row.
    ''' </summary>
    Function spaceLeft(ByRef board As Board, ByVal row As Rows) As Integer
        Dim counter As Integer = 0
        Select Case row
            Case Rows.Row1
                If board.Row1(0) = Tiles.EMPTY Then
                    counter = counter + 1
                End If
                If board.Row1(1) = Tiles.EMPTY Then
                    counter = counter + 1
                End If
                If board.Row1(2) = Tiles.EMPTY Then
                    counter = counter + 1
                End If
                Return counter
            Case Rows.Row2
                If board.Row2(0) = Tiles.EMPTY Then
                    counter = counter + 1
                End If
                If board.Row2(1) = Tiles.EMPTY Then
                    counter = counter + 1
                End If
                If board.Row2(2) = Tiles.EMPTY Then
                    counter = counter + 1
                End If
                Return counter
            Case Rows.Row3
                If board.Row3(0) = Tiles.EMPTY Then
                    counter = counter + 1
                End If
                If board.Row3(1) = Tiles.EMPTY Then
                    counter = counter + 1
                End If
                If board.Row3(2) = Tiles.EMPTY Then
                    counter = counter + 1
                End If
                Return counter
            Case Else
                Return counter
        End Select
    End Function
    ''' <summary>
    ''' Reads the rows of the instance it is called on, scanning row 1 to row 3, and returns False
    ''' at the first EMPTY square; True means all nine squares hold a side.
    ''' </summary>
    Function isFull(ByRef board As Board) As Boolean
        If Me.Row1(0) = Tiles.EMPTY Then
            Return False
        ElseIf Me.Row1(1) = Tiles.EMPTY Then
            Return False
        ElseIf Me.Row1(2) = Tiles.EMPTY Then
            Return False
        ElseIf Me.Row2(0) = Tiles.EMPTY Then
            Return False
        ElseIf Me.Row2(1) = Tiles.EMPTY Then
            Return False
        ElseIf Me.Row2(2) = Tiles.EMPTY Then
            Return False
        ElseIf Me.Row3(0) = Tiles.EMPTY Then
            Return False
        ElseIf Me.Row3(1) = Tiles.EMPTY Then
            Return False
        ElseIf Me.Row3(2) = Tiles.EMPTY Then
            Return False
        End If
        Return True
    End Function
End Class
End Namespace
