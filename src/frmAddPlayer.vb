' Dialog that adds the typed name to Players only when no existing entry matches it, setting
' DialogResult to OK so the caller can tell that a name was added.
Namespace Tic_Tac_Toe
Public Class frmAddPlayer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim bAdd As Boolean = True
        ' The loop does not stop at the first match, so every matching entry shows its own
        ' warning.
        For I As Integer = 0 To Players.Count - 1
            If Players.Names(I) = txtBoxName.Text Then
                bAdd = False
                MessageBox.Show("The name you entered already exists. Please choose a different name", "Duplicate Name", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Next
        If bAdd = True Then
            Me.DialogResult = DialogResult.OK
            Players.AddPlayer(txtBoxName.Text)
        End If
    End Sub
End Class
End Namespace
