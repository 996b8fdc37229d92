Namespace Tic_Tac_Toe
Public Class frmInstructions

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmInstructions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' lblInstructions gets no text in the designer, so it stays blank until this Load handler
        ' runs.
        lblInstructions.Text = "The objective of Tic-Tac-Toe is to get 3 in a row. Click in any square to place your X but be careful to not let the computer get a match with its O."
    End Sub
End Class
End Namespace
