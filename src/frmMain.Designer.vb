Namespace Tic_Tac_Toe
Partial Class frmMain
    Inherits System.Windows.Forms.Form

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

    Friend WithEvents mnuMain As System.Windows.Forms.MainMenu
    Friend WithEvents mnuMainFile As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMainFileSeparator As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMainFileSavePlayerList As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMainFilePrintPlayerList As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMainFileExit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMainEdit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMainEditAddPlayer As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMainHelp As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMainHelpInstructions As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMainHelpAbout As System.Windows.Forms.MenuItem
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents grpScoreBoard As System.Windows.Forms.GroupBox
    Friend WithEvents lblPlayer As System.Windows.Forms.Label
    Friend WithEvents cboPlayers As System.Windows.Forms.ComboBox
    Friend WithEvents lblWins As System.Windows.Forms.Label
    Friend WithEvents lblLoses As System.Windows.Forms.Label
    Friend WithEvents lblMyWins As System.Windows.Forms.Label
    Friend WithEvents lblMyLoses As System.Windows.Forms.Label
    Friend WithEvents lblTurn As System.Windows.Forms.Label
    Friend WithEvents lblCurrentTurn As System.Windows.Forms.Label
    Friend WithEvents xPic As System.Windows.Forms.PictureBox
    Friend WithEvents oPic As System.Windows.Forms.PictureBox
    Friend WithEvents rightVerticalDivider As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents leftVerticalDivider As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents topHorizontalDivider As System.Windows.Forms.Panel
    Friend WithEvents bottomHorizontalDivider As System.Windows.Forms.Panel
    Friend WithEvents row10 As System.Windows.Forms.PictureBox
    Friend WithEvents row11 As System.Windows.Forms.PictureBox
    Friend WithEvents row20 As System.Windows.Forms.PictureBox
    Friend WithEvents row21 As System.Windows.Forms.PictureBox
    Friend WithEvents row30 As System.Windows.Forms.PictureBox
    Friend WithEvents row31 As System.Windows.Forms.PictureBox
    Friend WithEvents row12 As System.Windows.Forms.PictureBox
    Friend WithEvents row22 As System.Windows.Forms.PictureBox
    Friend WithEvents row32 As System.Windows.Forms.PictureBox
    Friend WithEvents printDoc As System.Drawing.Printing.PrintDocument
    Friend WithEvents mnuMainEditRemovePlayer As System.Windows.Forms.MenuItem

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.mnuMain = New System.Windows.Forms.MainMenu
        Me.mnuMainFile = New System.Windows.Forms.MenuItem
        Me.mnuMainFileSavePlayerList = New System.Windows.Forms.MenuItem
        Me.mnuMainFilePrintPlayerList = New System.Windows.Forms.MenuItem
        Me.mnuMainFileSeparator = New System.Windows.Forms.MenuItem
        Me.mnuMainFileExit = New System.Windows.Forms.MenuItem
        Me.mnuMainEdit = New System.Windows.Forms.MenuItem
        Me.mnuMainEditAddPlayer = New System.Windows.Forms.MenuItem
        Me.mnuMainHelp = New System.Windows.Forms.MenuItem
        Me.mnuMainHelpInstructions = New System.Windows.Forms.MenuItem
        Me.mnuMainHelpAbout = New System.Windows.Forms.MenuItem
        Me.lblTitle = New System.Windows.Forms.Label
        Me.grpScoreBoard = New System.Windows.Forms.GroupBox
        Me.lblCurrentTurn = New System.Windows.Forms.Label
        Me.lblTurn = New System.Windows.Forms.Label
        Me.lblMyLoses = New System.Windows.Forms.Label
        Me.lblMyWins = New System.Windows.Forms.Label
        Me.lblLoses = New System.Windows.Forms.Label
        Me.lblWins = New System.Windows.Forms.Label
        Me.cboPlayers = New System.Windows.Forms.ComboBox
        Me.lblPlayer = New System.Windows.Forms.Label
        Me.xPic = New System.Windows.Forms.PictureBox
        Me.oPic = New System.Windows.Forms.PictureBox
        Me.rightVerticalDivider = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.leftVerticalDivider = New System.Windows.Forms.Panel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.topHorizontalDivider = New System.Windows.Forms.Panel
        Me.bottomHorizontalDivider = New System.Windows.Forms.Panel
        Me.row10 = New System.Windows.Forms.PictureBox
        Me.row11 = New System.Windows.Forms.PictureBox
        Me.row20 = New System.Windows.Forms.PictureBox
        Me.row21 = New System.Windows.Forms.PictureBox
        Me.row30 = New System.Windows.Forms.PictureBox
        Me.row31 = New System.Windows.Forms.PictureBox
        Me.row12 = New System.Windows.Forms.PictureBox
        Me.row22 = New System.Windows.Forms.PictureBox
        Me.row32 = New System.Windows.Forms.PictureBox
        Me.printDoc = New System.Drawing.Printing.PrintDocument
        Me.mnuMainEditRemovePlayer = New System.Windows.Forms.MenuItem
        Me.grpScoreBoard.SuspendLayout()
        Me.rightVerticalDivider.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.leftVerticalDivider.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuMainFile, Me.mnuMainEdit, Me.mnuMainHelp})
        '
        'mnuMainFile
        '
        Me.mnuMainFile.Index = 0
        Me.mnuMainFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuMainFileSavePlayerList, Me.mnuMainFilePrintPlayerList, Me.mnuMainFileSeparator, Me.mnuMainFileExit})
        Me.mnuMainFile.Text = "&File"
        '
        'mnuMainFileSavePlayerList
        '
        Me.mnuMainFileSavePlayerList.Index = 0
        Me.mnuMainFileSavePlayerList.Text = "&Save Player List"
        '
        'mnuMainFilePrintPlayerList
        '
        Me.mnuMainFilePrintPlayerList.Index = 1
        Me.mnuMainFilePrintPlayerList.Text = "&Print Player List"
        '
        'mnuMainFileSeparator
        '
        Me.mnuMainFileSeparator.Index = 2
        Me.mnuMainFileSeparator.Text = "-"
        '
        'mnuMainFileExit
        '
        Me.mnuMainFileExit.Index = 3
        Me.mnuMainFileExit.Text = "E&xit"
        '
        'mnuMainEdit
        '
        Me.mnuMainEdit.Index = 1
        Me.mnuMainEdit.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuMainEditAddPlayer, Me.mnuMainEditRemovePlayer})
        Me.mnuMainEdit.Text = "&Edit"
        '
        'mnuMainEditAddPlayer
        '
        Me.mnuMainEditAddPlayer.Index = 0
        Me.mnuMainEditAddPlayer.Text = "&Add Player"
        '
        'mnuMainHelp
        '
        Me.mnuMainHelp.Index = 2
        Me.mnuMainHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuMainHelpInstructions, Me.mnuMainHelpAbout})
        Me.mnuMainHelp.Text = "&Help"
        '
        'mnuMainHelpInstructions
        '
        Me.mnuMainHelpInstructions.Index = 0
        Me.mnuMainHelpInstructions.Text = "&Instructions"
        '
        'mnuMainHelpAbout
        '
        Me.mnuMainHelpAbout.Index = 1
        Me.mnuMainHelpAbout.Text = "&About"
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(112, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(256, 48)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Tic-Tac-Toe"
        '
        'grpScoreBoard
        '
        Me.grpScoreBoard.Controls.Add(Me.lblCurrentTurn)
        Me.grpScoreBoard.Controls.Add(Me.lblTurn)
        Me.grpScoreBoard.Controls.Add(Me.lblMyLoses)
        Me.grpScoreBoard.Controls.Add(Me.lblMyWins)
        Me.grpScoreBoard.Controls.Add(Me.lblLoses)
        Me.grpScoreBoard.Controls.Add(Me.lblWins)
        Me.grpScoreBoard.Controls.Add(Me.cboPlayers)
        Me.grpScoreBoard.Controls.Add(Me.lblPlayer)
        Me.grpScoreBoard.Location = New System.Drawing.Point(0, 48)
        Me.grpScoreBoard.Name = "grpScoreBoard"
        Me.grpScoreBoard.Size = New System.Drawing.Size(152, 288)
        Me.grpScoreBoard.TabIndex = 1
        Me.grpScoreBoard.TabStop = False
        Me.grpScoreBoard.Text = "Score Board"
        '
        'lblCurrentTurn
        '
        Me.lblCurrentTurn.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentTurn.Location = New System.Drawing.Point(8, 216)
        Me.lblCurrentTurn.Name = "lblCurrentTurn"
        Me.lblCurrentTurn.Size = New System.Drawing.Size(136, 23)
        Me.lblCurrentTurn.TabIndex = 7
        Me.lblCurrentTurn.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTurn
        '
        Me.lblTurn.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTurn.Location = New System.Drawing.Point(24, 192)
        Me.lblTurn.Name = "lblTurn"
        Me.lblTurn.Size = New System.Drawing.Size(96, 23)
        Me.lblTurn.TabIndex = 6
        Me.lblTurn.Text = "Who's Turn:"
        '
        'lblMyLoses
        '
        Me.lblMyLoses.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMyLoses.Location = New System.Drawing.Point(88, 144)
        Me.lblMyLoses.Name = "lblMyLoses"
        Me.lblMyLoses.Size = New System.Drawing.Size(40, 23)
        Me.lblMyLoses.TabIndex = 5
        Me.lblMyLoses.Text = "0"
        Me.lblMyLoses.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMyWins
        '
        Me.lblMyWins.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMyWins.Location = New System.Drawing.Point(16, 144)
        Me.lblMyWins.Name = "lblMyWins"
        Me.lblMyWins.Size = New System.Drawing.Size(40, 23)
        Me.lblMyWins.TabIndex = 4
        Me.lblMyWins.Text = "0"
        Me.lblMyWins.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLoses
        '
        Me.lblLoses.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoses.Location = New System.Drawing.Point(88, 120)
        Me.lblLoses.Name = "lblLoses"
        Me.lblLoses.Size = New System.Drawing.Size(48, 23)
        Me.lblLoses.TabIndex = 3
        Me.lblLoses.Text = "Loses"
        '
        'lblWins
        '
        Me.lblWins.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWins.Location = New System.Drawing.Point(16, 120)
        Me.lblWins.Name = "lblWins"
        Me.lblWins.Size = New System.Drawing.Size(48, 23)
        Me.lblWins.TabIndex = 2
        Me.lblWins.Text = "Wins"
        '
        'cboPlayers
        '
        Me.cboPlayers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPlayers.Location = New System.Drawing.Point(16, 64)
        Me.cboPlayers.Name = "cboPlayers"
        Me.cboPlayers.Size = New System.Drawing.Size(121, 21)
        Me.cboPlayers.TabIndex = 1
        '
        'lblPlayer
        '
        Me.lblPlayer.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlayer.Location = New System.Drawing.Point(16, 40)
        Me.lblPlayer.Name = "lblPlayer"
        Me.lblPlayer.Size = New System.Drawing.Size(64, 23)
        Me.lblPlayer.TabIndex = 0
        Me.lblPlayer.Text = "Player"
        '
        'xPic
        '
        Me.xPic.Image = CType(resources.GetObject("xPic.Image"), System.Drawing.Image)
        Me.xPic.Location = New System.Drawing.Point(24, 0)
        Me.xPic.Name = "xPic"
        Me.xPic.Size = New System.Drawing.Size(56, 50)
        Me.xPic.TabIndex = 2
        Me.xPic.TabStop = False
        '
        'oPic
        '
        Me.oPic.Image = CType(resources.GetObject("oPic.Image"), System.Drawing.Image)
        Me.oPic.Location = New System.Drawing.Point(408, 0)
        Me.oPic.Name = "oPic"
        Me.oPic.Size = New System.Drawing.Size(56, 50)
        Me.oPic.TabIndex = 3
        Me.oPic.TabStop = False
        '
        'rightVerticalDivider
        '
        Me.rightVerticalDivider.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.rightVerticalDivider.Controls.Add(Me.Panel2)
        Me.rightVerticalDivider.Controls.Add(Me.Panel1)
        Me.rightVerticalDivider.Location = New System.Drawing.Point(376, 64)
        Me.rightVerticalDivider.Name = "rightVerticalDivider"
        Me.rightVerticalDivider.Size = New System.Drawing.Size(8, 240)
        Me.rightVerticalDivider.TabIndex = 4
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Location = New System.Drawing.Point(8, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(8, 240)
        Me.Panel2.TabIndex = 6
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Panel3.Location = New System.Drawing.Point(8, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(8, 240)
        Me.Panel3.TabIndex = 5
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Panel1.Location = New System.Drawing.Point(8, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(8, 240)
        Me.Panel1.TabIndex = 5
        '
        'leftVerticalDivider
        '
        Me.leftVerticalDivider.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.leftVerticalDivider.Controls.Add(Me.Panel5)
        Me.leftVerticalDivider.Controls.Add(Me.Panel7)
        Me.leftVerticalDivider.Location = New System.Drawing.Point(280, 64)
        Me.leftVerticalDivider.Name = "leftVerticalDivider"
        Me.leftVerticalDivider.Size = New System.Drawing.Size(8, 240)
        Me.leftVerticalDivider.TabIndex = 5
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Panel5.Controls.Add(Me.Panel6)
        Me.Panel5.Location = New System.Drawing.Point(8, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(8, 240)
        Me.Panel5.TabIndex = 6
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Panel6.Location = New System.Drawing.Point(8, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(8, 240)
        Me.Panel6.TabIndex = 5
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Panel7.Location = New System.Drawing.Point(8, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(8, 240)
        Me.Panel7.TabIndex = 5
        '
        'topHorizontalDivider
        '
        Me.topHorizontalDivider.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.topHorizontalDivider.Location = New System.Drawing.Point(208, 128)
        Me.topHorizontalDivider.Name = "topHorizontalDivider"
        Me.topHorizontalDivider.Size = New System.Drawing.Size(248, 8)
        Me.topHorizontalDivider.TabIndex = 6
        '
        'bottomHorizontalDivider
        '
        Me.bottomHorizontalDivider.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.bottomHorizontalDivider.Location = New System.Drawing.Point(208, 224)
        Me.bottomHorizontalDivider.Name = "bottomHorizontalDivider"
        Me.bottomHorizontalDivider.Size = New System.Drawing.Size(248, 8)
        Me.bottomHorizontalDivider.TabIndex = 7
        '
        'row10
        '
        Me.row10.Location = New System.Drawing.Point(216, 72)
        Me.row10.Name = "row10"
        Me.row10.Size = New System.Drawing.Size(56, 50)
        Me.row10.TabIndex = 8
        Me.row10.TabStop = False
        '
        'row11
        '
        Me.row11.Location = New System.Drawing.Point(304, 72)
        Me.row11.Name = "row11"
        Me.row11.Size = New System.Drawing.Size(56, 50)
        Me.row11.TabIndex = 9
        Me.row11.TabStop = False
        '
        'row20
        '
        Me.row20.Location = New System.Drawing.Point(216, 152)
        Me.row20.Name = "row20"
        Me.row20.Size = New System.Drawing.Size(56, 50)
        Me.row20.TabIndex = 10
        Me.row20.TabStop = False
        '
        'row21
        '
        Me.row21.Location = New System.Drawing.Point(304, 152)
        Me.row21.Name = "row21"
        Me.row21.Size = New System.Drawing.Size(56, 50)
        Me.row21.TabIndex = 11
        Me.row21.TabStop = False
        '
        'row30
        '
        Me.row30.Location = New System.Drawing.Point(216, 248)
        Me.row30.Name = "row30"
        Me.row30.Size = New System.Drawing.Size(56, 50)
        Me.row30.TabIndex = 12
        Me.row30.TabStop = False
        '
        'row31
        '
        Me.row31.Location = New System.Drawing.Point(304, 248)
        Me.row31.Name = "row31"
        Me.row31.Size = New System.Drawing.Size(56, 50)
        Me.row31.TabIndex = 13
        Me.row31.TabStop = False
        '
        'row12
        '
        Me.row12.Location = New System.Drawing.Point(400, 72)
        Me.row12.Name = "row12"
        Me.row12.Size = New System.Drawing.Size(56, 50)
        Me.row12.TabIndex = 14
        Me.row12.TabStop = False
        '
        'row22
        '
        Me.row22.Location = New System.Drawing.Point(400, 152)
        Me.row22.Name = "row22"
        Me.row22.Size = New System.Drawing.Size(56, 50)
        Me.row22.TabIndex = 15
        Me.row22.TabStop = False
        '
        'row32
        '
        Me.row32.Location = New System.Drawing.Point(400, 248)
        Me.row32.Name = "row32"
        Me.row32.Size = New System.Drawing.Size(56, 50)
        Me.row32.TabIndex = 16
        Me.row32.TabStop = False
        '
        'mnuMainEditRemovePlayer
        '
        Me.mnuMainEditRemovePlayer.Index = 1
        Me.mnuMainEditRemovePlayer.Text = "&Remove Player"
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(504, 321)
        Me.Controls.Add(Me.row32)
        Me.Controls.Add(Me.row22)
        Me.Controls.Add(Me.row12)
        Me.Controls.Add(Me.row31)
        Me.Controls.Add(Me.row30)
        Me.Controls.Add(Me.row21)
        Me.Controls.Add(Me.row20)
        Me.Controls.Add(Me.row11)
        Me.Controls.Add(Me.row10)
        Me.Controls.Add(Me.bottomHorizontalDivider)
        Me.Controls.Add(Me.topHorizontalDivider)
        Me.Controls.Add(Me.leftVerticalDivider)
        Me.Controls.Add(Me.rightVerticalDivider)
        Me.Controls.Add(Me.oPic)
        Me.Controls.Add(Me.xPic)
        Me.Controls.Add(Me.grpScoreBoard)
        Me.Controls.Add(Me.lblTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Menu = Me.mnuMain
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tic-Tac-Toe"
        Me.grpScoreBoard.ResumeLayout(False)
        Me.rightVerticalDivider.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.leftVerticalDivider.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
