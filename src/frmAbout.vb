Namespace Tic_Tac_Toe
Public Class frmAbout

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The label gets its text here at load, since the designer leaves it blank.
        Me.lblAbout.Text = "This Tic-Tac-Toe game was developed by Sam Rivers of riverstudio.example as a school project."
    End Sub
End Class
End Namespace
