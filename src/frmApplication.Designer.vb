<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmApplication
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmApplication))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtProcessName = New System.Windows.Forms.TextBox
        Me.txtNodeText = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.TipsApplication = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblExe = New System.Windows.Forms.Label
        Me.lblApplicationStatus = New System.Windows.Forms.Label
        Me.pctStatus = New System.Windows.Forms.PictureBox
        CType(Me.pctStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Name"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Process"
        '
        'txtProcessName
        '
        Me.txtProcessName.Location = New System.Drawing.Point(63, 31)
        Me.txtProcessName.Name = "txtProcessName"
        Me.txtProcessName.Size = New System.Drawing.Size(184, 20)
        Me.txtProcessName.TabIndex = 2
        Me.TipsApplication.SetToolTip(Me.txtProcessName, "Executable of the process." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "For example, ""zplayer"", ""mplayerc"" or ""notepad""" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(without the qu" & _
                "otes or .exe)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Note that inserting ""default"" as the proces" & _
                "s will make this the default process node.")
        '
        'txtNodeText
        '
        Me.txtNodeText.Location = New System.Drawing.Point(63, 6)
        Me.txtNodeText.Name = "txtNodeText"
        Me.txtNodeText.Size = New System.Drawing.Size(217, 20)
        Me.txtNodeText.TabIndex = 1
        Me.TipsApplication.SetToolTip(Me.txtNodeText, "Name of the process." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "You can use any name that clarifies the executable for you.")
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(178, 57)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(48, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        Me.TipsApplication.SetToolTip(Me.btnOK, "Confirm changes and close this window.")
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(232, 57)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(48, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        Me.TipsApplication.SetToolTip(Me.btnCancel, "Disregard changes and close this window.")
        '
        'TipsApplication
        '
        Me.TipsApplication.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.TipsApplication.ToolTipTitle = "Application"
        '
        'lblExe
        '
        Me.lblExe.AutoSize = True
        Me.lblExe.Location = New System.Drawing.Point(253, 34)
        Me.lblExe.Name = "lblExe"
        Me.lblExe.Size = New System.Drawing.Size(27, 13)
        Me.lblExe.TabIndex = 10
        Me.lblExe.Text = ".exe"
        '
        'lblApplicationStatus
        '
        Me.lblApplicationStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblApplicationStatus.AutoSize = True
        Me.lblApplicationStatus.Location = New System.Drawing.Point(34, 62)
        Me.lblApplicationStatus.Name = "lblApplicationStatus"
        Me.lblApplicationStatus.Size = New System.Drawing.Size(95, 13)
        Me.lblApplicationStatus.TabIndex = 19
        Me.lblApplicationStatus.Text = "Application Status."
        '
        'pctStatus
        '
        Me.pctStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pctStatus.Image = My.Resources.Resources.Invalid
        Me.pctStatus.Location = New System.Drawing.Point(12, 60)
        Me.pctStatus.Name = "pctStatus"
        Me.pctStatus.Size = New System.Drawing.Size(16, 16)
        Me.pctStatus.TabIndex = 18
        Me.pctStatus.TabStop = False
        '
        'frmApplication
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(292, 88)
        Me.Controls.Add(Me.lblApplicationStatus)
        Me.Controls.Add(Me.pctStatus)
        Me.Controls.Add(Me.lblExe)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtNodeText)
        Me.Controls.Add(Me.txtProcessName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmApplication"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Application"
        CType(Me.pctStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtProcessName As System.Windows.Forms.TextBox
    Friend WithEvents txtNodeText As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents TipsApplication As System.Windows.Forms.ToolTip
    Friend WithEvents lblExe As System.Windows.Forms.Label
    Friend WithEvents lblApplicationStatus As System.Windows.Forms.Label
    Friend WithEvents pctStatus As System.Windows.Forms.PictureBox
End Class
