<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommand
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommand))
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.grpController = New System.Windows.Forms.GroupBox
        Me.txtControllerKey = New System.Windows.Forms.TextBox
        Me.lblControllerButton = New System.Windows.Forms.Label
        Me.pctController = New System.Windows.Forms.PictureBox
        Me.pctStatus = New System.Windows.Forms.PictureBox
        Me.tabCommands = New System.Windows.Forms.TabControl
        Me.tabKeyboard = New System.Windows.Forms.TabPage
        Me.grpDownUpEvent = New System.Windows.Forms.GroupBox
        Me.lblKeyDown = New System.Windows.Forms.Label
        Me.lstButtonDown = New System.Windows.Forms.ListBox
        Me.lstButtonUp = New System.Windows.Forms.ListBox
        Me.btnMoveLeft = New System.Windows.Forms.Button
        Me.lblKeyUp = New System.Windows.Forms.Label
        Me.btnMoveDown = New System.Windows.Forms.Button
        Me.btnMoveRight = New System.Windows.Forms.Button
        Me.btnMoveUp = New System.Windows.Forms.Button
        Me.grpRepeat = New System.Windows.Forms.GroupBox
        Me.chkKeyboardRepeat = New System.Windows.Forms.CheckBox
        Me.lblKeyboardRepeatInterval = New System.Windows.Forms.Label
        Me.lblKeyboardRepeatMs = New System.Windows.Forms.Label
        Me.numKeyboardRepeatInterval = New System.Windows.Forms.NumericUpDown
        Me.grpInputKeystrokes = New System.Windows.Forms.GroupBox
        Me.tabMouse = New System.Windows.Forms.TabPage
        Me.grpSpeed = New System.Windows.Forms.GroupBox
        Me.numMouseSpeed = New System.Windows.Forms.NumericUpDown
        Me.grpAction = New System.Windows.Forms.GroupBox
        Me.tblMouseOptions = New System.Windows.Forms.TableLayoutPanel
        Me.lblMove = New System.Windows.Forms.Label
        Me.rdoMouseScroll = New System.Windows.Forms.RadioButton
        Me.rdoMouseMoveHorizontal = New System.Windows.Forms.RadioButton
        Me.rdoMouseMoveVertical = New System.Windows.Forms.RadioButton
        Me.lblScroll = New System.Windows.Forms.Label
        Me.rdoMouseHScroll = New System.Windows.Forms.RadioButton
        Me.lblClick = New System.Windows.Forms.Label
        Me.rdoMouseClickLeft = New System.Windows.Forms.RadioButton
        Me.rdoMouseClickMiddle = New System.Windows.Forms.RadioButton
        Me.rdoMouseClickRight = New System.Windows.Forms.RadioButton
        Me.tabSpecial = New System.Windows.Forms.TabPage
        Me.btnSpecialSettings = New System.Windows.Forms.Button
        Me.cmbSpecialSelection = New System.Windows.Forms.ComboBox
        Me.imgCommands = New System.Windows.Forms.ImageList(Me.components)
        Me.lblCommandStatus = New System.Windows.Forms.Label
        Me.txtKeyboardCommands = New Joymote.KeyEventTextBox
        Me.grpController.SuspendLayout()
        CType(Me.pctController, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabCommands.SuspendLayout()
        Me.tabKeyboard.SuspendLayout()
        Me.grpDownUpEvent.SuspendLayout()
        Me.grpRepeat.SuspendLayout()
        CType(Me.numKeyboardRepeatInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpInputKeystrokes.SuspendLayout()
        Me.tabMouse.SuspendLayout()
        Me.grpSpeed.SuspendLayout()
        CType(Me.numMouseSpeed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAction.SuspendLayout()
        Me.tblMouseOptions.SuspendLayout()
        Me.tabSpecial.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnOK.Location = New System.Drawing.Point(256, 379)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(59, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(321, 379)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(59, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        '
        'grpController
        '
        Me.grpController.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpController.Controls.Add(Me.txtControllerKey)
        Me.grpController.Controls.Add(Me.lblControllerButton)
        Me.grpController.Controls.Add(Me.pctController)
        Me.grpController.Location = New System.Drawing.Point(12, 12)
        Me.grpController.Name = "grpController"
        Me.grpController.Size = New System.Drawing.Size(368, 62)
        Me.grpController.TabIndex = 12
        Me.grpController.TabStop = False
        Me.grpController.Text = "       Controller"
        '
        'txtControllerKey
        '
        Me.txtControllerKey.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtControllerKey.Location = New System.Drawing.Point(50, 26)
        Me.txtControllerKey.Name = "txtControllerKey"
        Me.txtControllerKey.ReadOnly = True
        Me.txtControllerKey.Size = New System.Drawing.Size(312, 20)
        Me.txtControllerKey.TabIndex = 15
        Me.txtControllerKey.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblControllerButton
        '
        Me.lblControllerButton.AutoSize = True
        Me.lblControllerButton.Location = New System.Drawing.Point(6, 29)
        Me.lblControllerButton.Name = "lblControllerButton"
        Me.lblControllerButton.Size = New System.Drawing.Size(38, 13)
        Me.lblControllerButton.TabIndex = 14
        Me.lblControllerButton.Text = "Button"
        '
        'pctController
        '
        Me.pctController.Image = CType(resources.GetObject("pctController.Image"), System.Drawing.Image)
        Me.pctController.Location = New System.Drawing.Point(9, 0)
        Me.pctController.Name = "pctController"
        Me.pctController.Size = New System.Drawing.Size(16, 16)
        Me.pctController.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pctController.TabIndex = 5
        Me.pctController.TabStop = False
        '
        'pctStatus
        '
        Me.pctStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pctStatus.Image = My.Resources.Resources.Invalid
        Me.pctStatus.Location = New System.Drawing.Point(13, 383)
        Me.pctStatus.Name = "pctStatus"
        Me.pctStatus.Size = New System.Drawing.Size(16, 16)
        Me.pctStatus.TabIndex = 16
        Me.pctStatus.TabStop = False
        '
        'tabCommands
        '
        Me.tabCommands.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabCommands.Controls.Add(Me.tabKeyboard)
        Me.tabCommands.Controls.Add(Me.tabMouse)
        Me.tabCommands.Controls.Add(Me.tabSpecial)
        Me.tabCommands.ImageList = Me.imgCommands
        Me.tabCommands.Location = New System.Drawing.Point(12, 80)
        Me.tabCommands.Name = "tabCommands"
        Me.tabCommands.SelectedIndex = 0
        Me.tabCommands.Size = New System.Drawing.Size(368, 293)
        Me.tabCommands.TabIndex = 11
        '
        'tabKeyboard
        '
        Me.tabKeyboard.Controls.Add(Me.grpDownUpEvent)
        Me.tabKeyboard.Controls.Add(Me.grpRepeat)
        Me.tabKeyboard.Controls.Add(Me.grpInputKeystrokes)
        Me.tabKeyboard.ImageIndex = 0
        Me.tabKeyboard.Location = New System.Drawing.Point(4, 23)
        Me.tabKeyboard.Name = "tabKeyboard"
        Me.tabKeyboard.Padding = New System.Windows.Forms.Padding(3)
        Me.tabKeyboard.Size = New System.Drawing.Size(360, 266)
        Me.tabKeyboard.TabIndex = 0
        Me.tabKeyboard.Text = "Keyboard"
        Me.tabKeyboard.UseVisualStyleBackColor = True
        '
        'grpDownUpEvent
        '
        Me.grpDownUpEvent.Controls.Add(Me.lblKeyDown)
        Me.grpDownUpEvent.Controls.Add(Me.lstButtonDown)
        Me.grpDownUpEvent.Controls.Add(Me.lstButtonUp)
        Me.grpDownUpEvent.Controls.Add(Me.btnMoveLeft)
        Me.grpDownUpEvent.Controls.Add(Me.lblKeyUp)
        Me.grpDownUpEvent.Controls.Add(Me.btnMoveDown)
        Me.grpDownUpEvent.Controls.Add(Me.btnMoveRight)
        Me.grpDownUpEvent.Controls.Add(Me.btnMoveUp)
        Me.grpDownUpEvent.Location = New System.Drawing.Point(6, 60)
        Me.grpDownUpEvent.Name = "grpDownUpEvent"
        Me.grpDownUpEvent.Size = New System.Drawing.Size(348, 167)
        Me.grpDownUpEvent.TabIndex = 26
        Me.grpDownUpEvent.TabStop = False
        Me.grpDownUpEvent.Text = "Press Event"
        '
        'lblKeyDown
        '
        Me.lblKeyDown.AutoSize = True
        Me.lblKeyDown.Location = New System.Drawing.Point(7, 17)
        Me.lblKeyDown.Name = "lblKeyDown"
        Me.lblKeyDown.Size = New System.Drawing.Size(69, 13)
        Me.lblKeyDown.TabIndex = 20
        Me.lblKeyDown.Text = "Button Down"
        '
        'lstButtonDown
        '
        Me.lstButtonDown.DisplayMember = "description"
        Me.lstButtonDown.FormattingEnabled = True
        Me.lstButtonDown.Location = New System.Drawing.Point(6, 35)
        Me.lstButtonDown.Name = "lstButtonDown"
        Me.lstButtonDown.Size = New System.Drawing.Size(145, 121)
        Me.lstButtonDown.TabIndex = 18
        '
        'lstButtonUp
        '
        Me.lstButtonUp.DisplayMember = "description"
        Me.lstButtonUp.FormattingEnabled = True
        Me.lstButtonUp.Location = New System.Drawing.Point(197, 35)
        Me.lstButtonUp.Name = "lstButtonUp"
        Me.lstButtonUp.Size = New System.Drawing.Size(145, 121)
        Me.lstButtonUp.TabIndex = 19
        '
        'btnMoveLeft
        '
        Me.btnMoveLeft.Image = My.Resources.Resources.Arrow_Left
        Me.btnMoveLeft.Location = New System.Drawing.Point(163, 97)
        Me.btnMoveLeft.Name = "btnMoveLeft"
        Me.btnMoveLeft.Size = New System.Drawing.Size(22, 22)
        Me.btnMoveLeft.TabIndex = 22
        Me.btnMoveLeft.UseVisualStyleBackColor = True
        '
        'lblKeyUp
        '
        Me.lblKeyUp.AutoSize = True
        Me.lblKeyUp.Location = New System.Drawing.Point(198, 17)
        Me.lblKeyUp.Name = "lblKeyUp"
        Me.lblKeyUp.Size = New System.Drawing.Size(55, 13)
        Me.lblKeyUp.TabIndex = 21
        Me.lblKeyUp.Text = "Button Up"
        '
        'btnMoveDown
        '
        Me.btnMoveDown.Image = My.Resources.Resources.Arrow_Down
        Me.btnMoveDown.Location = New System.Drawing.Point(163, 134)
        Me.btnMoveDown.Name = "btnMoveDown"
        Me.btnMoveDown.Size = New System.Drawing.Size(22, 22)
        Me.btnMoveDown.TabIndex = 22
        Me.btnMoveDown.UseVisualStyleBackColor = True
        '
        'btnMoveRight
        '
        Me.btnMoveRight.Image = My.Resources.Resources.Arrow_Right
        Me.btnMoveRight.Location = New System.Drawing.Point(163, 69)
        Me.btnMoveRight.Name = "btnMoveRight"
        Me.btnMoveRight.Size = New System.Drawing.Size(22, 22)
        Me.btnMoveRight.TabIndex = 22
        Me.btnMoveRight.UseVisualStyleBackColor = True
        '
        'btnMoveUp
        '
        Me.btnMoveUp.Image = My.Resources.Resources.Arrow_Up
        Me.btnMoveUp.Location = New System.Drawing.Point(163, 35)
        Me.btnMoveUp.Name = "btnMoveUp"
        Me.btnMoveUp.Size = New System.Drawing.Size(22, 22)
        Me.btnMoveUp.TabIndex = 22
        Me.btnMoveUp.UseVisualStyleBackColor = True
        '
        'grpRepeat
        '
        Me.grpRepeat.Controls.Add(Me.chkKeyboardRepeat)
        Me.grpRepeat.Controls.Add(Me.lblKeyboardRepeatInterval)
        Me.grpRepeat.Controls.Add(Me.lblKeyboardRepeatMs)
        Me.grpRepeat.Controls.Add(Me.numKeyboardRepeatInterval)
        Me.grpRepeat.Location = New System.Drawing.Point(120, 6)
        Me.grpRepeat.Name = "grpRepeat"
        Me.grpRepeat.Size = New System.Drawing.Size(234, 48)
        Me.grpRepeat.TabIndex = 25
        Me.grpRepeat.TabStop = False
        Me.grpRepeat.Text = "Repeat"
        '
        'chkKeyboardRepeat
        '
        Me.chkKeyboardRepeat.AutoSize = True
        Me.chkKeyboardRepeat.Location = New System.Drawing.Point(6, 21)
        Me.chkKeyboardRepeat.Name = "chkKeyboardRepeat"
        Me.chkKeyboardRepeat.Size = New System.Drawing.Size(59, 17)
        Me.chkKeyboardRepeat.TabIndex = 17
        Me.chkKeyboardRepeat.Text = "Enable"
        Me.chkKeyboardRepeat.UseVisualStyleBackColor = True
        '
        'lblKeyboardRepeatInterval
        '
        Me.lblKeyboardRepeatInterval.AutoSize = True
        Me.lblKeyboardRepeatInterval.Location = New System.Drawing.Point(83, 22)
        Me.lblKeyboardRepeatInterval.Name = "lblKeyboardRepeatInterval"
        Me.lblKeyboardRepeatInterval.Size = New System.Drawing.Size(42, 13)
        Me.lblKeyboardRepeatInterval.TabIndex = 14
        Me.lblKeyboardRepeatInterval.Text = "Interval"
        '
        'lblKeyboardRepeatMs
        '
        Me.lblKeyboardRepeatMs.AutoSize = True
        Me.lblKeyboardRepeatMs.Location = New System.Drawing.Point(208, 22)
        Me.lblKeyboardRepeatMs.Name = "lblKeyboardRepeatMs"
        Me.lblKeyboardRepeatMs.Size = New System.Drawing.Size(20, 13)
        Me.lblKeyboardRepeatMs.TabIndex = 15
        Me.lblKeyboardRepeatMs.Text = "ms"
        '
        'numKeyboardRepeatInterval
        '
        Me.numKeyboardRepeatInterval.Location = New System.Drawing.Point(131, 20)
        Me.numKeyboardRepeatInterval.Maximum = New Decimal(New Integer() {60000, 0, 0, 0})
        Me.numKeyboardRepeatInterval.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.numKeyboardRepeatInterval.Name = "numKeyboardRepeatInterval"
        Me.numKeyboardRepeatInterval.Size = New System.Drawing.Size(71, 20)
        Me.numKeyboardRepeatInterval.TabIndex = 16
        Me.numKeyboardRepeatInterval.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numKeyboardRepeatInterval.Value = New Decimal(New Integer() {500, 0, 0, 0})
        '
        'grpInputKeystrokes
        '
        Me.grpInputKeystrokes.Controls.Add(Me.txtKeyboardCommands)
        Me.grpInputKeystrokes.Location = New System.Drawing.Point(6, 6)
        Me.grpInputKeystrokes.Name = "grpInputKeystrokes"
        Me.grpInputKeystrokes.Size = New System.Drawing.Size(108, 48)
        Me.grpInputKeystrokes.TabIndex = 24
        Me.grpInputKeystrokes.TabStop = False
        Me.grpInputKeystrokes.Text = "Input Keystrokes"
        '
        'tabMouse
        '
        Me.tabMouse.Controls.Add(Me.grpSpeed)
        Me.tabMouse.Controls.Add(Me.grpAction)
        Me.tabMouse.ImageIndex = 1
        Me.tabMouse.Location = New System.Drawing.Point(4, 23)
        Me.tabMouse.Name = "tabMouse"
        Me.tabMouse.Padding = New System.Windows.Forms.Padding(3)
        Me.tabMouse.Size = New System.Drawing.Size(360, 266)
        Me.tabMouse.TabIndex = 1
        Me.tabMouse.Text = "Mouse"
        Me.tabMouse.UseVisualStyleBackColor = True
        '
        'grpSpeed
        '
        Me.grpSpeed.Controls.Add(Me.numMouseSpeed)
        Me.grpSpeed.Location = New System.Drawing.Point(6, 120)
        Me.grpSpeed.Name = "grpSpeed"
        Me.grpSpeed.Size = New System.Drawing.Size(348, 49)
        Me.grpSpeed.TabIndex = 21
        Me.grpSpeed.TabStop = False
        Me.grpSpeed.Text = "Speed"
        '
        'numMouseSpeed
        '
        Me.numMouseSpeed.Location = New System.Drawing.Point(6, 19)
        Me.numMouseSpeed.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.numMouseSpeed.Name = "numSpeed"
        Me.numMouseSpeed.Size = New System.Drawing.Size(336, 20)
        Me.numMouseSpeed.TabIndex = 7
        Me.numMouseSpeed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numMouseSpeed.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'grpAction
        '
        Me.grpAction.Controls.Add(Me.tblMouseOptions)
        Me.grpAction.Location = New System.Drawing.Point(6, 6)
        Me.grpAction.Name = "grpAction"
        Me.grpAction.Size = New System.Drawing.Size(348, 108)
        Me.grpAction.TabIndex = 19
        Me.grpAction.TabStop = False
        Me.grpAction.Text = "Action"
        '
        'tblMouseOptions
        '
        Me.tblMouseOptions.ColumnCount = 4
        Me.tblMouseOptions.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblMouseOptions.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblMouseOptions.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblMouseOptions.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblMouseOptions.Controls.Add(Me.lblMove, 0, 0)
        Me.tblMouseOptions.Controls.Add(Me.rdoMouseScroll, 2, 1)
        Me.tblMouseOptions.Controls.Add(Me.rdoMouseMoveHorizontal, 1, 0)
        Me.tblMouseOptions.Controls.Add(Me.rdoMouseMoveVertical, 2, 0)
        Me.tblMouseOptions.Controls.Add(Me.lblScroll, 0, 1)
        Me.tblMouseOptions.Controls.Add(Me.rdoMouseHScroll, 1, 1)
        Me.tblMouseOptions.Controls.Add(Me.lblClick, 0, 2)
        Me.tblMouseOptions.Controls.Add(Me.rdoMouseClickLeft, 1, 2)
        Me.tblMouseOptions.Controls.Add(Me.rdoMouseClickMiddle, 2, 2)
        Me.tblMouseOptions.Controls.Add(Me.rdoMouseClickRight, 3, 2)
        Me.tblMouseOptions.Location = New System.Drawing.Point(9, 19)
        Me.tblMouseOptions.Name = "tblMouseOptions"
        Me.tblMouseOptions.RowCount = 3
        Me.tblMouseOptions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tblMouseOptions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tblMouseOptions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tblMouseOptions.Size = New System.Drawing.Size(333, 77)
        Me.tblMouseOptions.TabIndex = 20
        '
        'lblMove
        '
        Me.lblMove.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMove.AutoSize = True
        Me.lblMove.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMove.Location = New System.Drawing.Point(3, 6)
        Me.lblMove.Name = "lblMove"
        Me.lblMove.Size = New System.Drawing.Size(37, 13)
        Me.lblMove.TabIndex = 22
        Me.lblMove.Text = "Move:"
        '
        'rdoMouseScroll
        '
        Me.rdoMouseScroll.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rdoMouseScroll.AutoSize = True
        Me.rdoMouseScroll.Location = New System.Drawing.Point(169, 29)
        Me.rdoMouseScroll.Name = "rdoMouseScroll"
        Me.rdoMouseScroll.Size = New System.Drawing.Size(60, 17)
        Me.rdoMouseScroll.TabIndex = 21
        Me.rdoMouseScroll.Text = "Vertical"
        Me.rdoMouseScroll.UseVisualStyleBackColor = True
        '
        'rdoMouseMoveHorizontal
        '
        Me.rdoMouseMoveHorizontal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rdoMouseMoveHorizontal.AutoSize = True
        Me.rdoMouseMoveHorizontal.Location = New System.Drawing.Point(86, 4)
        Me.rdoMouseMoveHorizontal.Name = "rdoMouseMoveHorizontal"
        Me.rdoMouseMoveHorizontal.Size = New System.Drawing.Size(72, 17)
        Me.rdoMouseMoveHorizontal.TabIndex = 19
        Me.rdoMouseMoveHorizontal.Text = "Horizontal"
        Me.rdoMouseMoveHorizontal.UseVisualStyleBackColor = True
        '
        'rdoMouseMoveVertical
        '
        Me.rdoMouseMoveVertical.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rdoMouseMoveVertical.AutoSize = True
        Me.rdoMouseMoveVertical.Location = New System.Drawing.Point(169, 4)
        Me.rdoMouseMoveVertical.Name = "rdoMouseMoveVertical"
        Me.rdoMouseMoveVertical.Size = New System.Drawing.Size(60, 17)
        Me.rdoMouseMoveVertical.TabIndex = 18
        Me.rdoMouseMoveVertical.Text = "Vertical"
        Me.rdoMouseMoveVertical.UseVisualStyleBackColor = True
        '
        'lblScroll
        '
        Me.lblScroll.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblScroll.AutoSize = True
        Me.lblScroll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScroll.Location = New System.Drawing.Point(3, 31)
        Me.lblScroll.Name = "lblScroll"
        Me.lblScroll.Size = New System.Drawing.Size(36, 13)
        Me.lblScroll.TabIndex = 20
        Me.lblScroll.Text = "Scroll:"
        '
        'rdoMouseHScroll
        '
        Me.rdoMouseHScroll.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rdoMouseHScroll.AutoSize = True
        Me.rdoMouseHScroll.Location = New System.Drawing.Point(86, 29)
        Me.rdoMouseHScroll.Name = "rdoMouseHScroll"
        Me.rdoMouseHScroll.Size = New System.Drawing.Size(72, 17)
        Me.rdoMouseHScroll.TabIndex = 20
        Me.rdoMouseHScroll.Text = "Horizontal"
        Me.rdoMouseHScroll.UseVisualStyleBackColor = True
        '
        'lblClick
        '
        Me.lblClick.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblClick.AutoSize = True
        Me.lblClick.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClick.Location = New System.Drawing.Point(3, 57)
        Me.lblClick.Name = "lblClick"
        Me.lblClick.Size = New System.Drawing.Size(33, 13)
        Me.lblClick.TabIndex = 20
        Me.lblClick.Text = "Click:"
        '
        'rdoMouseClickLeft
        '
        Me.rdoMouseClickLeft.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rdoMouseClickLeft.AutoSize = True
        Me.rdoMouseClickLeft.Location = New System.Drawing.Point(86, 55)
        Me.rdoMouseClickLeft.Name = "rdoMouseClickLeft"
        Me.rdoMouseClickLeft.Size = New System.Drawing.Size(43, 17)
        Me.rdoMouseClickLeft.TabIndex = 15
        Me.rdoMouseClickLeft.Text = "Left"
        Me.rdoMouseClickLeft.UseVisualStyleBackColor = True
        '
        'rdoMouseClickMiddle
        '
        Me.rdoMouseClickMiddle.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rdoMouseClickMiddle.AutoSize = True
        Me.rdoMouseClickMiddle.Location = New System.Drawing.Point(169, 55)
        Me.rdoMouseClickMiddle.Name = "rdoMouseClickMiddle"
        Me.rdoMouseClickMiddle.Size = New System.Drawing.Size(56, 17)
        Me.rdoMouseClickMiddle.TabIndex = 16
        Me.rdoMouseClickMiddle.Text = "Middle"
        Me.rdoMouseClickMiddle.UseVisualStyleBackColor = True
        '
        'rdoMouseClickRight
        '
        Me.rdoMouseClickRight.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rdoMouseClickRight.AutoSize = True
        Me.rdoMouseClickRight.Location = New System.Drawing.Point(252, 55)
        Me.rdoMouseClickRight.Name = "rdoMouseClickRight"
        Me.rdoMouseClickRight.Size = New System.Drawing.Size(50, 17)
        Me.rdoMouseClickRight.TabIndex = 17
        Me.rdoMouseClickRight.Text = "Right"
        Me.rdoMouseClickRight.UseVisualStyleBackColor = True
        '
        'tabSpecial
        '
        Me.tabSpecial.Controls.Add(Me.btnSpecialSettings)
        Me.tabSpecial.Controls.Add(Me.cmbSpecialSelection)
        Me.tabSpecial.ImageIndex = 2
        Me.tabSpecial.Location = New System.Drawing.Point(4, 23)
        Me.tabSpecial.Name = "tabSpecial"
        Me.tabSpecial.Size = New System.Drawing.Size(360, 266)
        Me.tabSpecial.TabIndex = 2
        Me.tabSpecial.Text = "Special"
        Me.tabSpecial.UseVisualStyleBackColor = True
        '
        'btnSpecialSettings
        '
        Me.btnSpecialSettings.Location = New System.Drawing.Point(271, 3)
        Me.btnSpecialSettings.Name = "btnSpecialSettings"
        Me.btnSpecialSettings.Size = New System.Drawing.Size(86, 21)
        Me.btnSpecialSettings.TabIndex = 2
        Me.btnSpecialSettings.Text = "Settings"
        Me.btnSpecialSettings.UseVisualStyleBackColor = True
        '
        'cmbSpecialSelection
        '
        Me.cmbSpecialSelection.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSpecialSelection.FormattingEnabled = True
        Me.cmbSpecialSelection.Location = New System.Drawing.Point(3, 3)
        Me.cmbSpecialSelection.Name = "cmbSpecialSelection"
        Me.cmbSpecialSelection.Size = New System.Drawing.Size(262, 21)
        Me.cmbSpecialSelection.Sorted = True
        Me.cmbSpecialSelection.TabIndex = 1
        '
        'imgCommands
        '
        Me.imgCommands.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imgCommands.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgCommands.TransparentColor = System.Drawing.Color.Transparent
        '
        'lblCommandStatus
        '
        Me.lblCommandStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCommandStatus.AutoSize = True
        Me.lblCommandStatus.Location = New System.Drawing.Point(34, 384)
        Me.lblCommandStatus.Name = "lblCommandStatus"
        Me.lblCommandStatus.Size = New System.Drawing.Size(90, 13)
        Me.lblCommandStatus.TabIndex = 17
        Me.lblCommandStatus.Text = "Command Status."
        '
        'txtKeyboardCommands
        '
        Me.txtKeyboardCommands.Location = New System.Drawing.Point(6, 19)
        Me.txtKeyboardCommands.Name = "txtKeyboardCommands"
        Me.txtKeyboardCommands.Size = New System.Drawing.Size(96, 20)
        Me.txtKeyboardCommands.TabIndex = 23
        '
        'frmCommand
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(392, 414)
        Me.Controls.Add(Me.lblCommandStatus)
        Me.Controls.Add(Me.pctStatus)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grpController)
        Me.Controls.Add(Me.tabCommands)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCommand"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Command"
        Me.grpController.ResumeLayout(False)
        Me.grpController.PerformLayout()
        CType(Me.pctController, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabCommands.ResumeLayout(False)
        Me.tabKeyboard.ResumeLayout(False)
        Me.grpDownUpEvent.ResumeLayout(False)
        Me.grpDownUpEvent.PerformLayout()
        Me.grpRepeat.ResumeLayout(False)
        Me.grpRepeat.PerformLayout()
        CType(Me.numKeyboardRepeatInterval, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpInputKeystrokes.ResumeLayout(False)
        Me.grpInputKeystrokes.PerformLayout()
        Me.tabMouse.ResumeLayout(False)
        Me.grpSpeed.ResumeLayout(False)
        CType(Me.numMouseSpeed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAction.ResumeLayout(False)
        Me.tblMouseOptions.ResumeLayout(False)
        Me.tblMouseOptions.PerformLayout()
        Me.tabSpecial.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents grpController As System.Windows.Forms.GroupBox
    Friend WithEvents txtControllerKey As System.Windows.Forms.TextBox
    Friend WithEvents pctController As System.Windows.Forms.PictureBox
    Friend WithEvents tabCommands As System.Windows.Forms.TabControl
    Friend WithEvents tabKeyboard As System.Windows.Forms.TabPage
    Friend WithEvents tabMouse As System.Windows.Forms.TabPage
    Friend WithEvents tabSpecial As System.Windows.Forms.TabPage
    Friend WithEvents imgCommands As System.Windows.Forms.ImageList
    Friend WithEvents numKeyboardRepeatInterval As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblKeyboardRepeatMs As System.Windows.Forms.Label
    Friend WithEvents lblKeyboardRepeatInterval As System.Windows.Forms.Label
    Friend WithEvents chkKeyboardRepeat As System.Windows.Forms.CheckBox
    Friend WithEvents lstButtonDown As System.Windows.Forms.ListBox
    Friend WithEvents lstButtonUp As System.Windows.Forms.ListBox
    Friend WithEvents lblKeyUp As System.Windows.Forms.Label
    Friend WithEvents lblKeyDown As System.Windows.Forms.Label
    Friend WithEvents btnMoveLeft As System.Windows.Forms.Button
    Friend WithEvents btnMoveRight As System.Windows.Forms.Button
    Friend WithEvents btnMoveDown As System.Windows.Forms.Button
    Friend WithEvents btnMoveUp As System.Windows.Forms.Button
    Friend WithEvents numMouseSpeed As System.Windows.Forms.NumericUpDown
    Friend WithEvents grpAction As System.Windows.Forms.GroupBox
    Friend WithEvents rdoMouseHScroll As System.Windows.Forms.RadioButton
    Friend WithEvents rdoMouseScroll As System.Windows.Forms.RadioButton
    Friend WithEvents rdoMouseMoveVertical As System.Windows.Forms.RadioButton
    Friend WithEvents rdoMouseMoveHorizontal As System.Windows.Forms.RadioButton
    Friend WithEvents rdoMouseClickRight As System.Windows.Forms.RadioButton
    Friend WithEvents rdoMouseClickMiddle As System.Windows.Forms.RadioButton
    Friend WithEvents rdoMouseClickLeft As System.Windows.Forms.RadioButton
    Friend WithEvents lblMove As System.Windows.Forms.Label
    Friend WithEvents tblMouseOptions As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblClick As System.Windows.Forms.Label
    Friend WithEvents lblScroll As System.Windows.Forms.Label
    Friend WithEvents grpSpeed As System.Windows.Forms.GroupBox
    Friend WithEvents grpInputKeystrokes As System.Windows.Forms.GroupBox
    Friend WithEvents lblControllerButton As System.Windows.Forms.Label
    Friend WithEvents txtKeyboardCommands As Joymote.KeyEventTextBox
    Friend WithEvents grpRepeat As System.Windows.Forms.GroupBox
    Friend WithEvents grpDownUpEvent As System.Windows.Forms.GroupBox
    Friend WithEvents cmbSpecialSelection As System.Windows.Forms.ComboBox
    Friend WithEvents btnSpecialSettings As System.Windows.Forms.Button
    Friend WithEvents pctStatus As System.Windows.Forms.PictureBox
    Friend WithEvents lblCommandStatus As System.Windows.Forms.Label

End Class
