<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.pnlSearch = New System.Windows.Forms.Panel()
        Me.PicSearch = New System.Windows.Forms.PictureBox()
        Me.TxtBoxSearch = New System.Windows.Forms.TextBox()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.pnlNewJRJ = New System.Windows.Forms.Panel()
        Me.picNewJRJ = New System.Windows.Forms.PictureBox()
        Me.lblNewJRJ = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.picOpenJRJ = New System.Windows.Forms.PictureBox()
        Me.lblOpenJRJ = New System.Windows.Forms.Label()
        Me.ControlPanel = New System.Windows.Forms.Panel()
        Me.picControl = New System.Windows.Forms.PictureBox()
        Me.label2Control = New System.Windows.Forms.Label()
        Me.labelControl = New System.Windows.Forms.Label()
        Me.VersionPanel = New System.Windows.Forms.Panel()
        Me.picDownLoad = New System.Windows.Forms.PictureBox()
        Me.label2Download = New System.Windows.Forms.Label()
        Me.labelDownload = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FileBrowser = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.pnlSearch.SuspendLayout()
        CType(Me.PicSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.pnlNewJRJ.SuspendLayout()
        CType(Me.picNewJRJ, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.picOpenJRJ, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ControlPanel.SuspendLayout()
        CType(Me.picControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.VersionPanel.SuspendLayout()
        CType(Me.picDownLoad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.AutoScroll = True
        Me.FlowLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(24, 144)
        Me.FlowLayoutPanel1.Margin = New System.Windows.Forms.Padding(4)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Padding = New System.Windows.Forms.Padding(20, 19, 20, 19)
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(606, 757)
        Me.FlowLayoutPanel1.TabIndex = 0
        '
        'pnlSearch
        '
        Me.pnlSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.pnlSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSearch.Controls.Add(Me.PicSearch)
        Me.pnlSearch.Controls.Add(Me.TxtBoxSearch)
        Me.pnlSearch.Location = New System.Drawing.Point(24, 12)
        Me.pnlSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlSearch.Name = "pnlSearch"
        Me.pnlSearch.Size = New System.Drawing.Size(554, 50)
        Me.pnlSearch.TabIndex = 1
        '
        'PicSearch
        '
        Me.PicSearch.Dock = System.Windows.Forms.DockStyle.Right
        Me.PicSearch.Image = My.Resources.Resources.Search
        Me.PicSearch.Location = New System.Drawing.Point(502, 0)
        Me.PicSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.PicSearch.Name = "PicSearch"
        Me.PicSearch.Size = New System.Drawing.Size(50, 48)
        Me.PicSearch.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSearch.TabIndex = 1
        Me.PicSearch.TabStop = False
        '
        'TxtBoxSearch
        '
        Me.TxtBoxSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtBoxSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.TxtBoxSearch.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtBoxSearch.Font = New System.Drawing.Font("Yu Gothic UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtBoxSearch.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.TxtBoxSearch.Location = New System.Drawing.Point(10, 4)
        Me.TxtBoxSearch.Margin = New System.Windows.Forms.Padding(32, 4, 4, 4)
        Me.TxtBoxSearch.Name = "TxtBoxSearch"
        Me.TxtBoxSearch.Size = New System.Drawing.Size(482, 43)
        Me.TxtBoxSearch.TabIndex = 1
        Me.TxtBoxSearch.Text = "Looking for something?"
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel2.AutoScroll = True
        Me.FlowLayoutPanel2.BackColor = System.Drawing.Color.Transparent
        Me.FlowLayoutPanel2.Controls.Add(Me.pnlNewJRJ)
        Me.FlowLayoutPanel2.Controls.Add(Me.Panel1)
        Me.FlowLayoutPanel2.Controls.Add(Me.ControlPanel)
        Me.FlowLayoutPanel2.Controls.Add(Me.VersionPanel)
        Me.FlowLayoutPanel2.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(652, 12)
        Me.FlowLayoutPanel2.Margin = New System.Windows.Forms.Padding(20, 19, 20, 19)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Padding = New System.Windows.Forms.Padding(20, 19, 20, 19)
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(554, 889)
        Me.FlowLayoutPanel2.TabIndex = 0
        '
        'pnlNewJRJ
        '
        Me.pnlNewJRJ.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.pnlNewJRJ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlNewJRJ.Controls.Add(Me.picNewJRJ)
        Me.pnlNewJRJ.Controls.Add(Me.lblNewJRJ)
        Me.pnlNewJRJ.Location = New System.Drawing.Point(24, 50)
        Me.pnlNewJRJ.Margin = New System.Windows.Forms.Padding(4, 31, 4, 4)
        Me.pnlNewJRJ.Name = "pnlNewJRJ"
        Me.pnlNewJRJ.Size = New System.Drawing.Size(516, 112)
        Me.pnlNewJRJ.TabIndex = 0
        '
        'picNewJRJ
        '
        Me.picNewJRJ.Image = My.Resources.Resources.add
        Me.picNewJRJ.Location = New System.Drawing.Point(4, 6)
        Me.picNewJRJ.Margin = New System.Windows.Forms.Padding(4)
        Me.picNewJRJ.Name = "picNewJRJ"
        Me.picNewJRJ.Size = New System.Drawing.Size(96, 96)
        Me.picNewJRJ.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picNewJRJ.TabIndex = 1
        Me.picNewJRJ.TabStop = False
        '
        'lblNewJRJ
        '
        Me.lblNewJRJ.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNewJRJ.Font = New System.Drawing.Font("Yu Gothic UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewJRJ.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblNewJRJ.Location = New System.Drawing.Point(104, 0)
        Me.lblNewJRJ.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNewJRJ.Name = "lblNewJRJ"
        Me.lblNewJRJ.Size = New System.Drawing.Size(410, 106)
        Me.lblNewJRJ.TabIndex = 0
        Me.lblNewJRJ.Text = "New JRJ"
        Me.lblNewJRJ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.picOpenJRJ)
        Me.Panel1.Controls.Add(Me.lblOpenJRJ)
        Me.Panel1.Location = New System.Drawing.Point(24, 197)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 31, 4, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(516, 112)
        Me.Panel1.TabIndex = 0
        '
        'picOpenJRJ
        '
        Me.picOpenJRJ.Image = My.Resources.Resources.OpenFolder
        Me.picOpenJRJ.Location = New System.Drawing.Point(4, 6)
        Me.picOpenJRJ.Margin = New System.Windows.Forms.Padding(4)
        Me.picOpenJRJ.Name = "picOpenJRJ"
        Me.picOpenJRJ.Size = New System.Drawing.Size(96, 96)
        Me.picOpenJRJ.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picOpenJRJ.TabIndex = 1
        Me.picOpenJRJ.TabStop = False
        '
        'lblOpenJRJ
        '
        Me.lblOpenJRJ.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOpenJRJ.Font = New System.Drawing.Font("Yu Gothic UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpenJRJ.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblOpenJRJ.Location = New System.Drawing.Point(104, 0)
        Me.lblOpenJRJ.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblOpenJRJ.Name = "lblOpenJRJ"
        Me.lblOpenJRJ.Size = New System.Drawing.Size(410, 106)
        Me.lblOpenJRJ.TabIndex = 0
        Me.lblOpenJRJ.Text = "Open JRJ"
        Me.lblOpenJRJ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ControlPanel
        '
        Me.ControlPanel.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ControlPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.ControlPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ControlPanel.Controls.Add(Me.picControl)
        Me.ControlPanel.Controls.Add(Me.label2Control)
        Me.ControlPanel.Controls.Add(Me.labelControl)
        Me.ControlPanel.Location = New System.Drawing.Point(24, 344)
        Me.ControlPanel.Margin = New System.Windows.Forms.Padding(4, 31, 4, 4)
        Me.ControlPanel.Name = "ControlPanel"
        Me.ControlPanel.Size = New System.Drawing.Size(516, 115)
        Me.ControlPanel.TabIndex = 0
        '
        'picControl
        '
        Me.picControl.Image = My.Resources.Resources.ControlPointFinder
        Me.picControl.Location = New System.Drawing.Point(4, 6)
        Me.picControl.Margin = New System.Windows.Forms.Padding(4)
        Me.picControl.Name = "picControl"
        Me.picControl.Size = New System.Drawing.Size(96, 96)
        Me.picControl.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picControl.TabIndex = 1
        Me.picControl.TabStop = False
        '
        'label2Control
        '
        Me.label2Control.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.label2Control.Font = New System.Drawing.Font("Yu Gothic UI Semibold", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label2Control.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.label2Control.Location = New System.Drawing.Point(108, 55)
        Me.label2Control.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label2Control.Name = "label2Control"
        Me.label2Control.Size = New System.Drawing.Size(410, 47)
        Me.label2Control.TabIndex = 0
        Me.label2Control.Text = "Get, navigate to Controls Points"
        Me.label2Control.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labelControl
        '
        Me.labelControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labelControl.Font = New System.Drawing.Font("Yu Gothic UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelControl.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.labelControl.Location = New System.Drawing.Point(104, 0)
        Me.labelControl.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.labelControl.Name = "labelControl"
        Me.labelControl.Size = New System.Drawing.Size(410, 55)
        Me.labelControl.TabIndex = 0
        Me.labelControl.Text = "Control Point Finder"
        Me.labelControl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'VersionPanel
        '
        Me.VersionPanel.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VersionPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.VersionPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.VersionPanel.Controls.Add(Me.picDownLoad)
        Me.VersionPanel.Controls.Add(Me.label2Download)
        Me.VersionPanel.Controls.Add(Me.labelDownload)
        Me.VersionPanel.Location = New System.Drawing.Point(24, 494)
        Me.VersionPanel.Margin = New System.Windows.Forms.Padding(4, 31, 4, 4)
        Me.VersionPanel.Name = "VersionPanel"
        Me.VersionPanel.Size = New System.Drawing.Size(516, 115)
        Me.VersionPanel.TabIndex = 0
        Me.VersionPanel.Visible = False
        '
        'picDownLoad
        '
        Me.picDownLoad.Image = My.Resources.Resources.download
        Me.picDownLoad.Location = New System.Drawing.Point(4, 6)
        Me.picDownLoad.Margin = New System.Windows.Forms.Padding(4)
        Me.picDownLoad.Name = "picDownLoad"
        Me.picDownLoad.Size = New System.Drawing.Size(96, 96)
        Me.picDownLoad.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picDownLoad.TabIndex = 1
        Me.picDownLoad.TabStop = False
        '
        'label2Download
        '
        Me.label2Download.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.label2Download.Font = New System.Drawing.Font("Yu Gothic UI Semibold", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label2Download.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.label2Download.Location = New System.Drawing.Point(108, 55)
        Me.label2Download.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label2Download.Name = "label2Download"
        Me.label2Download.Size = New System.Drawing.Size(410, 47)
        Me.label2Download.TabIndex = 0
        Me.label2Download.Text = "A new Version is available" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.label2Download.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labelDownload
        '
        Me.labelDownload.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labelDownload.Font = New System.Drawing.Font("Yu Gothic UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelDownload.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.labelDownload.Location = New System.Drawing.Point(104, 0)
        Me.labelDownload.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.labelDownload.Name = "labelDownload"
        Me.labelDownload.Size = New System.Drawing.Size(410, 55)
        Me.labelDownload.TabIndex = 0
        Me.labelDownload.Text = "Update"
        Me.labelDownload.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Yu Gothic UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.Location = New System.Drawing.Point(18, 92)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(410, 48)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Recent Files"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FileBrowser
        '
        Me.FileBrowser.Filter = "JRJ Files (*.jrj)|*.jrj"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "jrj"
        Me.SaveFileDialog1.Filter = "JRJ Files (*.jrj)| * .jrj"
        Me.SaveFileDialog1.Title = "Save File Name"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Text = "VelleNix"
        Me.NotifyIcon1.Visible = True
        '
        'ToolTip1
        '
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Right Click to close and double click to open"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 25.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1223, 929)
        Me.Controls.Add(Me.pnlSearch)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.FlowLayoutPanel2)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VelleNix"
        Me.pnlSearch.ResumeLayout(False)
        Me.pnlSearch.PerformLayout()
        CType(Me.PicSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.pnlNewJRJ.ResumeLayout(False)
        CType(Me.picNewJRJ, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.picOpenJRJ, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ControlPanel.ResumeLayout(False)
        CType(Me.picControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.VersionPanel.ResumeLayout(False)
        CType(Me.picDownLoad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel2 As FlowLayoutPanel
    Friend WithEvents pnlNewJRJ As Panel
    Friend WithEvents pnlSearch As Panel
    Friend WithEvents PicSearch As PictureBox
    Friend WithEvents TxtBoxSearch As TextBox
    Friend WithEvents lblNewJRJ As Label
    Friend WithEvents picNewJRJ As PictureBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents picOpenJRJ As PictureBox
    Friend WithEvents lblOpenJRJ As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents FileBrowser As OpenFileDialog
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents NotifyIcon1 As NotifyIcon
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents VersionPanel As Panel
    Friend WithEvents picDownLoad As PictureBox
    Friend WithEvents labelDownload As Label
    Friend WithEvents label2Download As Label
    Friend WithEvents ControlPanel As Panel
    Friend WithEvents picControl As PictureBox
    Friend WithEvents label2Control As Label
    Friend WithEvents labelControl As Label
End Class
