<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class btnRecentFiles
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lbProjName = New System.Windows.Forms.Label()
        Me.lbDate = New System.Windows.Forms.Label()
        Me.lbPath = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.add
        Me.PictureBox1.Location = New System.Drawing.Point(4, 10)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(65, 65)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'lbProjName
        '
        Me.lbProjName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbProjName.BackColor = System.Drawing.Color.Transparent
        Me.lbProjName.Font = New System.Drawing.Font("Yu Gothic UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbProjName.ForeColor = System.Drawing.Color.White
        Me.lbProjName.Location = New System.Drawing.Point(75, 0)
        Me.lbProjName.Name = "lbProjName"
        Me.lbProjName.Size = New System.Drawing.Size(289, 44)
        Me.lbProjName.TabIndex = 0
        Me.lbProjName.Text = "Proj Name"
        Me.lbProjName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbDate
        '
        Me.lbDate.BackColor = System.Drawing.Color.Transparent
        Me.lbDate.Font = New System.Drawing.Font("Yu Gothic UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDate.ForeColor = System.Drawing.Color.White
        Me.lbDate.Location = New System.Drawing.Point(370, 10)
        Me.lbDate.Name = "lbDate"
        Me.lbDate.Size = New System.Drawing.Size(133, 34)
        Me.lbDate.TabIndex = 0
        Me.lbDate.Text = "6/8/2024"
        Me.lbDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbPath
        '
        Me.lbPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbPath.BackColor = System.Drawing.Color.Transparent
        Me.lbPath.Font = New System.Drawing.Font("Calibri", 7.125!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbPath.ForeColor = System.Drawing.Color.MistyRose
        Me.lbPath.Location = New System.Drawing.Point(76, 44)
        Me.lbPath.Name = "lbPath"
        Me.lbPath.Size = New System.Drawing.Size(408, 41)
        Me.lbPath.TabIndex = 0
        Me.lbPath.Text = "D:\CADASR\"
        Me.lbPath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnRecentFiles
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 25.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.lbPath)
        Me.Controls.Add(Me.lbDate)
        Me.Controls.Add(Me.lbProjName)
        Me.Name = "btnRecentFiles"
        Me.Size = New System.Drawing.Size(516, 85)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents lbProjName As Label
    Friend WithEvents lbDate As Label
    Friend WithEvents lbPath As Label
End Class
