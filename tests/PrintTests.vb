Namespace Tic_Tac_Toe
''' <summary>Needs the default printer to be Debian's cups-pdf, which writes each job to ~/PDF.</summary>
Public Class PrintTests
    Inherits GameTest

    <Fact>
    Public Sub PrintPlayerListPrintsEveryPlayerWithTheirScore()
        Players.AddPlayer("Ann")
        Players.AddPlayer("Bob")
        Players.AddWin("Ann")
        Players.AddLose("Bob")
        Players.AddLose("Bob")
        Players.Save()
        Start()
        ' The folder is created up front so that GetFiles does not fail before the first print job
        ' arrives.
        Dim folder As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        IO.Directory.CreateDirectory(folder)
        ' Files present before printing are excluded below, so only the new job is read and later
        ' deleted.
        Dim before() As String = IO.Directory.GetFiles(folder, "*.pdf")
        Game.mnuMainFilePrintPlayerList.PerformClick()
        Dim text As String = ""
        Dim waited As New Stopwatch
        waited.Start()
        ' The loop polls every half second for up to 60 seconds until Bob, the last player, shows
        ' in the extracted text. pdftotext with "-" writes the text to standard output.
        While Not text.Contains("Bob") AndAlso waited.Elapsed.TotalSeconds < 60
            Threading.Thread.Sleep(500)
            For Each pdf As String In IO.Directory.GetFiles(folder, "*.pdf").Except(before)
                Using reader As Process = Process.Start(New ProcessStartInfo("pdftotext", """" & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                    text = reader.StandardOutput.ReadToEnd()
                End Using
            Next
        End While
        For Each pdf As String In IO.Directory.GetFiles(folder, "*.pdf").Except(before)
            IO.File.Delete(pdf)
        Next
        ' \s+ accepts any spaces or line breaks that the PDF puts between the fields.
        Assert.Matches("Player: Ann\s+Wins: 1\s+Loses: 0", text)
        Assert.Matches("Player: Bob\s+Wins: 0\s+Loses: 2", text)
    End Sub
End Class
End Namespace
