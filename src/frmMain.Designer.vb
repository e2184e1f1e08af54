<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtAvailableMoney = New System.Windows.Forms.TextBox()
        Me.btnCharityShop = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtMoneyPerSecond = New System.Windows.Forms.TextBox()
        Me.tmrPerSecondIncome = New System.Windows.Forms.Timer(Me.components)
        Me.grpUpgrades = New System.Windows.Forms.GroupBox()
        Me.btnDesignerLabels = New System.Windows.Forms.Button()
        Me.btnLatestReleases = New System.Windows.Forms.Button()
        Me.btnTheGoodPlates = New System.Windows.Forms.Button()
        Me.btnPRC = New System.Windows.Forms.Button()
        Me.grpDepartments = New System.Windows.Forms.GroupBox()
        Me.btnClothing = New System.Windows.Forms.Button()
        Me.btnHomeMedia = New System.Windows.Forms.Button()
        Me.btnBricca = New System.Windows.Forms.Button()
        Me.ttMainScreen = New System.Windows.Forms.ToolTip(Me.components)
        Me.grpHiddenThings = New System.Windows.Forms.GroupBox()
        Me.txtDLCost = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtClothingOwned = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtClothingOut = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtHMOwned = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtOwnedBricca = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtClothingCost = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtLRCost = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtMediaOutput = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtTGPCost = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtBriccaOutput = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtHMCost = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtPRCost = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtBriccaCost = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ssMessages = New System.Windows.Forms.StatusStrip()
        Me.tssMessages = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtMoneyPerClick = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.mnuGroupMain = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSaveGame = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLoadGame = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExitGame = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGameMenu = New System.Windows.Forms.MenuStrip()
        Me.tmrAutoSave = New System.Windows.Forms.Timer(Me.components)
        Me.tmrClearText = New System.Windows.Forms.Timer(Me.components)
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.grpUpgrades.SuspendLayout()
        Me.grpDepartments.SuspendLayout()
        Me.grpHiddenThings.SuspendLayout()
        Me.ssMessages.SuspendLayout()
        Me.mnuGameMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 16.125!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(274, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(383, 28)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "AVAILABLE MONEY"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtAvailableMoney
        '
        Me.txtAvailableMoney.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtAvailableMoney.Enabled = False
        Me.txtAvailableMoney.Font = New System.Drawing.Font("Verdana", 16.125!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAvailableMoney.Location = New System.Drawing.Point(279, 67)
        Me.txtAvailableMoney.Name = "txtAvailableMoney"
        Me.txtAvailableMoney.Size = New System.Drawing.Size(378, 27)
        Me.txtAvailableMoney.TabIndex = 2
        Me.txtAvailableMoney.Text = "0"
        Me.txtAvailableMoney.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnCharityShop
        '
        Me.btnCharityShop.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCharityShop.CausesValidation = False
        Me.btnCharityShop.Font = New System.Drawing.Font("Verdana", 16.125!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCharityShop.Location = New System.Drawing.Point(12, 27)
        Me.btnCharityShop.Name = "btnCharityShop"
        Me.btnCharityShop.Size = New System.Drawing.Size(256, 256)
        Me.btnCharityShop.TabIndex = 3
        Me.btnCharityShop.TabStop = False
        Me.btnCharityShop.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 16.125!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(274, 103)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(383, 26)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "MONEY PER SECOND"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtMoneyPerSecond
        '
        Me.txtMoneyPerSecond.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMoneyPerSecond.Enabled = False
        Me.txtMoneyPerSecond.Font = New System.Drawing.Font("Verdana", 16.125!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMoneyPerSecond.Location = New System.Drawing.Point(279, 144)
        Me.txtMoneyPerSecond.Name = "txtMoneyPerSecond"
        Me.txtMoneyPerSecond.Size = New System.Drawing.Size(378, 27)
        Me.txtMoneyPerSecond.TabIndex = 5
        Me.txtMoneyPerSecond.Text = "0"
        Me.txtMoneyPerSecond.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tmrPerSecondIncome
        '
        Me.tmrPerSecondIncome.Enabled = True
        Me.tmrPerSecondIncome.Interval = 1000
        '
        'grpUpgrades
        '
        Me.grpUpgrades.Controls.Add(Me.btnDesignerLabels)
        Me.grpUpgrades.Controls.Add(Me.btnLatestReleases)
        Me.grpUpgrades.Controls.Add(Me.btnTheGoodPlates)
        Me.grpUpgrades.Controls.Add(Me.btnPRC)
        Me.grpUpgrades.Font = New System.Drawing.Font("Verdana", 16.125!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpUpgrades.Location = New System.Drawing.Point(12, 481)
        Me.grpUpgrades.Name = "grpUpgrades"
        Me.grpUpgrades.Size = New System.Drawing.Size(645, 211)
        Me.grpUpgrades.TabIndex = 6
        Me.grpUpgrades.TabStop = False
        Me.grpUpgrades.Text = "UPGRADES"
        '
        'btnDesignerLabels
        '
        Me.btnDesignerLabels.Font = New System.Drawing.Font("Verdana", 10.125!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDesignerLabels.Location = New System.Drawing.Point(262, 132)
        Me.btnDesignerLabels.Name = "btnDesignerLabels"
        Me.btnDesignerLabels.Size = New System.Drawing.Size(250, 67)
        Me.btnDesignerLabels.TabIndex = 4
        Me.btnDesignerLabels.Text = "Designer Labels (£1000)"
        Me.ttMainScreen.SetToolTip(Me.btnDesignerLabels, "Increases output of clothing by 10% each time it is purchased.")
        Me.btnDesignerLabels.UseVisualStyleBackColor = True
        '
        'btnLatestReleases
        '
        Me.btnLatestReleases.Font = New System.Drawing.Font("Verdana", 10.125!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLatestReleases.Location = New System.Drawing.Point(262, 59)
        Me.btnLatestReleases.Name = "btnLatestReleases"
        Me.btnLatestReleases.Size = New System.Drawing.Size(250, 67)
        Me.btnLatestReleases.TabIndex = 3
        Me.btnLatestReleases.Text = "Latest Releases (£500)"
        Me.ttMainScreen.SetToolTip(Me.btnLatestReleases, "Increases output of home media by 10% each time it is purchased.")
        Me.btnLatestReleases.UseVisualStyleBackColor = True
        '
        'btnTheGoodPlates
        '
        Me.btnTheGoodPlates.Font = New System.Drawing.Font("Verdana", 10.125!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTheGoodPlates.Location = New System.Drawing.Point(6, 132)
        Me.btnTheGoodPlates.Name = "btnTheGoodPlates"
        Me.btnTheGoodPlates.Size = New System.Drawing.Size(250, 67)
        Me.btnTheGoodPlates.TabIndex = 2
        Me.btnTheGoodPlates.Text = "Good Plates (£100)"
        Me.ttMainScreen.SetToolTip(Me.btnTheGoodPlates, "Increases output of bric-a-brac by 10% each time it is purchased.")
        Me.btnTheGoodPlates.UseVisualStyleBackColor = True
        '
        'btnPRC
        '
        Me.btnPRC.Font = New System.Drawing.Font("Verdana", 10.125!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPRC.Location = New System.Drawing.Point(6, 59)
        Me.btnPRC.Name = "btnPRC"
        Me.btnPRC.Size = New System.Drawing.Size(250, 67)
        Me.btnPRC.TabIndex = 1
        Me.btnPRC.Text = "PR Campaign (£10)"
        Me.ttMainScreen.SetToolTip(Me.btnPRC, "Increases money earned per click by 1.")
        Me.btnPRC.UseVisualStyleBackColor = True
        '
        'grpDepartments
        '
        Me.grpDepartments.Controls.Add(Me.btnClothing)
        Me.grpDepartments.Controls.Add(Me.btnHomeMedia)
        Me.grpDepartments.Controls.Add(Me.btnBricca)
        Me.grpDepartments.Font = New System.Drawing.Font("Verdana", 16.125!, System.Drawing.FontStyle.Bold)
        Me.grpDepartments.Location = New System.Drawing.Point(12, 292)
        Me.grpDepartments.Name = "grpDepartments"
        Me.grpDepartments.Size = New System.Drawing.Size(645, 183)
        Me.grpDepartments.TabIndex = 7
        Me.grpDepartments.TabStop = False
        Me.grpDepartments.Text = "DEPARTMENTS"
        '
        'btnClothing
        '
        Me.btnClothing.Font = New System.Drawing.Font("Verdana", 10.125!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClothing.Location = New System.Drawing.Point(262, 33)
        Me.btnClothing.Name = "btnClothing"
        Me.btnClothing.Size = New System.Drawing.Size(250, 67)
        Me.btnClothing.TabIndex = 2
        Me.btnClothing.Text = "Clothing (£25000)"
        Me.ttMainScreen.SetToolTip(Me.btnClothing, "Adds £30 per second.")
        Me.btnClothing.UseVisualStyleBackColor = True
        '
        'btnHomeMedia
        '
        Me.btnHomeMedia.Font = New System.Drawing.Font("Verdana", 10.125!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHomeMedia.Location = New System.Drawing.Point(6, 106)
        Me.btnHomeMedia.Name = "btnHomeMedia"
        Me.btnHomeMedia.Size = New System.Drawing.Size(250, 67)
        Me.btnHomeMedia.TabIndex = 1
        Me.btnHomeMedia.Text = "Home Media (£10000)"
        Me.ttMainScreen.SetToolTip(Me.btnHomeMedia, "Adds £20 per second.")
        Me.btnHomeMedia.UseVisualStyleBackColor = True
        '
        'btnBricca
        '
        Me.btnBricca.Font = New System.Drawing.Font("Verdana", 10.125!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBricca.Location = New System.Drawing.Point(6, 33)
        Me.btnBricca.Name = "btnBricca"
        Me.btnBricca.Size = New System.Drawing.Size(250, 67)
        Me.btnBricca.TabIndex = 0
        Me.btnBricca.Text = "Bric-a-Brac (£100)"
        Me.ttMainScreen.SetToolTip(Me.btnBricca, "Adds £10 per second.")
        Me.btnBricca.UseVisualStyleBackColor = True
        '
        'grpHiddenThings
        '
        Me.grpHiddenThings.Controls.Add(Me.txtDLCost)
        Me.grpHiddenThings.Controls.Add(Me.Label16)
        Me.grpHiddenThings.Controls.Add(Me.txtClothingOwned)
        Me.grpHiddenThings.Controls.Add(Me.Label15)
        Me.grpHiddenThings.Controls.Add(Me.txtClothingOut)
        Me.grpHiddenThings.Controls.Add(Me.Label14)
        Me.grpHiddenThings.Controls.Add(Me.txtHMOwned)
        Me.grpHiddenThings.Controls.Add(Me.Label13)
        Me.grpHiddenThings.Controls.Add(Me.txtOwnedBricca)
        Me.grpHiddenThings.Controls.Add(Me.Label12)
        Me.grpHiddenThings.Controls.Add(Me.txtClothingCost)
        Me.grpHiddenThings.Controls.Add(Me.Label11)
        Me.grpHiddenThings.Controls.Add(Me.txtLRCost)
        Me.grpHiddenThings.Controls.Add(Me.Label10)
        Me.grpHiddenThings.Controls.Add(Me.txtMediaOutput)
        Me.grpHiddenThings.Controls.Add(Me.Label9)
        Me.grpHiddenThings.Controls.Add(Me.txtTGPCost)
        Me.grpHiddenThings.Controls.Add(Me.Label8)
        Me.grpHiddenThings.Controls.Add(Me.txtBriccaOutput)
        Me.grpHiddenThings.Controls.Add(Me.Label7)
        Me.grpHiddenThings.Controls.Add(Me.txtHMCost)
        Me.grpHiddenThings.Controls.Add(Me.Label6)
        Me.grpHiddenThings.Controls.Add(Me.txtPRCost)
        Me.grpHiddenThings.Controls.Add(Me.Label5)
        Me.grpHiddenThings.Controls.Add(Me.txtBriccaCost)
        Me.grpHiddenThings.Controls.Add(Me.Label3)
        Me.grpHiddenThings.Location = New System.Drawing.Point(689, 62)
        Me.grpHiddenThings.Name = "grpHiddenThings"
        Me.grpHiddenThings.Size = New System.Drawing.Size(255, 630)
        Me.grpHiddenThings.TabIndex = 8
        Me.grpHiddenThings.TabStop = False
        Me.grpHiddenThings.Text = "THINGS THE PLAYER SHOULD NEVER SEE"
        '
        'txtDLCost
        '
        Me.txtDLCost.Enabled = False
        Me.txtDLCost.Location = New System.Drawing.Point(145, 100)
        Me.txtDLCost.Name = "txtDLCost"
        Me.txtDLCost.ReadOnly = True
        Me.txtDLCost.Size = New System.Drawing.Size(93, 20)
        Me.txtDLCost.TabIndex = 30
        Me.txtDLCost.Text = "1000"
        Me.txtDLCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(10, 100)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(127, 20)
        Me.Label16.TabIndex = 29
        Me.Label16.Text = "DL Cost:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtClothingOwned
        '
        Me.txtClothingOwned.Enabled = False
        Me.txtClothingOwned.Location = New System.Drawing.Point(144, 340)
        Me.txtClothingOwned.Name = "txtClothingOwned"
        Me.txtClothingOwned.ReadOnly = True
        Me.txtClothingOwned.Size = New System.Drawing.Size(94, 20)
        Me.txtClothingOwned.TabIndex = 28
        Me.txtClothingOwned.Text = "0"
        Me.txtClothingOwned.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(10, 340)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(127, 20)
        Me.Label15.TabIndex = 27
        Me.Label15.Text = "Clothing Owned:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtClothingOut
        '
        Me.txtClothingOut.Enabled = False
        Me.txtClothingOut.Location = New System.Drawing.Point(144, 314)
        Me.txtClothingOut.Name = "txtClothingOut"
        Me.txtClothingOut.ReadOnly = True
        Me.txtClothingOut.Size = New System.Drawing.Size(94, 20)
        Me.txtClothingOut.TabIndex = 26
        Me.txtClothingOut.Text = "30"
        Me.txtClothingOut.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(10, 314)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(127, 20)
        Me.Label14.TabIndex = 25
        Me.Label14.Text = "Clothing Out:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtHMOwned
        '
        Me.txtHMOwned.Enabled = False
        Me.txtHMOwned.Location = New System.Drawing.Point(144, 262)
        Me.txtHMOwned.Name = "txtHMOwned"
        Me.txtHMOwned.ReadOnly = True
        Me.txtHMOwned.Size = New System.Drawing.Size(94, 20)
        Me.txtHMOwned.TabIndex = 24
        Me.txtHMOwned.Text = "0"
        Me.txtHMOwned.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(8, 262)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(128, 20)
        Me.Label13.TabIndex = 23
        Me.Label13.Text = "Media Owned:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtOwnedBricca
        '
        Me.txtOwnedBricca.Enabled = False
        Me.txtOwnedBricca.Location = New System.Drawing.Point(144, 184)
        Me.txtOwnedBricca.Name = "txtOwnedBricca"
        Me.txtOwnedBricca.ReadOnly = True
        Me.txtOwnedBricca.Size = New System.Drawing.Size(94, 20)
        Me.txtOwnedBricca.TabIndex = 22
        Me.txtOwnedBricca.Text = "0"
        Me.txtOwnedBricca.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(8, 183)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(128, 20)
        Me.Label12.TabIndex = 21
        Me.Label12.Text = "Bric Owned:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtClothingCost
        '
        Me.txtClothingCost.Enabled = False
        Me.txtClothingCost.Location = New System.Drawing.Point(144, 288)
        Me.txtClothingCost.Name = "txtClothingCost"
        Me.txtClothingCost.ReadOnly = True
        Me.txtClothingCost.Size = New System.Drawing.Size(94, 20)
        Me.txtClothingCost.TabIndex = 20
        Me.txtClothingCost.Text = "25000"
        Me.txtClothingCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(10, 288)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(127, 20)
        Me.Label11.TabIndex = 19
        Me.Label11.Text = "Clothing Cost:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtLRCost
        '
        Me.txtLRCost.Enabled = False
        Me.txtLRCost.Location = New System.Drawing.Point(143, 71)
        Me.txtLRCost.Name = "txtLRCost"
        Me.txtLRCost.ReadOnly = True
        Me.txtLRCost.Size = New System.Drawing.Size(93, 20)
        Me.txtLRCost.TabIndex = 18
        Me.txtLRCost.Text = "500"
        Me.txtLRCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 71)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(127, 20)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "LR Cost:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtMediaOutput
        '
        Me.txtMediaOutput.Enabled = False
        Me.txtMediaOutput.Location = New System.Drawing.Point(143, 236)
        Me.txtMediaOutput.Name = "txtMediaOutput"
        Me.txtMediaOutput.ReadOnly = True
        Me.txtMediaOutput.Size = New System.Drawing.Size(94, 20)
        Me.txtMediaOutput.TabIndex = 16
        Me.txtMediaOutput.Text = "20"
        Me.txtMediaOutput.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(7, 236)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(128, 20)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "Media Out:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTGPCost
        '
        Me.txtTGPCost.Enabled = False
        Me.txtTGPCost.Location = New System.Drawing.Point(143, 45)
        Me.txtTGPCost.Name = "txtTGPCost"
        Me.txtTGPCost.ReadOnly = True
        Me.txtTGPCost.Size = New System.Drawing.Size(94, 20)
        Me.txtTGPCost.TabIndex = 14
        Me.txtTGPCost.Text = "100"
        Me.txtTGPCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(6, 45)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(128, 20)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "TGP Cost:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtBriccaOutput
        '
        Me.txtBriccaOutput.Enabled = False
        Me.txtBriccaOutput.Location = New System.Drawing.Point(144, 157)
        Me.txtBriccaOutput.Name = "txtBriccaOutput"
        Me.txtBriccaOutput.ReadOnly = True
        Me.txtBriccaOutput.Size = New System.Drawing.Size(94, 20)
        Me.txtBriccaOutput.TabIndex = 7
        Me.txtBriccaOutput.Text = "10"
        Me.txtBriccaOutput.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(9, 157)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(127, 20)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Bricca Out:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtHMCost
        '
        Me.txtHMCost.Enabled = False
        Me.txtHMCost.Location = New System.Drawing.Point(145, 209)
        Me.txtHMCost.Name = "txtHMCost"
        Me.txtHMCost.ReadOnly = True
        Me.txtHMCost.Size = New System.Drawing.Size(93, 20)
        Me.txtHMCost.TabIndex = 5
        Me.txtHMCost.Text = "10000"
        Me.txtHMCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 209)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(128, 20)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Media Cost:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPRCost
        '
        Me.txtPRCost.Enabled = False
        Me.txtPRCost.Location = New System.Drawing.Point(142, 19)
        Me.txtPRCost.Name = "txtPRCost"
        Me.txtPRCost.ReadOnly = True
        Me.txtPRCost.Size = New System.Drawing.Size(94, 20)
        Me.txtPRCost.TabIndex = 3
        Me.txtPRCost.Text = "10"
        Me.txtPRCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(6, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(128, 20)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "PR Cost:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtBriccaCost
        '
        Me.txtBriccaCost.Enabled = False
        Me.txtBriccaCost.Location = New System.Drawing.Point(144, 131)
        Me.txtBriccaCost.Name = "txtBriccaCost"
        Me.txtBriccaCost.ReadOnly = True
        Me.txtBriccaCost.Size = New System.Drawing.Size(93, 20)
        Me.txtBriccaCost.TabIndex = 1
        Me.txtBriccaCost.Text = "100"
        Me.txtBriccaCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(9, 131)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(128, 20)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Bricca Cost:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ssMessages
        '
        Me.ssMessages.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ssMessages.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssMessages})
        Me.ssMessages.Location = New System.Drawing.Point(0, 708)
        Me.ssMessages.Name = "ssMessages"
        Me.ssMessages.Size = New System.Drawing.Size(669, 31)
        Me.ssMessages.SizingGrip = False
        Me.ssMessages.TabIndex = 9
        Me.ssMessages.Text = "StatusStrip1"
        '
        'tssMessages
        '
        Me.tssMessages.Font = New System.Drawing.Font("Verdana", 16.125!)
        Me.tssMessages.Name = "tssMessages"
        Me.tssMessages.Size = New System.Drawing.Size(381, 26)
        Me.tssMessages.Text = "Welcome to Charity Shop Clicker!"
        '
        'txtMoneyPerClick
        '
        Me.txtMoneyPerClick.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMoneyPerClick.Enabled = False
        Me.txtMoneyPerClick.Font = New System.Drawing.Font("Verdana", 16.125!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMoneyPerClick.Location = New System.Drawing.Point(279, 216)
        Me.txtMoneyPerClick.Name = "txtMoneyPerClick"
        Me.txtMoneyPerClick.Size = New System.Drawing.Size(378, 27)
        Me.txtMoneyPerClick.TabIndex = 12
        Me.txtMoneyPerClick.Text = "1"
        Me.txtMoneyPerClick.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Verdana", 16.125!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(274, 184)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(383, 29)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "MONEY PER CLICK"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'mnuGroupMain
        '
        Me.mnuGroupMain.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAbout, Me.mnuSaveGame, Me.mnuLoadGame, Me.mnuExitGame})
        Me.mnuGroupMain.Name = "mnuGroupMain"
        Me.mnuGroupMain.Size = New System.Drawing.Size(50, 20)
        Me.mnuGroupMain.Text = "Game"
        '
        'mnuAbout
        '
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuAbout.Size = New System.Drawing.Size(149, 22)
        Me.mnuAbout.Text = "About"
        '
        'mnuSaveGame
        '
        Me.mnuSaveGame.Name = "mnuSaveGame"
        Me.mnuSaveGame.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuSaveGame.Size = New System.Drawing.Size(149, 22)
        Me.mnuSaveGame.Text = "Save"
        '
        'mnuLoadGame
        '
        Me.mnuLoadGame.Name = "mnuLoadGame"
        Me.mnuLoadGame.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.mnuLoadGame.Size = New System.Drawing.Size(149, 22)
        Me.mnuLoadGame.Text = "Load"
        '
        'mnuExitGame
        '
        Me.mnuExitGame.Name = "mnuExitGame"
        Me.mnuExitGame.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.mnuExitGame.Size = New System.Drawing.Size(149, 22)
        Me.mnuExitGame.Text = "Exit"
        '
        'mnuGameMenu
        '
        Me.mnuGameMenu.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.mnuGameMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGroupMain})
        Me.mnuGameMenu.Location = New System.Drawing.Point(0, 0)
        Me.mnuGameMenu.Name = "mnuGameMenu"
        Me.mnuGameMenu.Size = New System.Drawing.Size(669, 24)
        Me.mnuGameMenu.TabIndex = 10
        Me.mnuGameMenu.Text = "MenuStrip1"
        '
        'tmrAutoSave
        '
        Me.tmrAutoSave.Enabled = True
        Me.tmrAutoSave.Interval = 300000
        '
        'tmrClearText
        '
        Me.tmrClearText.Interval = 5000
        '
        'lblVersion
        '
        Me.lblVersion.Font = New System.Drawing.Font("Verdana", 16.125!)
        Me.lblVersion.Location = New System.Drawing.Point(274, 255)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(383, 28)
        Me.lblVersion.TabIndex = 13
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmMain
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(669, 739)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.txtMoneyPerClick)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ssMessages)
        Me.Controls.Add(Me.mnuGameMenu)
        Me.Controls.Add(Me.grpHiddenThings)
        Me.Controls.Add(Me.grpDepartments)
        Me.Controls.Add(Me.grpUpgrades)
        Me.Controls.Add(Me.txtMoneyPerSecond)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnCharityShop)
        Me.Controls.Add(Me.txtAvailableMoney)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.mnuGameMenu
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Charity Shop Clicker"
        Me.grpUpgrades.ResumeLayout(False)
        Me.grpDepartments.ResumeLayout(False)
        Me.grpHiddenThings.ResumeLayout(False)
        Me.grpHiddenThings.PerformLayout()
        Me.ssMessages.ResumeLayout(False)
        Me.ssMessages.PerformLayout()
        Me.mnuGameMenu.ResumeLayout(False)
        Me.mnuGameMenu.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents txtAvailableMoney As TextBox
    Friend WithEvents btnCharityShop As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents txtMoneyPerSecond As TextBox
    Friend WithEvents tmrPerSecondIncome As Timer
    Friend WithEvents grpUpgrades As GroupBox
    Friend WithEvents grpDepartments As GroupBox
    Friend WithEvents ttMainScreen As ToolTip
    Friend WithEvents btnBricca As Button
    Friend WithEvents grpHiddenThings As GroupBox
    Friend WithEvents txtBriccaCost As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents ssMessages As StatusStrip
    Friend WithEvents tssMessages As ToolStripStatusLabel
    Friend WithEvents txtMoneyPerClick As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents btnPRC As Button
    Friend WithEvents txtPRCost As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents mnuGroupMain As ToolStripMenuItem
    Friend WithEvents mnuSaveGame As ToolStripMenuItem
    Friend WithEvents mnuLoadGame As ToolStripMenuItem
    Friend WithEvents mnuExitGame As ToolStripMenuItem
    Friend WithEvents mnuGameMenu As MenuStrip
    Friend WithEvents tmrAutoSave As Timer
    Friend WithEvents tmrClearText As Timer
    Friend WithEvents mnuAbout As ToolStripMenuItem
    Friend WithEvents btnHomeMedia As Button
    Friend WithEvents txtHMCost As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents btnTheGoodPlates As Button
    Friend WithEvents txtBriccaOutput As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txtMediaOutput As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents txtTGPCost As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents lblVersion As Label
    Friend WithEvents btnLatestReleases As Button
    Friend WithEvents txtLRCost As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents txtClothingCost As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents txtOwnedBricca As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents txtHMOwned As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents txtClothingOwned As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents txtClothingOut As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents btnClothing As Button
    Friend WithEvents btnDesignerLabels As Button
    Friend WithEvents txtDLCost As TextBox
    Friend WithEvents Label16 As Label
End Class
