<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DIRT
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DIRT))
        Me.buttonExit = New System.Windows.Forms.Button()
        Me.labelTitle = New System.Windows.Forms.Label()
        Me.textboxRandom = New System.Windows.Forms.TextBox()
        Me.textboxTotalTime = New System.Windows.Forms.TextBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItemSaveGrid = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolstripMenuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItemExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemMetric = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolstripMenuSounds = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuHighlighting = New System.Windows.Forms.ToolStripMenuItem()
        Me.PerceptionTimerOnlyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AudioTimerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewChangeLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuQuickStart = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CheckForUpdatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.statusRegistration = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.pictureboxLights = New System.Windows.Forms.PictureBox()
        Me.textboxReactionTime = New System.Windows.Forms.TextBox()
        Me.buttonStart = New System.Windows.Forms.Button()
        Me.textboxPerceptionTime = New System.Windows.Forms.TextBox()
        Me.textboxDistanceTraveled = New System.Windows.Forms.TextBox()
        Me.labelPerceptionTime = New System.Windows.Forms.Label()
        Me.labelReactionTime = New System.Windows.Forms.Label()
        Me.labelTotalTime = New System.Windows.Forms.Label()
        Me.labelMeasurementSystem = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.labelPerHourIs = New System.Windows.Forms.Label()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.textboxFocus = New System.Windows.Forms.TextBox()
        Me.textboxPerceptionTime3 = New System.Windows.Forms.TextBox()
        Me.textboxReactionTime3 = New System.Windows.Forms.TextBox()
        Me.textboxTotalTime3 = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.labelThreeAveraged = New System.Windows.Forms.Label()
        Me.buttonSaveAveragesToGrid = New System.Windows.Forms.Button()
        Me.buttonPrint = New System.Windows.Forms.Button()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.textboxSpeed = New System.Windows.Forms.TextBox()
        Me.vscrollbarSpeed = New System.Windows.Forms.VScrollBar()
        Me.textboxTimeNotRecorded = New System.Windows.Forms.TextBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.DIRTid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DIRTmode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DIRTdate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DIRTtime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DIRTpTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DirtrTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DIRTtTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.textboxTAG = New System.Windows.Forms.TextBox()
        Me.labelTAG = New System.Windows.Forms.Label()
        Me.ColorDialog = New System.Windows.Forms.ColorDialog()
        Me.buttonTimerProperties = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.pictureboxLights, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'buttonExit
        '
        Me.buttonExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonExit.Image = CType(resources.GetObject("buttonExit.Image"), System.Drawing.Image)
        Me.buttonExit.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.buttonExit.Location = New System.Drawing.Point(621, 366)
        Me.buttonExit.Name = "buttonExit"
        Me.buttonExit.Size = New System.Drawing.Size(75, 96)
        Me.buttonExit.TabIndex = 0
        Me.buttonExit.TabStop = False
        Me.buttonExit.Text = "Exit"
        Me.buttonExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.buttonExit.UseVisualStyleBackColor = True
        '
        'labelTitle
        '
        Me.labelTitle.AutoSize = True
        Me.labelTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelTitle.Location = New System.Drawing.Point(125, 47)
        Me.labelTitle.Name = "labelTitle"
        Me.labelTitle.Size = New System.Drawing.Size(471, 25)
        Me.labelTitle.TabIndex = 1
        Me.labelTitle.Text = "DIRT™ (Driver's Informative Reaction Timer)"
        '
        'textboxRandom
        '
        Me.textboxRandom.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textboxRandom.Location = New System.Drawing.Point(12, 46)
        Me.textboxRandom.Name = "textboxRandom"
        Me.textboxRandom.Size = New System.Drawing.Size(29, 26)
        Me.textboxRandom.TabIndex = 2
        Me.textboxRandom.Visible = False
        '
        'textboxTotalTime
        '
        Me.textboxTotalTime.BackColor = System.Drawing.Color.Black
        Me.textboxTotalTime.Font = New System.Drawing.Font("Dot Matrix", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textboxTotalTime.ForeColor = System.Drawing.Color.LawnGreen
        Me.textboxTotalTime.Location = New System.Drawing.Point(350, 238)
        Me.textboxTotalTime.Multiline = True
        Me.textboxTotalTime.Name = "textboxTotalTime"
        Me.textboxTotalTime.ReadOnly = True
        Me.textboxTotalTime.Size = New System.Drawing.Size(133, 35)
        Me.textboxTotalTime.TabIndex = 2
        Me.textboxTotalTime.TabStop = False
        Me.textboxTotalTime.Text = "0.0"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem1, Me.OptionsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(725, 24)
        Me.MenuStrip1.TabIndex = 4
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem1
        '
        Me.FileToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RegMenuItem, Me.ToolStripSeparator3, Me.MenuItemSaveGrid, Me.toolstripMenuPrint, Me.ToolStripSeparator4, Me.ToolStripMenuItemExit})
        Me.FileToolStripMenuItem1.Name = "FileToolStripMenuItem1"
        Me.FileToolStripMenuItem1.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem1.Text = "File"
        '
        'RegMenuItem
        '
        Me.RegMenuItem.Name = "RegMenuItem"
        Me.RegMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.RegMenuItem.Text = "Register"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(122, 6)
        '
        'MenuItemSaveGrid
        '
        Me.MenuItemSaveGrid.Name = "MenuItemSaveGrid"
        Me.MenuItemSaveGrid.Size = New System.Drawing.Size(125, 22)
        Me.MenuItemSaveGrid.Text = "Save"
        '
        'toolstripMenuPrint
        '
        Me.toolstripMenuPrint.Name = "toolstripMenuPrint"
        Me.toolstripMenuPrint.Size = New System.Drawing.Size(125, 22)
        Me.toolstripMenuPrint.Text = "Print..."
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(122, 6)
        '
        'ToolStripMenuItemExit
        '
        Me.ToolStripMenuItemExit.Name = "ToolStripMenuItemExit"
        Me.ToolStripMenuItemExit.Size = New System.Drawing.Size(125, 22)
        Me.ToolStripMenuItemExit.Text = "Exit"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemMetric, Me.toolstripMenuSounds, Me.ToolStripMenuHighlighting, Me.PerceptionTimerOnlyToolStripMenuItem, Me.AudioTimerToolStripMenuItem})
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(56, 20)
        Me.OptionsToolStripMenuItem.Text = "Options"
        '
        'MenuItemMetric
        '
        Me.MenuItemMetric.Name = "MenuItemMetric"
        Me.MenuItemMetric.Size = New System.Drawing.Size(198, 22)
        Me.MenuItemMetric.Text = "Metric"
        '
        'toolstripMenuSounds
        '
        Me.toolstripMenuSounds.Name = "toolstripMenuSounds"
        Me.toolstripMenuSounds.Size = New System.Drawing.Size(198, 22)
        Me.toolstripMenuSounds.Text = "Sounds"
        '
        'ToolStripMenuHighlighting
        '
        Me.ToolStripMenuHighlighting.Name = "ToolStripMenuHighlighting"
        Me.ToolStripMenuHighlighting.Size = New System.Drawing.Size(198, 22)
        Me.ToolStripMenuHighlighting.Text = "Grid AM/PM Highlighting"
        '
        'PerceptionTimerOnlyToolStripMenuItem
        '
        Me.PerceptionTimerOnlyToolStripMenuItem.Name = "PerceptionTimerOnlyToolStripMenuItem"
        Me.PerceptionTimerOnlyToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.PerceptionTimerOnlyToolStripMenuItem.Text = "Perception Timer Only"
        '
        'AudioTimerToolStripMenuItem
        '
        Me.AudioTimerToolStripMenuItem.Name = "AudioTimerToolStripMenuItem"
        Me.AudioTimerToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.AudioTimerToolStripMenuItem.Text = "Audio Perception Timer"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpMenuItem, Me.ViewChangeLogToolStripMenuItem, Me.ToolStripMenuQuickStart, Me.ToolStripSeparator1, Me.CheckForUpdatesToolStripMenuItem, Me.ToolStripSeparator2, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'HelpMenuItem
        '
        Me.HelpMenuItem.Name = "HelpMenuItem"
        Me.HelpMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.HelpMenuItem.Text = "Help"
        '
        'ViewChangeLogToolStripMenuItem
        '
        Me.ViewChangeLogToolStripMenuItem.Name = "ViewChangeLogToolStripMenuItem"
        Me.ViewChangeLogToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.ViewChangeLogToolStripMenuItem.Text = "View Change Log"
        '
        'ToolStripMenuQuickStart
        '
        Me.ToolStripMenuQuickStart.Name = "ToolStripMenuQuickStart"
        Me.ToolStripMenuQuickStart.Size = New System.Drawing.Size(191, 22)
        Me.ToolStripMenuQuickStart.Text = "Show Quick Start Help"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(188, 6)
        '
        'CheckForUpdatesToolStripMenuItem
        '
        Me.CheckForUpdatesToolStripMenuItem.Name = "CheckForUpdatesToolStripMenuItem"
        Me.CheckForUpdatesToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.CheckForUpdatesToolStripMenuItem.Text = "Check for Updates"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(188, 6)
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.statusRegistration})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 655)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(725, 22)
        Me.StatusStrip1.TabIndex = 5
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'statusRegistration
        '
        Me.statusRegistration.Name = "statusRegistration"
        Me.statusRegistration.Size = New System.Drawing.Size(67, 17)
        Me.statusRegistration.Text = "Unregistered"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(111, 17)
        Me.ToolStripStatusLabel1.Text = "ToolStripStatusLabel1"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(444, 17)
        Me.ToolStripStatusLabel2.Spring = True
        Me.ToolStripStatusLabel2.Text = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pictureboxLights
        '
        Me.pictureboxLights.Image = CType(resources.GetObject("pictureboxLights.Image"), System.Drawing.Image)
        Me.pictureboxLights.Location = New System.Drawing.Point(0, 106)
        Me.pictureboxLights.Name = "pictureboxLights"
        Me.pictureboxLights.Size = New System.Drawing.Size(298, 298)
        Me.pictureboxLights.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pictureboxLights.TabIndex = 6
        Me.pictureboxLights.TabStop = False
        Me.pictureboxLights.WaitOnLoad = True
        '
        'textboxReactionTime
        '
        Me.textboxReactionTime.BackColor = System.Drawing.Color.Black
        Me.textboxReactionTime.Font = New System.Drawing.Font("Dot Matrix", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textboxReactionTime.ForeColor = System.Drawing.Color.LawnGreen
        Me.textboxReactionTime.Location = New System.Drawing.Point(350, 172)
        Me.textboxReactionTime.Multiline = True
        Me.textboxReactionTime.Name = "textboxReactionTime"
        Me.textboxReactionTime.ReadOnly = True
        Me.textboxReactionTime.Size = New System.Drawing.Size(133, 35)
        Me.textboxReactionTime.TabIndex = 7
        Me.textboxReactionTime.TabStop = False
        Me.textboxReactionTime.Text = "0.0"
        '
        'buttonStart
        '
        Me.buttonStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonStart.Image = My.Resources.Resources.DIRT_Car_driver_72X72
        Me.buttonStart.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.buttonStart.Location = New System.Drawing.Point(350, 308)
        Me.buttonStart.Name = "buttonStart"
        Me.buttonStart.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.buttonStart.Size = New System.Drawing.Size(75, 96)
        Me.buttonStart.TabIndex = 4
        Me.buttonStart.Text = "Start"
        Me.buttonStart.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.buttonStart.UseVisualStyleBackColor = True
        '
        'textboxPerceptionTime
        '
        Me.textboxPerceptionTime.BackColor = System.Drawing.Color.Black
        Me.textboxPerceptionTime.Font = New System.Drawing.Font("Dot Matrix", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textboxPerceptionTime.ForeColor = System.Drawing.Color.LawnGreen
        Me.textboxPerceptionTime.Location = New System.Drawing.Point(350, 106)
        Me.textboxPerceptionTime.Multiline = True
        Me.textboxPerceptionTime.Name = "textboxPerceptionTime"
        Me.textboxPerceptionTime.ReadOnly = True
        Me.textboxPerceptionTime.Size = New System.Drawing.Size(133, 35)
        Me.textboxPerceptionTime.TabIndex = 11
        Me.textboxPerceptionTime.TabStop = False
        Me.textboxPerceptionTime.Text = "0.0"
        '
        'textboxDistanceTraveled
        '
        Me.textboxDistanceTraveled.BackColor = System.Drawing.Color.Black
        Me.textboxDistanceTraveled.Font = New System.Drawing.Font("Dot Matrix", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textboxDistanceTraveled.ForeColor = System.Drawing.Color.LawnGreen
        Me.textboxDistanceTraveled.Location = New System.Drawing.Point(393, 427)
        Me.textboxDistanceTraveled.MinimumSize = New System.Drawing.Size(4, 33)
        Me.textboxDistanceTraveled.Multiline = True
        Me.textboxDistanceTraveled.Name = "textboxDistanceTraveled"
        Me.textboxDistanceTraveled.ReadOnly = True
        Me.textboxDistanceTraveled.Size = New System.Drawing.Size(135, 35)
        Me.textboxDistanceTraveled.TabIndex = 12
        Me.textboxDistanceTraveled.Text = "0.0"
        '
        'labelPerceptionTime
        '
        Me.labelPerceptionTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelPerceptionTime.Location = New System.Drawing.Point(350, 72)
        Me.labelPerceptionTime.Name = "labelPerceptionTime"
        Me.labelPerceptionTime.Size = New System.Drawing.Size(156, 31)
        Me.labelPerceptionTime.TabIndex = 14
        Me.labelPerceptionTime.Text = "Red Light Perception"
        Me.labelPerceptionTime.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'labelReactionTime
        '
        Me.labelReactionTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelReactionTime.Location = New System.Drawing.Point(350, 144)
        Me.labelReactionTime.Name = "labelReactionTime"
        Me.labelReactionTime.Size = New System.Drawing.Size(156, 25)
        Me.labelReactionTime.TabIndex = 15
        Me.labelReactionTime.Text = "Reaction Time"
        Me.labelReactionTime.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'labelTotalTime
        '
        Me.labelTotalTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelTotalTime.Location = New System.Drawing.Point(350, 210)
        Me.labelTotalTime.Name = "labelTotalTime"
        Me.labelTotalTime.Size = New System.Drawing.Size(156, 25)
        Me.labelTotalTime.TabIndex = 16
        Me.labelTotalTime.Text = "ToTal Time in Seconds"
        Me.labelTotalTime.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'labelMeasurementSystem
        '
        Me.labelMeasurementSystem.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelMeasurementSystem.Location = New System.Drawing.Point(534, 433)
        Me.labelMeasurementSystem.Name = "labelMeasurementSystem"
        Me.labelMeasurementSystem.Size = New System.Drawing.Size(71, 23)
        Me.labelMeasurementSystem.TabIndex = 17
        Me.labelMeasurementSystem.Text = "Unit"
        Me.labelMeasurementSystem.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 433)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(181, 23)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Distance traveled at"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labelPerHourIs
        '
        Me.labelPerHourIs.AutoSize = True
        Me.labelPerHourIs.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelPerHourIs.Location = New System.Drawing.Point(322, 434)
        Me.labelPerHourIs.Name = "labelPerHourIs"
        Me.labelPerHourIs.Size = New System.Drawing.Size(65, 20)
        Me.labelPerHourIs.TabIndex = 22
        Me.labelPerHourIs.Text = "MPH is"
        '
        'textboxFocus
        '
        Me.textboxFocus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textboxFocus.Location = New System.Drawing.Point(12, 79)
        Me.textboxFocus.Name = "textboxFocus"
        Me.textboxFocus.Size = New System.Drawing.Size(100, 20)
        Me.textboxFocus.TabIndex = 24
        Me.textboxFocus.Visible = False
        '
        'textboxPerceptionTime3
        '
        Me.textboxPerceptionTime3.BackColor = System.Drawing.Color.Black
        Me.textboxPerceptionTime3.Font = New System.Drawing.Font("Dot Matrix", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textboxPerceptionTime3.ForeColor = System.Drawing.Color.LawnGreen
        Me.textboxPerceptionTime3.Location = New System.Drawing.Point(551, 106)
        Me.textboxPerceptionTime3.Multiline = True
        Me.textboxPerceptionTime3.Name = "textboxPerceptionTime3"
        Me.textboxPerceptionTime3.ReadOnly = True
        Me.textboxPerceptionTime3.Size = New System.Drawing.Size(133, 35)
        Me.textboxPerceptionTime3.TabIndex = 27
        Me.textboxPerceptionTime3.Text = "0.0"
        '
        'textboxReactionTime3
        '
        Me.textboxReactionTime3.BackColor = System.Drawing.Color.Black
        Me.textboxReactionTime3.Font = New System.Drawing.Font("Dot Matrix", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textboxReactionTime3.ForeColor = System.Drawing.Color.LawnGreen
        Me.textboxReactionTime3.Location = New System.Drawing.Point(551, 172)
        Me.textboxReactionTime3.Multiline = True
        Me.textboxReactionTime3.Name = "textboxReactionTime3"
        Me.textboxReactionTime3.ReadOnly = True
        Me.textboxReactionTime3.Size = New System.Drawing.Size(133, 35)
        Me.textboxReactionTime3.TabIndex = 26
        Me.textboxReactionTime3.Text = "0.0"
        '
        'textboxTotalTime3
        '
        Me.textboxTotalTime3.BackColor = System.Drawing.Color.Black
        Me.textboxTotalTime3.Font = New System.Drawing.Font("Dot Matrix", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textboxTotalTime3.ForeColor = System.Drawing.Color.LawnGreen
        Me.textboxTotalTime3.Location = New System.Drawing.Point(551, 238)
        Me.textboxTotalTime3.Multiline = True
        Me.textboxTotalTime3.Name = "textboxTotalTime3"
        Me.textboxTotalTime3.ReadOnly = True
        Me.textboxTotalTime3.Size = New System.Drawing.Size(133, 35)
        Me.textboxTotalTime3.TabIndex = 25
        Me.textboxTotalTime3.Text = "0.0"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.SandyBrown
        Me.GroupBox1.Controls.Add(Me.labelThreeAveraged)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(512, 92)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(184, 194)
        Me.GroupBox1.TabIndex = 28
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Averages of Last 3 Runs"
        '
        'labelThreeAveraged
        '
        Me.labelThreeAveraged.BackColor = System.Drawing.Color.Red
        Me.labelThreeAveraged.Location = New System.Drawing.Point(15, 16)
        Me.labelThreeAveraged.Name = "labelThreeAveraged"
        Me.labelThreeAveraged.Size = New System.Drawing.Size(10, 167)
        Me.labelThreeAveraged.TabIndex = 31
        '
        'buttonSaveAveragesToGrid
        '
        Me.buttonSaveAveragesToGrid.Enabled = False
        Me.buttonSaveAveragesToGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonSaveAveragesToGrid.Image = My.Resources.Resources.Table72x72
        Me.buttonSaveAveragesToGrid.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.buttonSaveAveragesToGrid.Location = New System.Drawing.Point(440, 308)
        Me.buttonSaveAveragesToGrid.Name = "buttonSaveAveragesToGrid"
        Me.buttonSaveAveragesToGrid.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.buttonSaveAveragesToGrid.Size = New System.Drawing.Size(75, 96)
        Me.buttonSaveAveragesToGrid.TabIndex = 3
        Me.buttonSaveAveragesToGrid.Text = "Save"
        Me.buttonSaveAveragesToGrid.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.buttonSaveAveragesToGrid.UseVisualStyleBackColor = True
        '
        'buttonPrint
        '
        Me.buttonPrint.Enabled = False
        Me.buttonPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonPrint.Image = My.Resources.Resources.Print72x72
        Me.buttonPrint.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.buttonPrint.Location = New System.Drawing.Point(530, 308)
        Me.buttonPrint.Name = "buttonPrint"
        Me.buttonPrint.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.buttonPrint.Size = New System.Drawing.Size(75, 96)
        Me.buttonPrint.TabIndex = 2
        Me.buttonPrint.Text = "Print"
        Me.buttonPrint.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.buttonPrint.UseVisualStyleBackColor = True
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'textboxSpeed
        '
        Me.textboxSpeed.BackColor = System.Drawing.Color.Black
        Me.textboxSpeed.Cursor = System.Windows.Forms.Cursors.No
        Me.textboxSpeed.Font = New System.Drawing.Font("Dot Matrix", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textboxSpeed.ForeColor = System.Drawing.Color.LawnGreen
        Me.textboxSpeed.Location = New System.Drawing.Point(198, 427)
        Me.textboxSpeed.MinimumSize = New System.Drawing.Size(83, 35)
        Me.textboxSpeed.Multiline = True
        Me.textboxSpeed.Name = "textboxSpeed"
        Me.textboxSpeed.ReadOnly = True
        Me.textboxSpeed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.textboxSpeed.Size = New System.Drawing.Size(83, 35)
        Me.textboxSpeed.TabIndex = 29
        Me.textboxSpeed.Text = "888"
        Me.textboxSpeed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.textboxSpeed.WordWrap = False
        '
        'vscrollbarSpeed
        '
        Me.vscrollbarSpeed.Location = New System.Drawing.Point(281, 427)
        Me.vscrollbarSpeed.Maximum = 150
        Me.vscrollbarSpeed.Minimum = 20
        Me.vscrollbarSpeed.Name = "vscrollbarSpeed"
        Me.vscrollbarSpeed.Size = New System.Drawing.Size(28, 35)
        Me.vscrollbarSpeed.TabIndex = 31
        Me.vscrollbarSpeed.Value = 20
        '
        'textboxTimeNotRecorded
        '
        Me.textboxTimeNotRecorded.BackColor = System.Drawing.Color.Black
        Me.textboxTimeNotRecorded.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textboxTimeNotRecorded.ForeColor = System.Drawing.Color.Red
        Me.textboxTimeNotRecorded.Location = New System.Drawing.Point(621, 308)
        Me.textboxTimeNotRecorded.Multiline = True
        Me.textboxTimeNotRecorded.Name = "textboxTimeNotRecorded"
        Me.textboxTimeNotRecorded.ReadOnly = True
        Me.textboxTimeNotRecorded.Size = New System.Drawing.Size(75, 41)
        Me.textboxTimeNotRecorded.TabIndex = 32
        Me.textboxTimeNotRecorded.Text = "Times not" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "recorded"
        Me.textboxTimeNotRecorded.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.textboxTimeNotRecorded.Visible = False
        '
        'DGV
        '
        Me.DGV.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGV.BackgroundColor = System.Drawing.SystemColors.Control
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DIRTid, Me.DIRTmode, Me.DIRTdate, Me.DIRTtime, Me.DIRTpTime, Me.DirtrTime, Me.DIRTtTime})
        Me.DGV.GridColor = System.Drawing.Color.RoyalBlue
        Me.DGV.Location = New System.Drawing.Point(0, 494)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGV.Size = New System.Drawing.Size(726, 162)
        Me.DGV.TabIndex = 8
        '
        'DIRTid
        '
        Me.DIRTid.HeaderText = "TAG"
        Me.DIRTid.Name = "DIRTid"
        Me.DIRTid.ReadOnly = True
        '
        'DIRTmode
        '
        Me.DIRTmode.HeaderText = "Mode"
        Me.DIRTmode.Name = "DIRTmode"
        Me.DIRTmode.ReadOnly = True
        '
        'DIRTdate
        '
        Me.DIRTdate.HeaderText = "Date"
        Me.DIRTdate.Name = "DIRTdate"
        Me.DIRTdate.ReadOnly = True
        '
        'DIRTtime
        '
        Me.DIRTtime.HeaderText = "Time"
        Me.DIRTtime.Name = "DIRTtime"
        Me.DIRTtime.ReadOnly = True
        '
        'DIRTpTime
        '
        Me.DIRTpTime.HeaderText = "Perception Time"
        Me.DIRTpTime.Name = "DIRTpTime"
        Me.DIRTpTime.ReadOnly = True
        '
        'DirtrTime
        '
        Me.DirtrTime.HeaderText = "Reaction Time"
        Me.DirtrTime.Name = "DirtrTime"
        Me.DirtrTime.ReadOnly = True
        '
        'DIRTtTime
        '
        Me.DIRTtTime.HeaderText = "Total Time"
        Me.DIRTtTime.Name = "DIRTtTime"
        Me.DIRTtTime.ReadOnly = True
        '
        'textboxTAG
        '
        Me.textboxTAG.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textboxTAG.Location = New System.Drawing.Point(621, 323)
        Me.textboxTAG.MaximumSize = New System.Drawing.Size(75, 26)
        Me.textboxTAG.MaxLength = 3
        Me.textboxTAG.MinimumSize = New System.Drawing.Size(75, 26)
        Me.textboxTAG.Name = "textboxTAG"
        Me.textboxTAG.Size = New System.Drawing.Size(75, 26)
        Me.textboxTAG.TabIndex = 9
        Me.textboxTAG.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'labelTAG
        '
        Me.labelTAG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelTAG.Location = New System.Drawing.Point(621, 302)
        Me.labelTAG.Name = "labelTAG"
        Me.labelTAG.Size = New System.Drawing.Size(75, 20)
        Me.labelTAG.TabIndex = 10
        Me.labelTAG.Text = "Tag"
        Me.labelTAG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'buttonTimerProperties
        '
        Me.buttonTimerProperties.Location = New System.Drawing.Point(48, 48)
        Me.buttonTimerProperties.Name = "buttonTimerProperties"
        Me.buttonTimerProperties.Size = New System.Drawing.Size(24, 23)
        Me.buttonTimerProperties.TabIndex = 33
        Me.buttonTimerProperties.Text = "T"
        Me.buttonTimerProperties.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(78, 46)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(24, 23)
        Me.Button2.TabIndex = 34
        Me.Button2.Text = "A"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'DIRT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.ClientSize = New System.Drawing.Size(725, 677)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.buttonTimerProperties)
        Me.Controls.Add(Me.labelTAG)
        Me.Controls.Add(Me.textboxTAG)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.textboxTimeNotRecorded)
        Me.Controls.Add(Me.vscrollbarSpeed)
        Me.Controls.Add(Me.textboxSpeed)
        Me.Controls.Add(Me.buttonPrint)
        Me.Controls.Add(Me.buttonSaveAveragesToGrid)
        Me.Controls.Add(Me.textboxPerceptionTime3)
        Me.Controls.Add(Me.textboxReactionTime3)
        Me.Controls.Add(Me.textboxTotalTime3)
        Me.Controls.Add(Me.textboxFocus)
        Me.Controls.Add(Me.labelPerHourIs)
        Me.Controls.Add(Me.labelMeasurementSystem)
        Me.Controls.Add(Me.labelTotalTime)
        Me.Controls.Add(Me.labelReactionTime)
        Me.Controls.Add(Me.labelPerceptionTime)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.textboxDistanceTraveled)
        Me.Controls.Add(Me.textboxPerceptionTime)
        Me.Controls.Add(Me.buttonStart)
        Me.Controls.Add(Me.textboxReactionTime)
        Me.Controls.Add(Me.pictureboxLights)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.textboxTotalTime)
        Me.Controls.Add(Me.textboxRandom)
        Me.Controls.Add(Me.labelTitle)
        Me.Controls.Add(Me.buttonExit)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.GroupBox1)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "DIRT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DIRT™ - Driver's Informative Reaction Timer"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.pictureboxLights, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents buttonExit As System.Windows.Forms.Button
    Friend WithEvents labelTitle As System.Windows.Forms.Label
    Friend WithEvents textboxRandom As System.Windows.Forms.TextBox
    Friend WithEvents textboxTotalTime As System.Windows.Forms.TextBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ClockTimer As System.Windows.Forms.Timer
    Friend WithEvents textboxReactionTime As System.Windows.Forms.TextBox
    Friend WithEvents buttonStart As System.Windows.Forms.Button
    Friend WithEvents textboxPerceptionTime As System.Windows.Forms.TextBox
    Friend WithEvents FileToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuQuickStart As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents statusRegistration As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents RegMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewChangeLogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckForUpdatesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents textboxDistanceTraveled As System.Windows.Forms.TextBox
    Friend WithEvents labelPerceptionTime As System.Windows.Forms.Label
    Friend WithEvents labelReactionTime As System.Windows.Forms.Label
    Friend WithEvents labelTotalTime As System.Windows.Forms.Label
    Friend WithEvents labelMeasurementSystem As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pictureboxLights As System.Windows.Forms.PictureBox
    Friend WithEvents MenuItemMetric As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents labelPerHourIs As System.Windows.Forms.Label
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents toolstripMenuPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolstripMenuSounds As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents textboxFocus As System.Windows.Forms.TextBox
    Friend WithEvents textboxPerceptionTime3 As System.Windows.Forms.TextBox
    Friend WithEvents textboxReactionTime3 As System.Windows.Forms.TextBox
    Friend WithEvents textboxTotalTime3 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents buttonSaveAveragesToGrid As System.Windows.Forms.Button
    Friend WithEvents buttonPrint As System.Windows.Forms.Button
    Friend WithEvents labelThreeAveraged As System.Windows.Forms.Label
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents textboxSpeed As System.Windows.Forms.TextBox
    Friend WithEvents vscrollbarSpeed As System.Windows.Forms.VScrollBar
    Friend WithEvents textboxTimeNotRecorded As System.Windows.Forms.TextBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents MenuItemSaveGrid As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents textboxTAG As System.Windows.Forms.TextBox
    Friend WithEvents labelTAG As System.Windows.Forms.Label
    Friend WithEvents ToolStripMenuHighlighting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PerceptionTimerOnlyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents buttonTimerProperties As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents AudioTimerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DIRTid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DIRTmode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DIRTdate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DIRTtime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DIRTpTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DirtrTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DIRTtTime As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
