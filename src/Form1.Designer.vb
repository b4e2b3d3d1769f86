<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.btnChoose = New System.Windows.Forms.Button
        Me.btnConnect = New System.Windows.Forms.Button
        Me.tboxDriver = New System.Windows.Forms.TextBox
        Me.lblSafe = New System.Windows.Forms.Label
        Me.TimerPoll = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsToolStripMenuItem_Tools = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.btnLog = New System.Windows.Forms.Button
        Me.sfd1 = New System.Windows.Forms.SaveFileDialog
        Me.ckbxLog = New System.Windows.Forms.CheckBox
        Me.pBoxIcon = New System.Windows.Forms.PictureBox
        Me.MenuStrip1.SuspendLayout()
        CType(Me.pBoxIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnChoose
        '
        Me.btnChoose.Location = New System.Drawing.Point(256, 33)
        Me.btnChoose.Name = "btnChoose"
        Me.btnChoose.Size = New System.Drawing.Size(75, 23)
        Me.btnChoose.TabIndex = 0
        Me.btnChoose.Text = "Choose"
        Me.btnChoose.UseVisualStyleBackColor = True
        '
        'btnConnect
        '
        Me.btnConnect.Location = New System.Drawing.Point(256, 66)
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Size = New System.Drawing.Size(75, 23)
        Me.btnConnect.TabIndex = 1
        Me.btnConnect.Text = "Connect"
        Me.btnConnect.UseVisualStyleBackColor = True
        '
        'tboxDriver
        '
        Me.tboxDriver.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "ascom_name", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.tboxDriver.Location = New System.Drawing.Point(91, 36)
        Me.tboxDriver.Name = "tboxDriver"
        Me.tboxDriver.Size = New System.Drawing.Size(131, 20)
        Me.tboxDriver.TabIndex = 2
        Me.tboxDriver.Text = My.MySettings.Default.ascom_name
        '
        'lblSafe
        '
        Me.lblSafe.BackColor = System.Drawing.Color.Gainsboro
        Me.lblSafe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSafe.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSafe.Location = New System.Drawing.Point(124, 140)
        Me.lblSafe.Name = "lblSafe"
        Me.lblSafe.Size = New System.Drawing.Size(100, 23)
        Me.lblSafe.TabIndex = 3
        Me.lblSafe.Text = "N/A"
        Me.lblSafe.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TimerPoll
        '
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(45, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Driver:"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ToolsToolStripMenuItem_Tools, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(349, 24)
        Me.MenuStrip1.TabIndex = 8
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = CType(resources.GetObject("ExitToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(92, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'ToolsToolStripMenuItem_Tools
        '
        Me.ToolsToolStripMenuItem_Tools.Name = "ToolsToolStripMenuItem_Tools"
        Me.ToolsToolStripMenuItem_Tools.Size = New System.Drawing.Size(48, 20)
        Me.ToolsToolStripMenuItem_Tools.Text = "&Tools"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContentsToolStripMenuItem, Me.toolStripSeparator5, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'ContentsToolStripMenuItem
        '
        Me.ContentsToolStripMenuItem.Image = CType(resources.GetObject("ContentsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ContentsToolStripMenuItem.Name = "ContentsToolStripMenuItem"
        Me.ContentsToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.ContentsToolStripMenuItem.Text = "&Contents"
        '
        'toolStripSeparator5
        '
        Me.toolStripSeparator5.Name = "toolStripSeparator5"
        Me.toolStripSeparator5.Size = New System.Drawing.Size(119, 6)
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Image = CType(resources.GetObject("AboutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.AboutToolStripMenuItem.Text = "&About..."
        '
        'btnLog
        '
        Me.btnLog.Location = New System.Drawing.Point(305, 102)
        Me.btnLog.Name = "btnLog"
        Me.btnLog.Size = New System.Drawing.Size(26, 24)
        Me.btnLog.TabIndex = 9
        Me.btnLog.Text = "..."
        Me.btnLog.UseVisualStyleBackColor = True
        '
        'ckbxLog
        '
        Me.ckbxLog.AutoSize = True
        Me.ckbxLog.Checked = My.MySettings.Default.ckbxLog_
        Me.ckbxLog.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "ckbxLog_", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ckbxLog.Location = New System.Drawing.Point(224, 106)
        Me.ckbxLog.Name = "ckbxLog"
        Me.ckbxLog.Size = New System.Drawing.Size(78, 17)
        Me.ckbxLog.TabIndex = 5
        Me.ckbxLog.Text = "Create Log"
        Me.ckbxLog.UseVisualStyleBackColor = True
        '
        'pBoxIcon
        '
        Me.pBoxIcon.BackColor = System.Drawing.SystemColors.Control
        Me.pBoxIcon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pBoxIcon.Location = New System.Drawing.Point(311, 153)
        Me.pBoxIcon.Name = "pBoxIcon"
        Me.pBoxIcon.Size = New System.Drawing.Size(20, 10)
        Me.pBoxIcon.TabIndex = 10
        Me.pBoxIcon.TabStop = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(349, 178)
        Me.Controls.Add(Me.pBoxIcon)
        Me.Controls.Add(Me.btnLog)
        Me.Controls.Add(Me.ckbxLog)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblSafe)
        Me.Controls.Add(Me.tboxDriver)
        Me.Controls.Add(Me.btnConnect)
        Me.Controls.Add(Me.btnChoose)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SkyAlert Safety Checker"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.pBoxIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnChoose As System.Windows.Forms.Button
    Friend WithEvents btnConnect As System.Windows.Forms.Button
    Friend WithEvents tboxDriver As System.Windows.Forms.TextBox
    Friend WithEvents lblSafe As System.Windows.Forms.Label
    Friend WithEvents TimerPoll As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ckbxLog As System.Windows.Forms.CheckBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsToolStripMenuItem_Tools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnLog As System.Windows.Forms.Button
    Friend WithEvents toolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents sfd1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents pBoxIcon As System.Windows.Forms.PictureBox

End Class
