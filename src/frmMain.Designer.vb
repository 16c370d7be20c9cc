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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.lblProfiles = New System.Windows.Forms.Label
        Me.TreeContext = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnNew = New System.Windows.Forms.ToolStripMenuItem
        Me.btnNewCommandList = New System.Windows.Forms.ToolStripMenuItem
        Me.btnNewProcess = New System.Windows.Forms.ToolStripMenuItem
        Me.btnDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnLock = New System.Windows.Forms.ToolStripMenuItem
        Me.btnUnlock = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusStrip = New System.Windows.Forms.StatusStrip
        Me.stripActiveProfile = New System.Windows.Forms.ToolStripStatusLabel
        Me.TrayIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.TrayContext = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnTrayLock = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator
        Me.btnTrayShowHide = New System.Windows.Forms.ToolStripMenuItem
        Me.btnTrayExit = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip = New System.Windows.Forms.MenuStrip
        Me.btnFile = New System.Windows.Forms.ToolStripMenuItem
        Me.btnSave = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSetDefaultController = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.btnImport = New System.Windows.Forms.ToolStripMenuItem
        Me.btnExport = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator
        Me.btnExit = New System.Windows.Forms.ToolStripMenuItem
        Me.btnSettings = New System.Windows.Forms.ToolStripMenuItem
        Me.btnTelemetry = New System.Windows.Forms.ToolStripMenuItem
        Me.btnAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.cmbControllers = New System.Windows.Forms.ComboBox
        Me.TipsController = New System.Windows.Forms.ToolTip(Me.components)
        Me.TipsControlNodes = New System.Windows.Forms.ToolTip(Me.components)
        Me.treeControlNodes = New Joymote.TreeView
        Me.imgTree = New System.Windows.Forms.ImageList(Me.components)
        Me.ImportDialog = New System.Windows.Forms.OpenFileDialog
        Me.ExportDialog = New System.Windows.Forms.SaveFileDialog
        Me.TipsTelemetry = New System.Windows.Forms.ToolTip(Me.components)
        Me.lstTelemetry = New System.Windows.Forms.ListBox
        Me.Splitter = New System.Windows.Forms.SplitContainer
        Me.TreeContext.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.TrayContext.SuspendLayout()
        Me.MenuStrip.SuspendLayout()
        Me.Splitter.Panel1.SuspendLayout()
        Me.Splitter.Panel2.SuspendLayout()
        Me.Splitter.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblProfiles
        '
        Me.lblProfiles.AutoSize = True
        Me.lblProfiles.Location = New System.Drawing.Point(12, 9)
        Me.lblProfiles.Name = "lblProfiles"
        Me.lblProfiles.Size = New System.Drawing.Size(41, 13)
        Me.lblProfiles.TabIndex = 5
        Me.lblProfiles.Text = "Profiles"
        '
        'TreeContext
        '
        Me.TreeContext.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.btnDelete, Me.ToolStripMenuItem2, Me.btnEdit, Me.ToolStripMenuItem1, Me.btnLock, Me.btnUnlock})
        Me.TreeContext.Name = "ProfileContext"
        Me.TreeContext.Size = New System.Drawing.Size(112, 126)
        '
        'btnNew
        '
        Me.btnNew.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNewCommandList, Me.btnNewProcess})
        Me.btnNew.Image = My.Resources.Resources.Add
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(111, 22)
        Me.btnNew.Text = "New"
        '
        'btnNewCommandList
        '
        Me.btnNewCommandList.Image = My.Resources.Resources.Command_List
        Me.btnNewCommandList.Name = "btnNewCommandList"
        Me.btnNewCommandList.Size = New System.Drawing.Size(152, 22)
        Me.btnNewCommandList.Text = "Command List"
        '
        'btnNewProcess
        '
        Me.btnNewProcess.Image = My.Resources.Resources.Application
        Me.btnNewProcess.Name = "btnNewProcess"
        Me.btnNewProcess.Size = New System.Drawing.Size(152, 22)
        Me.btnNewProcess.Text = "Application"
        '
        'btnDelete
        '
        Me.btnDelete.Image = My.Resources.Resources.Delete
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(111, 22)
        Me.btnDelete.Text = "Delete"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(108, 6)
        '
        'btnEdit
        '
        Me.btnEdit.Image = My.Resources.Resources.Edit
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(111, 22)
        Me.btnEdit.Text = "Edit"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(108, 6)
        '
        'btnLock
        '
        Me.btnLock.Image = My.Resources.Resources.Lock
        Me.btnLock.Name = "btnLock"
        Me.btnLock.Size = New System.Drawing.Size(111, 22)
        Me.btnLock.Text = "Lock"
        '
        'btnUnlock
        '
        Me.btnUnlock.Image = My.Resources.Resources.Lock_Open
        Me.btnUnlock.Name = "btnUnlock"
        Me.btnUnlock.Size = New System.Drawing.Size(111, 22)
        Me.btnUnlock.Text = "Unlock"
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stripActiveProfile})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 459)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(387, 24)
        Me.StatusStrip.TabIndex = 14
        '
        'stripActiveProfile
        '
        Me.stripActiveProfile.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.stripActiveProfile.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.stripActiveProfile.Name = "stripActiveProfile"
        Me.stripActiveProfile.Size = New System.Drawing.Size(83, 19)
        Me.stripActiveProfile.Text = "Application: -"
        Me.stripActiveProfile.ToolTipText = "Process of active window."
        '
        'TrayIcon
        '
        Me.TrayIcon.ContextMenuStrip = Me.TrayContext
        Me.TrayIcon.Text = "Joymote"
        Me.TrayIcon.Visible = True
        '
        'TrayContext
        '
        Me.TrayContext.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnTrayLock, Me.ToolStripMenuItem5, Me.btnTrayShowHide, Me.btnTrayExit})
        Me.TrayContext.Name = "TrayContext"
        Me.TrayContext.Size = New System.Drawing.Size(178, 76)
        '
        'btnTrayLock
        '
        Me.btnTrayLock.Name = "btnTrayLock"
        Me.btnTrayLock.Size = New System.Drawing.Size(177, 22)
        Me.btnTrayLock.Text = "&Lock to Application"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(174, 6)
        '
        'btnTrayShowHide
        '
        Me.btnTrayShowHide.Name = "btnTrayShowHide"
        Me.btnTrayShowHide.Size = New System.Drawing.Size(177, 22)
        Me.btnTrayShowHide.Text = "&Show / Hide"
        '
        'btnTrayExit
        '
        Me.btnTrayExit.Name = "btnTrayExit"
        Me.btnTrayExit.Size = New System.Drawing.Size(177, 22)
        Me.btnTrayExit.Text = "E&xit"
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnFile, Me.btnSettings, Me.btnTelemetry, Me.btnAbout})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MenuStrip.Size = New System.Drawing.Size(387, 24)
        Me.MenuStrip.TabIndex = 16
        Me.MenuStrip.Text = "MenuStrip"
        '
        'btnFile
        '
        Me.btnFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSave, Me.ToolStripMenuItem6, Me.btnSetDefaultController, Me.ToolStripMenuItem3, Me.btnImport, Me.btnExport, Me.ToolStripMenuItem4, Me.btnExit})
        Me.btnFile.Name = "btnFile"
        Me.btnFile.Size = New System.Drawing.Size(37, 20)
        Me.btnFile.Text = "&File"
        '
        'btnSave
        '
        Me.btnSave.Image = My.Resources.Resources.Disk
        Me.btnSave.Name = "btnSave"
        Me.btnSave.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.btnSave.Size = New System.Drawing.Size(201, 22)
        Me.btnSave.Text = "&Save"
        Me.btnSave.ToolTipText = "Save configuration and settings. Note that Joymote will also save both on progra" & _
            "m exit."
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(198, 6)
        '
        'btnSetDefaultController
        '
        Me.btnSetDefaultController.Name = "btnSetDefaultController"
        Me.btnSetDefaultController.Size = New System.Drawing.Size(201, 22)
        Me.btnSetDefaultController.Text = "Set as Default Controller"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(198, 6)
        '
        'btnImport
        '
        Me.btnImport.Image = CType(resources.GetObject("btnImport.Image"), System.Drawing.Image)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(201, 22)
        Me.btnImport.Text = "Import..."
        '
        'btnExport
        '
        Me.btnExport.Image = CType(resources.GetObject("btnExport.Image"), System.Drawing.Image)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(201, 22)
        Me.btnExport.Text = "Export..."
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(198, 6)
        '
        'btnExit
        '
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(201, 22)
        Me.btnExit.Text = "E&xit"
        '
        'btnSettings
        '
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.Size = New System.Drawing.Size(61, 20)
        Me.btnSettings.Text = "&Settings"
        '
        'btnTelemetry
        '
        Me.btnTelemetry.Name = "btnTelemetry"
        Me.btnTelemetry.Size = New System.Drawing.Size(72, 20)
        Me.btnTelemetry.Text = "&Telemetry"
        '
        'btnAbout
        '
        Me.btnAbout.Name = "btnAbout"
        Me.btnAbout.Size = New System.Drawing.Size(52, 20)
        Me.btnAbout.Text = "&About"
        '
        'cmbControllers
        '
        Me.cmbControllers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbControllers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbControllers.FormattingEnabled = True
        Me.cmbControllers.Location = New System.Drawing.Point(12, 29)
        Me.cmbControllers.Name = "cmbControllers"
        Me.cmbControllers.Size = New System.Drawing.Size(363, 21)
        Me.cmbControllers.TabIndex = 17
        Me.TipsController.SetToolTip(Me.cmbControllers, "Currently active controller.")
        '
        'TipsController
        '
        Me.TipsController.Active = False
        Me.TipsController.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.TipsController.ToolTipTitle = "Controllers"
        '
        'TipsControlNodes
        '
        Me.TipsControlNodes.Active = False
        Me.TipsControlNodes.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.TipsControlNodes.ToolTipTitle = "Control Nodes"
        '
        'treeControlNodes
        '
        Me.treeControlNodes.AllowDrop = True
        Me.treeControlNodes.ContextMenuStrip = Me.TreeContext
        Me.treeControlNodes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.treeControlNodes.ImageIndex = 0
        Me.treeControlNodes.ImageList = Me.imgTree
        Me.treeControlNodes.Location = New System.Drawing.Point(0, 0)
        Me.treeControlNodes.Name = "treeControlNodes"
        Me.treeControlNodes.SelectedImageIndex = 0
        Me.treeControlNodes.ShowRootLines = False
        Me.treeControlNodes.Size = New System.Drawing.Size(363, 295)
        Me.treeControlNodes.TabIndex = 21
        Me.TipsControlNodes.SetToolTip(Me.treeControlNodes, "Treeview of control nodes.")
        '
        'imgTree
        '
        Me.imgTree.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imgTree.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgTree.TransparentColor = System.Drawing.Color.Transparent
        '
        'ImportDialog
        '
        Me.ImportDialog.FileName = "Joymote configuration.xml"
        Me.ImportDialog.Filter = "Joymote Configuration XML File|*.xml|All files|*.*"
        Me.ImportDialog.Title = "Import a Joymote configuration file"
        '
        'ExportDialog
        '
        Me.ExportDialog.FileName = "Joymote configuration.xml"
        Me.ExportDialog.Filter = "Joymote Configuration XML File|*.xml|All files|*.*"
        Me.ExportDialog.Title = "Export a Joymote configuration file"
        '
        'TipsTelemetry
        '
        Me.TipsTelemetry.Active = False
        Me.TipsTelemetry.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.TipsTelemetry.ToolTipTitle = "Telemetry"
        '
        'lstTelemetry
        '
        Me.lstTelemetry.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstTelemetry.FormattingEnabled = True
        Me.lstTelemetry.IntegralHeight = False
        Me.lstTelemetry.Location = New System.Drawing.Point(0, 0)
        Me.lstTelemetry.Name = "lstTelemetry"
        Me.lstTelemetry.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstTelemetry.Size = New System.Drawing.Size(363, 101)
        Me.lstTelemetry.TabIndex = 23
        Me.TipsTelemetry.SetToolTip(Me.lstTelemetry, "Telemetry of the active controller.")
        '
        'Splitter
        '
        Me.Splitter.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Splitter.Location = New System.Drawing.Point(12, 56)
        Me.Splitter.Name = "Splitter"
        Me.Splitter.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'Splitter.Panel1
        '
        Me.Splitter.Panel1.Controls.Add(Me.treeControlNodes)
        '
        'Splitter.Panel2
        '
        Me.Splitter.Panel2.Controls.Add(Me.lstTelemetry)
        Me.Splitter.Size = New System.Drawing.Size(363, 400)
        Me.Splitter.SplitterDistance = 295
        Me.Splitter.TabIndex = 22
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(387, 483)
        Me.Controls.Add(Me.Splitter)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.lblProfiles)
        Me.Controls.Add(Me.cmbControllers)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip
        Me.MinimumSize = New System.Drawing.Size(393, 384)
        Me.Name = "frmMain"
        Me.Text = "Joymote"
        Me.TreeContext.ResumeLayout(False)
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.TrayContext.ResumeLayout(False)
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.Splitter.Panel1.ResumeLayout(False)
        Me.Splitter.Panel2.ResumeLayout(False)
        Me.Splitter.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblProfiles As System.Windows.Forms.Label
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents stripActiveProfile As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TrayIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents TrayContext As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnTrayExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents btnFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmbControllers As System.Windows.Forms.ComboBox
    Friend WithEvents TipsController As System.Windows.Forms.ToolTip
    Friend WithEvents TreeContext As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TipsControlNodes As System.Windows.Forms.ToolTip
    Friend WithEvents btnSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnNewCommandList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnNewProcess As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnLock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnUnlock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnTelemetry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents imgTree As System.Windows.Forms.ImageList
    Friend WithEvents btnTrayLock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Splitter As System.Windows.Forms.SplitContainer
    Friend WithEvents treeControlNodes As Joymote.TreeView
    Friend WithEvents lstTelemetry As System.Windows.Forms.ListBox
    Friend WithEvents ImportDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ExportDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnTrayShowHide As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSetDefaultController As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TipsTelemetry As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator

End Class
