<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Table
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Table))
        Me.StatusArea = New System.Windows.Forms.RichTextBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.PlayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewGameToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeNamesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnterYourNameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnterWestNameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnterNorthNameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnterEastNameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewCardsPlayedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NumberWonLostToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteStatisticsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LblInfo = New System.Windows.Forms.Label()
        Me.LblSname = New System.Windows.Forms.Label()
        Me.lblWname = New System.Windows.Forms.Label()
        Me.CmdNextTrick = New System.Windows.Forms.Button()
        Me.LblEName = New System.Windows.Forms.Label()
        Me.LbNName = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LblWinLose = New System.Windows.Forms.Label()
        Me.LblWUnits = New System.Windows.Forms.Label()
        Me.LblSUnits = New System.Windows.Forms.Label()
        Me.LblTarget = New System.Windows.Forms.Label()
        Me.LblDummy = New System.Windows.Forms.Label()
        Me.DealerNorth = New System.Windows.Forms.Label()
        Me.DealerWest = New System.Windows.Forms.Label()
        Me.DealerEast = New System.Windows.Forms.Label()
        Me.DealerSouth = New System.Windows.Forms.Label()
        Me.EastPlayed = New System.Windows.Forms.PictureBox()
        Me.WestPlayed = New System.Windows.Forms.PictureBox()
        Me.NorthPlayed = New System.Windows.Forms.PictureBox()
        Me.SouthPlayed = New System.Windows.Forms.PictureBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.LblTheirTricks = New System.Windows.Forms.Label()
        Me.LblYourTricks = New System.Windows.Forms.Label()
        Me.LblLowHigh = New System.Windows.Forms.Label()
        Me.OptionsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeSpeedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FastToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MediumToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SlowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NoSoundToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FullSoundToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.EastPlayed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WestPlayed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NorthPlayed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SouthPlayed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusArea
        '
        Me.StatusArea.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.StatusArea.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StatusArea.CausesValidation = False
        Me.StatusArea.DetectUrls = False
        Me.StatusArea.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusArea.ForeColor = System.Drawing.Color.Black
        Me.StatusArea.Location = New System.Drawing.Point(601, 28)
        Me.StatusArea.Name = "StatusArea"
        Me.StatusArea.ReadOnly = True
        Me.StatusArea.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.StatusArea.Size = New System.Drawing.Size(220, 496)
        Me.StatusArea.TabIndex = 239
        Me.StatusArea.Text = "Cards Played"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.Orange
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PlayToolStripMenuItem, Me.HelpToolStripMenuItem, Me.ChangeNamesToolStripMenuItem, Me.AboutToolStripMenuItem1, Me.ViewCardsPlayedToolStripMenuItem, Me.OptionsToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(821, 24)
        Me.MenuStrip1.TabIndex = 240
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'PlayToolStripMenuItem
        '
        Me.PlayToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewGameToolStripMenuItem1, Me.ExitToolStripMenuItem1})
        Me.PlayToolStripMenuItem.Name = "PlayToolStripMenuItem"
        Me.PlayToolStripMenuItem.Size = New System.Drawing.Size(41, 20)
        Me.PlayToolStripMenuItem.Text = "Play"
        '
        'NewGameToolStripMenuItem1
        '
        Me.NewGameToolStripMenuItem1.Name = "NewGameToolStripMenuItem1"
        Me.NewGameToolStripMenuItem1.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.NewGameToolStripMenuItem1.Size = New System.Drawing.Size(151, 22)
        Me.NewGameToolStripMenuItem1.Text = "New Game"
        '
        'ExitToolStripMenuItem1
        '
        Me.ExitToolStripMenuItem1.Name = "ExitToolStripMenuItem1"
        Me.ExitToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.ExitToolStripMenuItem1.Size = New System.Drawing.Size(151, 22)
        Me.ExitToolStripMenuItem1.Text = "Exit"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.HelpToolStripMenuItem.Text = "Help-F1"
        '
        'ChangeNamesToolStripMenuItem
        '
        Me.ChangeNamesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.EnterYourNameToolStripMenuItem, Me.EnterWestNameToolStripMenuItem, Me.EnterNorthNameToolStripMenuItem, Me.EnterEastNameToolStripMenuItem})
        Me.ChangeNamesToolStripMenuItem.Name = "ChangeNamesToolStripMenuItem"
        Me.ChangeNamesToolStripMenuItem.Size = New System.Drawing.Size(100, 20)
        Me.ChangeNamesToolStripMenuItem.Text = "Change Names"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(170, 22)
        '
        'EnterYourNameToolStripMenuItem
        '
        Me.EnterYourNameToolStripMenuItem.Name = "EnterYourNameToolStripMenuItem"
        Me.EnterYourNameToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.EnterYourNameToolStripMenuItem.Text = "Enter your name"
        '
        'EnterWestNameToolStripMenuItem
        '
        Me.EnterWestNameToolStripMenuItem.Name = "EnterWestNameToolStripMenuItem"
        Me.EnterWestNameToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.EnterWestNameToolStripMenuItem.Text = "Enter West Name"
        '
        'EnterNorthNameToolStripMenuItem
        '
        Me.EnterNorthNameToolStripMenuItem.Name = "EnterNorthNameToolStripMenuItem"
        Me.EnterNorthNameToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.EnterNorthNameToolStripMenuItem.Text = "Enter North Name"
        '
        'EnterEastNameToolStripMenuItem
        '
        Me.EnterEastNameToolStripMenuItem.Name = "EnterEastNameToolStripMenuItem"
        Me.EnterEastNameToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.EnterEastNameToolStripMenuItem.Text = "Enter East Name"
        '
        'AboutToolStripMenuItem1
        '
        Me.AboutToolStripMenuItem1.Name = "AboutToolStripMenuItem1"
        Me.AboutToolStripMenuItem1.Size = New System.Drawing.Size(52, 20)
        Me.AboutToolStripMenuItem1.Text = "About"
        '
        'ViewCardsPlayedToolStripMenuItem
        '
        Me.ViewCardsPlayedToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NumberWonLostToolStripMenuItem, Me.DeleteStatisticsToolStripMenuItem})
        Me.ViewCardsPlayedToolStripMenuItem.Name = "ViewCardsPlayedToolStripMenuItem"
        Me.ViewCardsPlayedToolStripMenuItem.ShortcutKeyDisplayString = "F4"
        Me.ViewCardsPlayedToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.ViewCardsPlayedToolStripMenuItem.Size = New System.Drawing.Size(99, 20)
        Me.ViewCardsPlayedToolStripMenuItem.Text = "Game Statistics"
        '
        'NumberWonLostToolStripMenuItem
        '
        Me.NumberWonLostToolStripMenuItem.Name = "NumberWonLostToolStripMenuItem"
        Me.NumberWonLostToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.NumberWonLostToolStripMenuItem.Text = "Number Won Lost"
        '
        'DeleteStatisticsToolStripMenuItem
        '
        Me.DeleteStatisticsToolStripMenuItem.Name = "DeleteStatisticsToolStripMenuItem"
        Me.DeleteStatisticsToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.DeleteStatisticsToolStripMenuItem.Text = "Delete Statistics"
        '
        'LblInfo
        '
        Me.LblInfo.AutoSize = True
        Me.LblInfo.BackColor = System.Drawing.Color.DarkBlue
        Me.LblInfo.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInfo.ForeColor = System.Drawing.Color.Aquamarine
        Me.LblInfo.Location = New System.Drawing.Point(27, 646)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(56, 16)
        Me.LblInfo.TabIndex = 241
        Me.LblInfo.Text = "Label1"
        '
        'LblSname
        '
        Me.LblSname.AutoSize = True
        Me.LblSname.BackColor = System.Drawing.Color.DarkGreen
        Me.LblSname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblSname.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSname.ForeColor = System.Drawing.Color.Bisque
        Me.LblSname.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblSname.Location = New System.Drawing.Point(27, 504)
        Me.LblSname.Name = "LblSname"
        Me.LblSname.Size = New System.Drawing.Size(56, 18)
        Me.LblSname.TabIndex = 242
        Me.LblSname.Text = "Player"
        Me.LblSname.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblWname
        '
        Me.lblWname.AutoSize = True
        Me.lblWname.BackColor = System.Drawing.Color.DarkGreen
        Me.lblWname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWname.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWname.ForeColor = System.Drawing.Color.Bisque
        Me.lblWname.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblWname.Location = New System.Drawing.Point(0, 120)
        Me.lblWname.Name = "lblWname"
        Me.lblWname.Size = New System.Drawing.Size(113, 18)
        Me.lblWname.TabIndex = 243
        Me.lblWname.Text = "Left Opponent"
        Me.lblWname.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CmdNextTrick
        '
        Me.CmdNextTrick.BackColor = System.Drawing.Color.Lime
        Me.CmdNextTrick.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdNextTrick.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdNextTrick.ForeColor = System.Drawing.Color.Black
        Me.CmdNextTrick.Location = New System.Drawing.Point(251, 297)
        Me.CmdNextTrick.Name = "CmdNextTrick"
        Me.CmdNextTrick.Size = New System.Drawing.Size(101, 27)
        Me.CmdNextTrick.TabIndex = 244
        Me.CmdNextTrick.Text = "Ca&rry On"
        Me.CmdNextTrick.UseVisualStyleBackColor = False
        Me.CmdNextTrick.Visible = False
        '
        'LblEName
        '
        Me.LblEName.AutoSize = True
        Me.LblEName.BackColor = System.Drawing.Color.DarkGreen
        Me.LblEName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblEName.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblEName.ForeColor = System.Drawing.Color.Bisque
        Me.LblEName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblEName.Location = New System.Drawing.Point(473, 120)
        Me.LblEName.Name = "LblEName"
        Me.LblEName.Size = New System.Drawing.Size(122, 18)
        Me.LblEName.TabIndex = 249
        Me.LblEName.Text = "Right Opponent"
        Me.LblEName.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LbNName
        '
        Me.LbNName.AutoSize = True
        Me.LbNName.BackColor = System.Drawing.Color.DarkGreen
        Me.LbNName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbNName.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbNName.ForeColor = System.Drawing.Color.Bisque
        Me.LbNName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LbNName.Location = New System.Drawing.Point(251, 27)
        Me.LbNName.Name = "LbNName"
        Me.LbNName.Size = New System.Drawing.Size(126, 18)
        Me.LbNName.TabIndex = 250
        Me.LbNName.Text = "Player's Partner"
        Me.LbNName.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.AutoSize = True
        Me.GroupBox1.BackColor = System.Drawing.Color.DarkGreen
        Me.GroupBox1.Controls.Add(Me.LblLowHigh)
        Me.GroupBox1.Controls.Add(Me.LblWinLose)
        Me.GroupBox1.Controls.Add(Me.LblWUnits)
        Me.GroupBox1.Controls.Add(Me.LblSUnits)
        Me.GroupBox1.Controls.Add(Me.LblTarget)
        Me.GroupBox1.Font = New System.Drawing.Font("Verdana", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox1.Location = New System.Drawing.Point(625, 530)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(172, 132)
        Me.GroupBox1.TabIndex = 251
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Game Points"
        '
        'LblWinLose
        '
        Me.LblWinLose.AutoSize = True
        Me.LblWinLose.Font = New System.Drawing.Font("Verdana", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblWinLose.ForeColor = System.Drawing.Color.MediumSpringGreen
        Me.LblWinLose.Location = New System.Drawing.Point(11, 97)
        Me.LblWinLose.Name = "LblWinLose"
        Me.LblWinLose.Size = New System.Drawing.Size(0, 16)
        Me.LblWinLose.TabIndex = 2
        '
        'LblWUnits
        '
        Me.LblWUnits.AutoSize = True
        Me.LblWUnits.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblWUnits.Location = New System.Drawing.Point(11, 43)
        Me.LblWUnits.Name = "LblWUnits"
        Me.LblWUnits.Size = New System.Drawing.Size(98, 16)
        Me.LblWUnits.TabIndex = 0
        Me.LblWUnits.Text = "Their Points:"
        '
        'LblSUnits
        '
        Me.LblSUnits.AutoSize = True
        Me.LblSUnits.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSUnits.Location = New System.Drawing.Point(11, 19)
        Me.LblSUnits.Name = "LblSUnits"
        Me.LblSUnits.Size = New System.Drawing.Size(96, 16)
        Me.LblSUnits.TabIndex = 0
        Me.LblSUnits.Text = "Your Points:"
        '
        'LblTarget
        '
        Me.LblTarget.AutoSize = True
        Me.LblTarget.Font = New System.Drawing.Font("Verdana", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTarget.ForeColor = System.Drawing.Color.MediumSpringGreen
        Me.LblTarget.Location = New System.Drawing.Point(11, 68)
        Me.LblTarget.Name = "LblTarget"
        Me.LblTarget.Size = New System.Drawing.Size(126, 16)
        Me.LblTarget.TabIndex = 1
        Me.LblTarget.Text = "Target 13 Points"
        '
        'LblDummy
        '
        Me.LblDummy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblDummy.Image = My.Resources.Resources.CardBack
        Me.LblDummy.Location = New System.Drawing.Point(70, 164)
        Me.LblDummy.Name = "LblDummy"
        Me.LblDummy.Size = New System.Drawing.Size(71, 96)
        Me.LblDummy.TabIndex = 252
        Me.LblDummy.Visible = False
        '
        'DealerNorth
        '
        Me.DealerNorth.AutoSize = True
        Me.DealerNorth.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.DealerNorth.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DealerNorth.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold)
        Me.DealerNorth.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DealerNorth.Location = New System.Drawing.Point(191, 24)
        Me.DealerNorth.Name = "DealerNorth"
        Me.DealerNorth.Size = New System.Drawing.Size(54, 19)
        Me.DealerNorth.TabIndex = 253
        Me.DealerNorth.Text = "Dealer"
        Me.DealerNorth.Visible = False
        '
        'DealerWest
        '
        Me.DealerWest.AutoSize = True
        Me.DealerWest.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.DealerWest.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DealerWest.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold)
        Me.DealerWest.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DealerWest.Location = New System.Drawing.Point(0, 101)
        Me.DealerWest.Name = "DealerWest"
        Me.DealerWest.Size = New System.Drawing.Size(54, 19)
        Me.DealerWest.TabIndex = 254
        Me.DealerWest.Text = "Dealer"
        Me.DealerWest.Visible = False
        '
        'DealerEast
        '
        Me.DealerEast.AutoSize = True
        Me.DealerEast.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.DealerEast.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DealerEast.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold)
        Me.DealerEast.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DealerEast.Location = New System.Drawing.Point(473, 101)
        Me.DealerEast.Name = "DealerEast"
        Me.DealerEast.Size = New System.Drawing.Size(54, 19)
        Me.DealerEast.TabIndex = 255
        Me.DealerEast.Text = "Dealer"
        Me.DealerEast.Visible = False
        '
        'DealerSouth
        '
        Me.DealerSouth.AutoSize = True
        Me.DealerSouth.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.DealerSouth.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DealerSouth.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold)
        Me.DealerSouth.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DealerSouth.Location = New System.Drawing.Point(27, 485)
        Me.DealerSouth.Name = "DealerSouth"
        Me.DealerSouth.Size = New System.Drawing.Size(54, 19)
        Me.DealerSouth.TabIndex = 256
        Me.DealerSouth.Text = "Dealer"
        Me.DealerSouth.Visible = False
        '
        'EastPlayed
        '
        Me.EastPlayed.BackColor = System.Drawing.Color.Black
        Me.EastPlayed.Image = My.Resources.Resources.CardBack
        Me.EastPlayed.Location = New System.Drawing.Point(390, 263)
        Me.EastPlayed.Name = "EastPlayed"
        Me.EastPlayed.Padding = New System.Windows.Forms.Padding(2)
        Me.EastPlayed.Size = New System.Drawing.Size(75, 100)
        Me.EastPlayed.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.EastPlayed.TabIndex = 257
        Me.EastPlayed.TabStop = False
        Me.EastPlayed.Visible = False
        '
        'WestPlayed
        '
        Me.WestPlayed.BackColor = System.Drawing.Color.Black
        Me.WestPlayed.Image = My.Resources.Resources.CardBack
        Me.WestPlayed.Location = New System.Drawing.Point(140, 263)
        Me.WestPlayed.Name = "WestPlayed"
        Me.WestPlayed.Padding = New System.Windows.Forms.Padding(2)
        Me.WestPlayed.Size = New System.Drawing.Size(75, 100)
        Me.WestPlayed.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.WestPlayed.TabIndex = 258
        Me.WestPlayed.TabStop = False
        Me.WestPlayed.Visible = False
        '
        'NorthPlayed
        '
        Me.NorthPlayed.BackColor = System.Drawing.Color.Black
        Me.NorthPlayed.Image = My.Resources.Resources.CardBack
        Me.NorthPlayed.Location = New System.Drawing.Point(262, 153)
        Me.NorthPlayed.Name = "NorthPlayed"
        Me.NorthPlayed.Padding = New System.Windows.Forms.Padding(2)
        Me.NorthPlayed.Size = New System.Drawing.Size(75, 100)
        Me.NorthPlayed.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.NorthPlayed.TabIndex = 259
        Me.NorthPlayed.TabStop = False
        Me.NorthPlayed.Visible = False
        '
        'SouthPlayed
        '
        Me.SouthPlayed.BackColor = System.Drawing.Color.Black
        Me.SouthPlayed.Image = My.Resources.Resources.CardBack
        Me.SouthPlayed.Location = New System.Drawing.Point(262, 372)
        Me.SouthPlayed.Name = "SouthPlayed"
        Me.SouthPlayed.Padding = New System.Windows.Forms.Padding(2)
        Me.SouthPlayed.Size = New System.Drawing.Size(75, 100)
        Me.SouthPlayed.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SouthPlayed.TabIndex = 260
        Me.SouthPlayed.TabStop = False
        Me.SouthPlayed.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.DarkGreen
        Me.GroupBox2.Controls.Add(Me.LblTheirTricks)
        Me.GroupBox2.Controls.Add(Me.LblYourTricks)
        Me.GroupBox2.Font = New System.Drawing.Font("Verdana", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox2.Location = New System.Drawing.Point(0, 29)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(129, 67)
        Me.GroupBox2.TabIndex = 261
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Tricks Hand"
        '
        'LblTheirTricks
        '
        Me.LblTheirTricks.AutoSize = True
        Me.LblTheirTricks.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTheirTricks.Location = New System.Drawing.Point(11, 45)
        Me.LblTheirTricks.Name = "LblTheirTricks"
        Me.LblTheirTricks.Size = New System.Drawing.Size(90, 16)
        Me.LblTheirTricks.TabIndex = 0
        Me.LblTheirTricks.Text = "Their Tricks"
        '
        'LblYourTricks
        '
        Me.LblYourTricks.AutoSize = True
        Me.LblYourTricks.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblYourTricks.Location = New System.Drawing.Point(11, 19)
        Me.LblYourTricks.Name = "LblYourTricks"
        Me.LblYourTricks.Size = New System.Drawing.Size(93, 16)
        Me.LblYourTricks.TabIndex = 0
        Me.LblYourTricks.Text = "Your Tricks:"
        '
        'LblLowHigh
        '
        Me.LblLowHigh.AutoSize = True
        Me.LblLowHigh.Font = New System.Drawing.Font("Verdana", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblLowHigh.ForeColor = System.Drawing.Color.MediumSpringGreen
        Me.LblLowHigh.Location = New System.Drawing.Point(11, 97)
        Me.LblLowHigh.Name = "LblLowHigh"
        Me.LblLowHigh.Size = New System.Drawing.Size(135, 16)
        Me.LblLowHigh.TabIndex = 3
        Me.LblLowHigh.Text = "Playing Win/Lose"
        '
        'OptionsToolStripMenuItem1
        '
        Me.OptionsToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChangeSpeedToolStripMenuItem, Me.NoSoundToolStripMenuItem, Me.FullSoundToolStripMenuItem})
        Me.OptionsToolStripMenuItem1.Name = "OptionsToolStripMenuItem1"
        Me.OptionsToolStripMenuItem1.Size = New System.Drawing.Size(61, 20)
        Me.OptionsToolStripMenuItem1.Text = "Options"
        '
        'ChangeSpeedToolStripMenuItem
        '
        Me.ChangeSpeedToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FastToolStripMenuItem, Me.MediumToolStripMenuItem, Me.SlowToolStripMenuItem})
        Me.ChangeSpeedToolStripMenuItem.Name = "ChangeSpeedToolStripMenuItem"
        Me.ChangeSpeedToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ChangeSpeedToolStripMenuItem.Text = "Change Speed"
        '
        'FastToolStripMenuItem
        '
        Me.FastToolStripMenuItem.Name = "FastToolStripMenuItem"
        Me.FastToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.FastToolStripMenuItem.Text = "Fast"
        '
        'MediumToolStripMenuItem
        '
        Me.MediumToolStripMenuItem.Name = "MediumToolStripMenuItem"
        Me.MediumToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.MediumToolStripMenuItem.Text = "Medium"
        '
        'SlowToolStripMenuItem
        '
        Me.SlowToolStripMenuItem.Name = "SlowToolStripMenuItem"
        Me.SlowToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SlowToolStripMenuItem.Text = "Slow"
        '
        'NoSoundToolStripMenuItem
        '
        Me.NoSoundToolStripMenuItem.Name = "NoSoundToolStripMenuItem"
        Me.NoSoundToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.NoSoundToolStripMenuItem.Text = "No Sound"
        '
        'FullSoundToolStripMenuItem
        '
        Me.FullSoundToolStripMenuItem.Name = "FullSoundToolStripMenuItem"
        Me.FullSoundToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.FullSoundToolStripMenuItem.Text = "Full Sound"
        '
        'Table
        '
        Me.AcceptButton = Me.CmdNextTrick
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(821, 662)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.SouthPlayed)
        Me.Controls.Add(Me.NorthPlayed)
        Me.Controls.Add(Me.WestPlayed)
        Me.Controls.Add(Me.EastPlayed)
        Me.Controls.Add(Me.DealerSouth)
        Me.Controls.Add(Me.DealerEast)
        Me.Controls.Add(Me.DealerWest)
        Me.Controls.Add(Me.DealerNorth)
        Me.Controls.Add(Me.LblDummy)
        Me.Controls.Add(Me.LbNName)
        Me.Controls.Add(Me.LblEName)
        Me.Controls.Add(Me.CmdNextTrick)
        Me.Controls.Add(Me.lblWname)
        Me.Controls.Add(Me.LblSname)
        Me.Controls.Add(Me.LblInfo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.StatusArea)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Table"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Minnesota Whist"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.EastPlayed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WestPlayed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NorthPlayed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SouthPlayed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusArea As System.Windows.Forms.RichTextBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents PlayToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewGameToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChangeNamesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnterYourNameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnterWestNameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnterNorthNameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnterEastNameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewCardsPlayedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LblInfo As System.Windows.Forms.Label
    Friend WithEvents LblSname As System.Windows.Forms.Label
    Friend WithEvents lblWname As System.Windows.Forms.Label
    Friend WithEvents CmdNextTrick As System.Windows.Forms.Button
    Friend WithEvents LblEName As System.Windows.Forms.Label
    Friend WithEvents LbNName As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LblWUnits As System.Windows.Forms.Label
    Friend WithEvents LblSUnits As System.Windows.Forms.Label
    Friend WithEvents LblDummy As System.Windows.Forms.Label
    Friend WithEvents DealerNorth As System.Windows.Forms.Label
    Friend WithEvents DealerWest As System.Windows.Forms.Label
    Friend WithEvents DealerEast As System.Windows.Forms.Label
    Friend WithEvents DealerSouth As System.Windows.Forms.Label
    Friend WithEvents EastPlayed As System.Windows.Forms.PictureBox
    Friend WithEvents WestPlayed As System.Windows.Forms.PictureBox
    Friend WithEvents NorthPlayed As System.Windows.Forms.PictureBox
    Friend WithEvents SouthPlayed As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents LblTheirTricks As System.Windows.Forms.Label
    Friend WithEvents LblYourTricks As System.Windows.Forms.Label
    Friend WithEvents LblTarget As System.Windows.Forms.Label
    Friend WithEvents LblWinLose As System.Windows.Forms.Label
    Friend WithEvents NumberWonLostToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteStatisticsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LblLowHigh As System.Windows.Forms.Label
    Friend WithEvents OptionsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChangeSpeedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FastToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MediumToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SlowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NoSoundToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FullSoundToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
