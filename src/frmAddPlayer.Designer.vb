Namespace Tic_Tac_Toe
Partial Public Class frmAddPlayer
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtBoxName As System.Windows.Forms.TextBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtBoxName = New System.Windows.Forms.TextBox
        Me.lblName = New System.Windows.Forms.Label
        Me.btnAdd = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'txtBoxName
        '
        Me.txtBoxName.Location = New System.Drawing.Point(48, 8)
        Me.txtBoxName.Name = "txtBoxName"
        Me.txtBoxName.Size = New System.Drawing.Size(168, 20)
        Me.txtBoxName.TabIndex = 0
        Me.txtBoxName.Text = ""
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(0, 8)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(40, 23)
        Me.lblName.TabIndex = 1
        Me.lblName.Text = "Name:"
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(224, 8)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(56, 24)
        Me.btnAdd.TabIndex = 2
        Me.btnAdd.Text = "Add"
        '
        'frmAddPlayer
        '
        Me.AcceptButton = Me.btnAdd
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(288, 37)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.txtBoxName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddPlayer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add Player"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
