Namespace Tic_Tac_Toe
Public Class Players
    '   Using System.Xml to store Players info is not possible for complicated
    '     hierarchy structures like those in PlayerData as of Feb 9,2001. It does
    '     not deserealize Hierarchies wich are stored in structures in ArrayLists.
    '     Using XmlSerealizer is not possible for class hierarchies which are not
    '     readonly. So using System.Runtime.Serialization.Formatters.Binary was the
    '     best way to do it. The only prob is that .net does not do good with binary
    '     files, it does not Load it in a ArrayList, type structure of internaldata
    '     when defined in class it says that it is a sub/function return type wich is not
    '     necessery for type efinitions. Finally I have to make Binary save/load
    '     and functions be defined rather than dims in class.
    '
    '   Make sure that when people win or lose, you do not add another state, like
    '   +=2 or something. my Game Program relies on 0 +1 and -1 for wins and loses.
#Region " Class Declaration "
    <Serializable()> Private Structure PlayerData
        Dim Name As String
        Dim Wins As Integer
        Dim Loses As Integer
    End Structure
    <Serializable()> Private Structure InternalData
        Dim _Players As ArrayList    'declaration of the array which stores players in programs memorry
    End Structure
    ''' <summary>
    ''' This is shared by every caller. _Players stays Nothing until Load runs, so Load must be
    ''' called before any other member.
    ''' </summary>
    Private Shared DataFile As InternalData

    'Only lets the save file create the types that belong to the player list.
    Private Class PlayerDataBinder
        Inherits System.Runtime.Serialization.SerializationBinder
        ''' <summary>
        ''' Types are matched on full name only and the assembly name is ignored. Any other type
        ''' throws, which stops the load.
        ''' </summary>
        Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
            ' Object() is listed because ArrayList stores its items as an object array when it is
            ' serialized.
            Dim allowed() As Type = {GetType(InternalData), GetType(PlayerData), GetType(ArrayList), GetType(Object())}
            For Each t As Type In allowed
                If t.FullName = typeName Then Return t
            Next
            Throw New System.Runtime.Serialization.SerializationException("Unexpected type in save file: " & typeName)
        End Function
    End Class
#End Region

    Public Shared Sub Load()
        ' With no save file the list stays empty. When the file exists, the loaded data replaces
        ' the whole of DataFile.
        DataFile._Players = New ArrayList     'make a new arraylist to store data.
        If System.IO.File.Exists(Application.StartupPath & "\\game.save") Then  'if file can be found.
            Dim DataStream As System.IO.FileStream
            DataStream = New System.IO.FileStream(Application.StartupPath & "\\game.save", IO.FileMode.OpenOrCreate, IO.FileAccess.Read)
            Dim SerializationObject As System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
            SerializationObject = New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
            SerializationObject.Binder = New PlayerDataBinder
            Try
                If IsNothing(DataStream) = False Then
                    DataFile = DirectCast(SerializationObject.Deserialize(DataStream), InternalData)  'The binary file serealization and it automatically says what type.
                End If
            Finally
                DataStream.Close()  'closed even when the file cannot be read, so a later save can open it.
            End Try
        End If
    End Sub

    Public Shared Sub Save()
        'The binary file serealization and it automatically says what type.
        Dim DataStream As System.IO.FileStream
        DataStream = New System.IO.FileStream(Application.StartupPath & "\\game.save", IO.FileMode.OpenOrCreate, IO.FileAccess.Write)
        Dim SerializationObject As System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        SerializationObject = New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        SerializationObject.Serialize(DataStream, DataFile)   'Serealize defined class stored arrayList hierarchy to DataStream.
        DataStream.Close()
    End Sub

    ''' <summary>
    ''' Names are not checked for duplicates, so the same name can be added twice.
    ''' </summary>
    Public Shared Sub AddPlayer(ByVal Name As String)
        Dim buff As PlayerData
        buff.Name = Name          'Write the name that was pased to buffer array
        buff.Wins = 0             'Write default Wins to the buffer array
        buff.Loses = 0            'Write default Loses to the buffer array
        DataFile._Players.Add(buff)
    End Sub

    Public Shared Sub RemovePlayer(ByVal Name As String)
        Dim buff As PlayerData
        For Each buff In DataFile._Players
            If buff.Name = Name Then  'Compare name with original name pased to function
                DataFile._Players.Remove(buff)  'if it equals then remove the player
                ' Leaving the loop here is required, because the list has just changed under the
                ' For Each and going on would throw. Only the first player with that name is
                ' removed.
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' i must be from 0 to Count - 1, as with every index-based member, or the ArrayList throws.
    ''' </summary>
    Public Shared Sub RemovePlayer(ByVal i As Integer)
        DataFile._Players.RemoveAt(i)
    End Sub

    Public Shared Sub AddWin(ByVal i As Integer)
        Dim buff As PlayerData
        ' PlayerData is a structure, so buff is a copy. The new count only takes effect once it is
        ' written back to the list below.
        buff = DataFile._Players.Item(i)  'Collect data on buffer variable
        buff.Wins += 1            'Add One to the Win count.
        DataFile._Players.Item(i) = buff    'return data to DataFile defined class hierarchy.
    End Sub
    Public Shared Sub AddWin(ByVal Name As String)
        Dim buff As PlayerData
        ' There is no early exit, so every player with this name gets the win. AddLose by name
        ' does the same.
        For i As Integer = 0 To DataFile._Players.Count - 1
            buff = DataFile._Players.Item(i)
            If buff.Name = Name Then
                buff.Wins += 1            'Add One to the Win count.
                DataFile._Players.Item(i) = buff
            End If
        Next
    End Sub

    Public Shared Sub AddLose(ByVal i As Integer)
        Dim buff As PlayerData
        buff = DataFile._Players.Item(i)  'Collect data on buffer variable
        buff.Loses += 1           'Add One to the Lose count
        DataFile._Players.Item(i) = buff    'Change data in DataFile defined class hierarchy.
    End Sub
    Public Shared Sub AddLose(ByVal Name As String)
        Dim buff As PlayerData
        For i As Integer = 0 To DataFile._Players.Count - 1
            buff = DataFile._Players.Item(i)
            If buff.Name = Name Then
                buff.Loses += 1           'Add One to the Lose count
                DataFile._Players.Item(i) = buff
            End If
        Next
    End Sub

    Public Shared ReadOnly Property Names(ByVal i As Integer) As String
        Get
            Dim buff As PlayerData
            buff = DataFile._Players.Item(i)  'return the player name
            Return buff.Name
        End Get
    End Property

    Public Shared ReadOnly Property Wins(ByVal i As Integer) As Integer
        Get
            Dim buff As PlayerData
            buff = DataFile._Players.Item(i)  'Return the player wins
            Return buff.Wins
        End Get
    End Property

    Public Shared ReadOnly Property Loses(ByVal i As Integer) As Integer
        Get
            Dim buff As PlayerData
            buff = DataFile._Players.Item(i)  'Collect data on buffer variable
            Return buff.Loses
        End Get
    End Property

    Public Shared ReadOnly Property Count() As Integer
        Get
            Return DataFile._Players.Count
        End Get
    End Property

End Class
End Namespace
