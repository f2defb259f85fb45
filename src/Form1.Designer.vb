<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents RdRed As System.Windows.Forms.RadioButton
    Friend WithEvents RdBlue As System.Windows.Forms.RadioButton
    Friend WithEvents RdGreen As System.Windows.Forms.RadioButton
    Friend WithEvents TBPixcelSize As System.Windows.Forms.TrackBar
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GBColor As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RdLine As System.Windows.Forms.RadioButton
    Friend WithEvents RdRect As System.Windows.Forms.RadioButton
    Friend WithEvents BtnClear As System.Windows.Forms.Button
    Friend WithEvents RdCircle As System.Windows.Forms.RadioButton
    Friend WithEvents btnend As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.BtnSave = New System.Windows.Forms.Button
        Me.GBColor = New System.Windows.Forms.GroupBox
        Me.RdGreen = New System.Windows.Forms.RadioButton
        Me.RdBlue = New System.Windows.Forms.RadioButton
        Me.RdRed = New System.Windows.Forms.RadioButton
        Me.TBPixcelSize = New System.Windows.Forms.TrackBar
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RdLine = New System.Windows.Forms.RadioButton
        Me.RdRect = New System.Windows.Forms.RadioButton
        Me.RdCircle = New System.Windows.Forms.RadioButton
        Me.BtnClear = New System.Windows.Forms.Button
        Me.btnend = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.GBColor.SuspendLayout()
        CType(Me.TBPixcelSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox1.Location = New System.Drawing.Point(96, 24)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(416, 280)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'BtnSave
        '
        Me.BtnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(40, 24)
        Me.BtnSave.TabIndex = 1
        Me.BtnSave.Text = "Save"
        '
        'GBColor
        '
        Me.GBColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GBColor.Controls.AddRange(New System.Windows.Forms.Control() {Me.RdGreen, Me.RdBlue, Me.RdRed})
        Me.GBColor.Location = New System.Drawing.Point(8, 48)
        Me.GBColor.Name = "GBColor"
        Me.GBColor.Size = New System.Drawing.Size(80, 88)
        Me.GBColor.TabIndex = 2
        Me.GBColor.TabStop = False
        Me.GBColor.Text = "Pen Color"
        '
        'RdGreen
        '
        Me.RdGreen.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RdGreen.Location = New System.Drawing.Point(7, 56)
        Me.RdGreen.Name = "RdGreen"
        Me.RdGreen.Size = New System.Drawing.Size(57, 24)
        Me.RdGreen.TabIndex = 2
        Me.RdGreen.Text = "Green"
        '
        'RdBlue
        '
        Me.RdBlue.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RdBlue.Location = New System.Drawing.Point(7, 35)
        Me.RdBlue.Name = "RdBlue"
        Me.RdBlue.Size = New System.Drawing.Size(49, 24)
        Me.RdBlue.TabIndex = 1
        Me.RdBlue.Text = "Bue"
        '
        'RdRed
        '
        Me.RdRed.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RdRed.Location = New System.Drawing.Point(8, 13)
        Me.RdRed.Name = "RdRed"
        Me.RdRed.Size = New System.Drawing.Size(48, 24)
        Me.RdRed.TabIndex = 0
        Me.RdRed.Text = "Red"
        '
        'TBPixcelSize
        '
        Me.TBPixcelSize.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TBPixcelSize.Location = New System.Drawing.Point(1, 17)
        Me.TBPixcelSize.Minimum = 1
        Me.TBPixcelSize.Name = "TBPixcelSize"
        Me.TBPixcelSize.Size = New System.Drawing.Size(72, 42)
        Me.TBPixcelSize.TabIndex = 3
        Me.TBPixcelSize.Value = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.AddRange(New System.Windows.Forms.Control() {Me.TBPixcelSize})
        Me.GroupBox2.Location = New System.Drawing.Point(8, 142)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(80, 64)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Pixel Size"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.RdLine, Me.RdRect, Me.RdCircle})
        Me.GroupBox1.Location = New System.Drawing.Point(8, 214)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(80, 72)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "OBJ Type"
        '
        'RdLine
        '
        Me.RdLine.Location = New System.Drawing.Point(8, 16)
        Me.RdLine.Name = "RdLine"
        Me.RdLine.Size = New System.Drawing.Size(48, 16)
        Me.RdLine.TabIndex = 6
        Me.RdLine.Text = "Line"
        '
        'RdRect
        '
        Me.RdRect.Location = New System.Drawing.Point(8, 34)
        Me.RdRect.Name = "RdRect"
        Me.RdRect.Size = New System.Drawing.Size(64, 16)
        Me.RdRect.TabIndex = 6
        Me.RdRect.Text = "Box"
        '
        'RdCircle
        '
        Me.RdCircle.Location = New System.Drawing.Point(8, 53)
        Me.RdCircle.Name = "RdCircle"
        Me.RdCircle.Size = New System.Drawing.Size(56, 16)
        Me.RdCircle.TabIndex = 7
        Me.RdCircle.Text = "Circle"
        '
        'BtnClear
        '
        Me.BtnClear.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnClear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnClear.Location = New System.Drawing.Point(44, 0)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(44, 24)
        Me.BtnClear.TabIndex = 6
        Me.BtnClear.Text = "Clear"
        '
        'btnend
        '
        Me.btnend.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnend.BackColor = System.Drawing.Color.Red
        Me.btnend.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnend.Location = New System.Drawing.Point(464, 0)
        Me.btnend.Name = "btnend"
        Me.btnend.Size = New System.Drawing.Size(48, 24)
        Me.btnend.TabIndex = 7
        Me.btnend.Text = "End"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(176, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(272, 16)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "MelreRia GDI+  DRAW Pad"
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(512, 311)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnend, Me.BtnClear, Me.GroupBox1, Me.GroupBox2, Me.GBColor, Me.BtnSave, Me.PictureBox1, Me.Label1})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "MelreRia GDI+  DRAW Pad"
        Me.GBColor.ResumeLayout(False)
        CType(Me.TBPixcelSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
