<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMainForm
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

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
        Dim FormBack As ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.rbnMainRibbon = New ComponentFactory.Krypton.Ribbon.KryptonRibbon()
        Me.cxtProcesses = New ComponentFactory.Krypton.Ribbon.KryptonRibbonContext()
        Me.tabProgram = New ComponentFactory.Krypton.Ribbon.KryptonRibbonTab()
        Me.KryptonRibbonGroup1 = New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup()
        Me.KryptonRibbonGroupTriple1 = New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupTriple()
        Me.btnHide = New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton()
        Me.btnRefresh = New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton()
        Me.btnExit = New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton()
        Me.tabSettings = New ComponentFactory.Krypton.Ribbon.KryptonRibbonTab()
        Me.KryptonRibbonGroup2 = New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup()
        Me.KryptonRibbonGroupLines1 = New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupLines()
        Me.chkStartup = New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton()
        Me.chkHideNotClose = New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton()
        Me.KryptonRibbonGroupLines2 = New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupLines()
        Me.chkTaskbarIcon = New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton()
        Me.chkHideOnMinimise = New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton()
        Me.chkLargeListing = New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton()
        Me.tabProcesses = New ComponentFactory.Krypton.Ribbon.KryptonRibbonTab()
        Me.KryptonRibbonGroup3 = New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup()
        Me.KryptonRibbonGroupTriple2 = New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupTriple()
        Me.btnKillSel = New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton()
        Me.btnPriority = New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton()
        Me.btnHideSel = New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton()
        Me.lstProcesses = New ComponentFactory.Krypton.Toolkit.KryptonListBox()
        Me.mnuProcessPriority = New ComponentFactory.Krypton.Toolkit.KryptonContextMenu()
        Me.KryptonContextMenuHeading2 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuHeading()
        Me.KryptonContextMenuItems2 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.KryptonContextMenuItem2 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem3 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem4 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem5 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem6 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem7 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.btnDonate = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.btnQuit = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItems1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.KryptonContextMenuItem1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuHeading1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuHeading()
        Me.icoTaskbar = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.mnuIcon = New ComponentFactory.Krypton.Toolkit.KryptonContextMenu()
        Me.KryptonContextMenuItems3 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.KryptonContextMenuItem8 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem9 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuItem10 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.tskPrioritySelect = New ComponentFactory.Krypton.Toolkit.KryptonTaskDialog()
        Me.priLow = New ComponentFactory.Krypton.Toolkit.KryptonTaskDialogCommand()
        Me.priMedLow = New ComponentFactory.Krypton.Toolkit.KryptonTaskDialogCommand()
        Me.priNormal = New ComponentFactory.Krypton.Toolkit.KryptonTaskDialogCommand()
        Me.priMedHigh = New ComponentFactory.Krypton.Toolkit.KryptonTaskDialogCommand()
        Me.priHigh = New ComponentFactory.Krypton.Toolkit.KryptonTaskDialogCommand()
        Me.priMax = New ComponentFactory.Krypton.Toolkit.KryptonTaskDialogCommand()
        Me.tmrATM = New System.Windows.Forms.Timer(Me.components)
        Me.chkRememberSize = New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton()
        FormBack = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        CType(FormBack, System.ComponentModel.ISupportInitialize).BeginInit()
        FormBack.SuspendLayout()
        CType(Me.rbnMainRibbon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FormBack
        '
        FormBack.Controls.Add(Me.rbnMainRibbon)
        FormBack.Controls.Add(Me.lstProcesses)
        FormBack.Dock = System.Windows.Forms.DockStyle.Fill
        FormBack.Location = New System.Drawing.Point(0, 0)
        FormBack.Name = "FormBack"
        FormBack.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        FormBack.Size = New System.Drawing.Size(634, 462)
        FormBack.TabIndex = 0
        '
        'rbnMainRibbon
        '
        Me.rbnMainRibbon.InDesignHelperMode = true
        Me.rbnMainRibbon.Name = "rbnMainRibbon"
        Me.rbnMainRibbon.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.rbnMainRibbon.RibbonAppButton.AppButtonShowRecentDocs = false
        Me.rbnMainRibbon.RibbonContexts.AddRange(New ComponentFactory.Krypton.Ribbon.KryptonRibbonContext() {Me.cxtProcesses})
        Me.rbnMainRibbon.RibbonTabs.AddRange(New ComponentFactory.Krypton.Ribbon.KryptonRibbonTab() {Me.tabProgram, Me.tabSettings, Me.tabProcesses})
        Me.rbnMainRibbon.SelectedContext = Nothing
        Me.rbnMainRibbon.SelectedTab = Me.tabSettings
        Me.rbnMainRibbon.Size = New System.Drawing.Size(634, 143)
        Me.rbnMainRibbon.TabIndex = 2
        Me.rbnMainRibbon.TabStop = false
        '
        'cxtProcesses
        '
        Me.cxtProcesses.ContextColor = System.Drawing.Color.Blue
        Me.cxtProcesses.ContextName = "ProcessSelected"
        Me.cxtProcesses.ContextTitle = "Processes"
        '
        'tabProgram
        '
        Me.tabProgram.Groups.AddRange(New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup() {Me.KryptonRibbonGroup1})
        Me.tabProgram.Text = "Program"
        '
        'KryptonRibbonGroup1
        '
        Me.KryptonRibbonGroup1.Items.AddRange(New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupContainer() {Me.KryptonRibbonGroupTriple1})
        Me.KryptonRibbonGroup1.TextLine1 = "Quick Options"
        '
        'KryptonRibbonGroupTriple1
        '
        Me.KryptonRibbonGroupTriple1.Items.AddRange(New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupItem() {Me.btnHide, Me.btnRefresh, Me.btnExit})
        '
        'btnHide
        '
        Me.btnHide.ImageLarge = Nothing
        Me.btnHide.TextLine1 = "Hide the"
        Me.btnHide.TextLine2 = "Program"
        '
        'btnRefresh
        '
        Me.btnRefresh.ImageLarge = Nothing
        Me.btnRefresh.TextLine1 = "Refresh"
        Me.btnRefresh.TextLine2 = "Task List"
        '
        'btnExit
        '
        Me.btnExit.ImageLarge = Nothing
        Me.btnExit.TextLine1 = "Exit Task"
        Me.btnExit.TextLine2 = "Manager"
        '
        'tabSettings
        '
        Me.tabSettings.Groups.AddRange(New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup() {Me.KryptonRibbonGroup2})
        Me.tabSettings.Text = "Settings"
        '
        'KryptonRibbonGroup2
        '
        Me.KryptonRibbonGroup2.Items.AddRange(New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupContainer() {Me.KryptonRibbonGroupLines1, Me.KryptonRibbonGroupLines2})
        Me.KryptonRibbonGroup2.TextLine1 = "All Settings"
        '
        'KryptonRibbonGroupLines1
        '
        Me.KryptonRibbonGroupLines1.Items.AddRange(New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupItem() {Me.chkStartup, Me.chkHideNotClose})
        '
        'chkStartup
        '
        Me.chkStartup.ButtonType = ComponentFactory.Krypton.Ribbon.GroupButtonType.Check
        Me.chkStartup.ImageLarge = Nothing
        Me.chkStartup.ImageSmall = Nothing
        Me.chkStartup.TextLine1 = "Launch on Startup"
        '
        'chkHideNotClose
        '
        Me.chkHideNotClose.ButtonType = ComponentFactory.Krypton.Ribbon.GroupButtonType.Check
        Me.chkHideNotClose.ImageLarge = Nothing
        Me.chkHideNotClose.ImageSmall = Nothing
        Me.chkHideNotClose.TextLine1 = "Close to Taskbar"
        '
        'KryptonRibbonGroupLines2
        '
        Me.KryptonRibbonGroupLines2.Items.AddRange(New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupItem() {Me.chkTaskbarIcon, Me.chkHideOnMinimise, Me.chkLargeListing, Me.chkRememberSize})
        '
        'chkTaskbarIcon
        '
        Me.chkTaskbarIcon.ButtonType = ComponentFactory.Krypton.Ribbon.GroupButtonType.Check
        Me.chkTaskbarIcon.Checked = true
        Me.chkTaskbarIcon.ImageLarge = Nothing
        Me.chkTaskbarIcon.ImageSmall = Nothing
        Me.chkTaskbarIcon.TextLine1 = "Always Show Taskbar Icon"
        '
        'chkHideOnMinimise
        '
        Me.chkHideOnMinimise.ButtonType = ComponentFactory.Krypton.Ribbon.GroupButtonType.Check
        Me.chkHideOnMinimise.Checked = true
        Me.chkHideOnMinimise.ImageLarge = Nothing
        Me.chkHideOnMinimise.ImageSmall = Nothing
        Me.chkHideOnMinimise.TextLine1 = "Hide when Minimised"
        '
        'chkLargeListing
        '
        Me.chkLargeListing.ButtonType = ComponentFactory.Krypton.Ribbon.GroupButtonType.Check
        Me.chkLargeListing.ImageLarge = Nothing
        Me.chkLargeListing.ImageSmall = Nothing
        Me.chkLargeListing.TextLine1 = "Use Large List Entries"
        '
        'tabProcesses
        '
        Me.tabProcesses.ContextName = "ProcessSelected"
        Me.tabProcesses.Groups.AddRange(New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup() {Me.KryptonRibbonGroup3})
        Me.tabProcesses.Text = "Modify Running Processes"
        '
        'KryptonRibbonGroup3
        '
        Me.KryptonRibbonGroup3.Items.AddRange(New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupContainer() {Me.KryptonRibbonGroupTriple2})
        Me.KryptonRibbonGroup3.TextLine1 = "Running Processes"
        '
        'KryptonRibbonGroupTriple2
        '
        Me.KryptonRibbonGroupTriple2.Items.AddRange(New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupItem() {Me.btnKillSel, Me.btnPriority, Me.btnHideSel})
        '
        'btnKillSel
        '
        Me.btnKillSel.ImageLarge = Nothing
        Me.btnKillSel.TextLine1 = "Kill"
        Me.btnKillSel.TextLine2 = "Selected"
        '
        'btnPriority
        '
        Me.btnPriority.ImageLarge = Nothing
        Me.btnPriority.TextLine1 = "Change"
        Me.btnPriority.TextLine2 = "Priority"
        '
        'btnHideSel
        '
        Me.btnHideSel.ImageLarge = Nothing
        Me.btnHideSel.TextLine1 = "Hide"
        Me.btnHideSel.TextLine2 = "Selected"
        '
        'lstProcesses
        '
        Me.lstProcesses.BackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.InputControlItemInactive
        Me.lstProcesses.BorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.InputControlProfessional
        Me.lstProcesses.Items.AddRange(New Object() {"Lock One", "Lock Two", "Lock Three", "Loch Loland"})
        Me.lstProcesses.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.lstProcesses.Location = New System.Drawing.Point(213, 161)
        Me.lstProcesses.Name = "lstProcesses"
        Me.lstProcesses.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.lstProcesses.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstProcesses.Size = New System.Drawing.Size(236, 118)
        Me.lstProcesses.TabIndex = 0
        '
        'mnuProcessPriority
        '
        Me.mnuProcessPriority.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuHeading2, Me.KryptonContextMenuItems2})
        Me.mnuProcessPriority.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        '
        'KryptonContextMenuHeading2
        '
        Me.KryptonContextMenuHeading2.ExtraText = ""
        Me.KryptonContextMenuHeading2.Text = "Current Priority:"
        '
        'KryptonContextMenuItems2
        '
        Me.KryptonContextMenuItems2.ImageColumn = false
        Me.KryptonContextMenuItems2.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuItem2, Me.KryptonContextMenuItem3, Me.KryptonContextMenuItem4, Me.KryptonContextMenuItem5, Me.KryptonContextMenuItem6, Me.KryptonContextMenuItem7})
        '
        'KryptonContextMenuItem2
        '
        Me.KryptonContextMenuItem2.Text = "Low"
        '
        'KryptonContextMenuItem3
        '
        Me.KryptonContextMenuItem3.Text = "Below Normal"
        '
        'KryptonContextMenuItem4
        '
        Me.KryptonContextMenuItem4.Text = "Normal"
        '
        'KryptonContextMenuItem5
        '
        Me.KryptonContextMenuItem5.Text = "Above Normal"
        '
        'KryptonContextMenuItem6
        '
        Me.KryptonContextMenuItem6.Text = "High"
        '
        'KryptonContextMenuItem7
        '
        Me.KryptonContextMenuItem7.Text = "Realtime"
        '
        'btnDonate
        '
        Me.btnDonate.Text = "Donate"
        '
        'btnQuit
        '
        Me.btnQuit.Text = "Exit"
        '
        'KryptonContextMenuItems1
        '
        Me.KryptonContextMenuItems1.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuItem1})
        '
        'KryptonContextMenuItem1
        '
        Me.KryptonContextMenuItem1.Text = "Menu Item"
        '
        'KryptonContextMenuHeading1
        '
        Me.KryptonContextMenuHeading1.ExtraText = ""
        '
        'icoTaskbar
        '
        Me.icoTaskbar.Text = "Advanced Task Manager"
        Me.icoTaskbar.Visible = True
        '
        'mnuIcon
        '
        Me.mnuIcon.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuItems3})
        Me.mnuIcon.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        '
        'KryptonContextMenuItems3
        '
        Me.KryptonContextMenuItems3.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuItem8, Me.KryptonContextMenuItem9})
        '
        'KryptonContextMenuItem8
        '
        Me.KryptonContextMenuItem8.Text = "Show Advanced Task Manager"
        '
        'KryptonContextMenuItem9
        '
        Me.KryptonContextMenuItem9.Text = "Exit Advanced Task Manager"
        '
        'KryptonContextMenuItem10
        '
        Me.KryptonContextMenuItem10.Text = "Menu Item"
        '
        'tskPrioritySelect
        '
        Me.tskPrioritySelect.CheckboxText = Nothing
        Me.tskPrioritySelect.CommandButtons.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonTaskDialogCommand() {Me.priLow, Me.priMedLow, Me.priNormal, Me.priMedHigh, Me.priHigh, Me.priMax})
        Me.tskPrioritySelect.CommonButtons = ComponentFactory.Krypton.Toolkit.TaskDialogButtons.None
        Me.tskPrioritySelect.Content = Nothing
        Me.tskPrioritySelect.DefaultRadioButton = Nothing
        Me.tskPrioritySelect.FooterHyperlink = Nothing
        Me.tskPrioritySelect.FooterText = "WARNING: Changing process priorities may cause system instability!"
        Me.tskPrioritySelect.MainInstruction = "Select the new priority for the selected process(es)"
        Me.tskPrioritySelect.Tag = Nothing
        Me.tskPrioritySelect.WindowTitle = "Select a process priority..."
        '
        'priLow
        '
        Me.priLow.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.priLow.ExtraText = ""
        Me.priLow.Image = Nothing
        Me.priLow.Text = "Low"
        '
        'priMedLow
        '
        Me.priMedLow.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.priMedLow.ExtraText = ""
        Me.priMedLow.Image = Nothing
        Me.priMedLow.Text = "Below Normal"
        '
        'priNormal
        '
        Me.priNormal.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.priNormal.ExtraText = ""
        Me.priNormal.Image = Nothing
        Me.priNormal.Text = "Normal"
        '
        'priMedHigh
        '
        Me.priMedHigh.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.priMedHigh.ExtraText = ""
        Me.priMedHigh.Image = Nothing
        Me.priMedHigh.Text = "Above Normal"
        '
        'priHigh
        '
        Me.priHigh.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.priHigh.ExtraText = ""
        Me.priHigh.Image = Nothing
        Me.priHigh.Text = "High"
        '
        'priMax
        '
        Me.priMax.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.priMax.ExtraText = ""
        Me.priMax.Image = Nothing
        Me.priMax.Text = "Realtime"
        '
        'tmrATM
        '
        Me.tmrATM.Enabled = True
        Me.tmrATM.Interval = 10000
        '
        'chkRememberSize
        '
        Me.chkRememberSize.ButtonType = ComponentFactory.Krypton.Ribbon.GroupButtonType.Check
        Me.chkRememberSize.Checked = true
        Me.chkRememberSize.ImageSmall = Nothing
        Me.chkRememberSize.TextLine1 = "Remember Window Data"
        '
        'frmMainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(634, 462)
        Me.Controls.Add(FormBack)
        Me.Name = "frmMainForm"
        Me.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.ShowIcon = false
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Advanced Task Manager"
        CType(FormBack, System.ComponentModel.ISupportInitialize).EndInit()
        FormBack.ResumeLayout(false)
        FormBack.PerformLayout
        CType(Me.rbnMainRibbon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents lstProcesses As ComponentFactory.Krypton.Toolkit.KryptonListBox
    Friend WithEvents rbnMainRibbon As ComponentFactory.Krypton.Ribbon.KryptonRibbon
    Friend WithEvents cxtProcesses As ComponentFactory.Krypton.Ribbon.KryptonRibbonContext
    Friend WithEvents tabProgram As ComponentFactory.Krypton.Ribbon.KryptonRibbonTab
    Friend WithEvents KryptonRibbonGroup1 As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup
    Friend WithEvents KryptonRibbonGroupTriple1 As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupTriple
    Friend WithEvents btnHide As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents btnRefresh As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents btnExit As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents tabSettings As ComponentFactory.Krypton.Ribbon.KryptonRibbonTab
    Friend WithEvents KryptonRibbonGroup2 As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup
    Friend WithEvents KryptonRibbonGroupLines1 As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupLines
    Friend WithEvents chkStartup As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents chkHideNotClose As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents KryptonRibbonGroupLines2 As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupLines
    Friend WithEvents chkTaskbarIcon As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents chkHideOnMinimise As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents tabProcesses As ComponentFactory.Krypton.Ribbon.KryptonRibbonTab
    Friend WithEvents KryptonRibbonGroup3 As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup
    Friend WithEvents KryptonRibbonGroupTriple2 As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupTriple
    Friend WithEvents btnKillSel As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents btnPriority As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents btnHideSel As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents btnDonate As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents btnQuit As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents chkLargeListing As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents mnuProcessPriority As ComponentFactory.Krypton.Toolkit.KryptonContextMenu
    Friend WithEvents KryptonContextMenuHeading2 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuHeading
    Friend WithEvents KryptonContextMenuItems2 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents KryptonContextMenuItem2 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem3 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem4 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem5 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem6 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem7 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItems1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents KryptonContextMenuItem1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuHeading1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuHeading
    Friend WithEvents icoTaskbar As System.Windows.Forms.NotifyIcon
    Friend WithEvents mnuIcon As ComponentFactory.Krypton.Toolkit.KryptonContextMenu
    Friend WithEvents KryptonContextMenuItems3 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents KryptonContextMenuItem8 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem9 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem10 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents tskPrioritySelect As ComponentFactory.Krypton.Toolkit.KryptonTaskDialog
    Friend WithEvents priLow As ComponentFactory.Krypton.Toolkit.KryptonTaskDialogCommand
    Friend WithEvents priMedLow As ComponentFactory.Krypton.Toolkit.KryptonTaskDialogCommand
    Friend WithEvents priNormal As ComponentFactory.Krypton.Toolkit.KryptonTaskDialogCommand
    Friend WithEvents priMedHigh As ComponentFactory.Krypton.Toolkit.KryptonTaskDialogCommand
    Friend WithEvents priHigh As ComponentFactory.Krypton.Toolkit.KryptonTaskDialogCommand
    Friend WithEvents priMax As ComponentFactory.Krypton.Toolkit.KryptonTaskDialogCommand
    Friend WithEvents tmrATM As System.Windows.Forms.Timer
    Friend WithEvents chkRememberSize As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton

End Class
