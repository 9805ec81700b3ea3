Partial Class frmPaint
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

    Friend WithEvents picMain As System.Windows.Forms.PictureBox
    Friend WithEvents P1 As System.Windows.Forms.PictureBox
    Friend WithEvents P2 As System.Windows.Forms.PictureBox
    Friend WithEvents P3 As System.Windows.Forms.PictureBox
    Friend WithEvents P4 As System.Windows.Forms.PictureBox
    Friend WithEvents P5 As System.Windows.Forms.PictureBox
    Friend WithEvents P6 As System.Windows.Forms.PictureBox
    Friend WithEvents P7 As System.Windows.Forms.PictureBox
    Friend WithEvents P8 As System.Windows.Forms.PictureBox
    Friend WithEvents TMove As System.Windows.Forms.Timer
    Friend WithEvents ProblemFix As System.Windows.Forms.Timer
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDialog1 As PrintDialog
    Friend WithEvents PrintPreviewDialog1 As PrintPreviewDialog
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPaint))
        Me.picMain = New System.Windows.Forms.PictureBox
        Me.P1 = New System.Windows.Forms.PictureBox
        Me.P2 = New System.Windows.Forms.PictureBox
        Me.P3 = New System.Windows.Forms.PictureBox
        Me.P4 = New System.Windows.Forms.PictureBox
        Me.P5 = New System.Windows.Forms.PictureBox
        Me.P6 = New System.Windows.Forms.PictureBox
        Me.P7 = New System.Windows.Forms.PictureBox
        Me.P8 = New System.Windows.Forms.PictureBox
        Me.TMove = New System.Windows.Forms.Timer(Me.components)
        Me.ProblemFix = New System.Windows.Forms.Timer(Me.components)
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.SuspendLayout()
        '
        'picMain
        '
        Me.picMain.Location = New System.Drawing.Point(0, 0)
        Me.picMain.Name = "picMain"
        Me.picMain.Size = New System.Drawing.Size(376, 288)
        Me.picMain.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMain.TabIndex = 2
        Me.picMain.TabStop = False
        '
        'P1
        '
        Me.P1.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.P1.Image = CType(resources.GetObject("P1.Image"), System.Drawing.Image)
        Me.P1.Location = New System.Drawing.Point(0, 0)
        Me.P1.Name = "P1"
        Me.P1.Size = New System.Drawing.Size(8, 8)
        Me.P1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.P1.TabIndex = 3
        Me.P1.TabStop = False
        Me.P1.Visible = False
        '
        'P2
        '
        Me.P2.Image = CType(resources.GetObject("P2.Image"), System.Drawing.Image)
        Me.P2.Location = New System.Drawing.Point(16, 0)
        Me.P2.Name = "P2"
        Me.P2.Size = New System.Drawing.Size(8, 8)
        Me.P2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.P2.TabIndex = 4
        Me.P2.TabStop = False
        Me.P2.Visible = False
        '
        'P3
        '
        Me.P3.Image = CType(resources.GetObject("P3.Image"), System.Drawing.Image)
        Me.P3.Location = New System.Drawing.Point(32, 0)
        Me.P3.Name = "P3"
        Me.P3.Size = New System.Drawing.Size(8, 8)
        Me.P3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.P3.TabIndex = 5
        Me.P3.TabStop = False
        Me.P3.Visible = False
        '
        'P4
        '
        Me.P4.Cursor = System.Windows.Forms.Cursors.SizeWE
        Me.P4.Image = CType(resources.GetObject("P4.Image"), System.Drawing.Image)
        Me.P4.Location = New System.Drawing.Point(32, 16)
        Me.P4.Name = "P4"
        Me.P4.Size = New System.Drawing.Size(8, 8)
        Me.P4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.P4.TabIndex = 6
        Me.P4.TabStop = False
        Me.P4.Visible = False
        '
        'P5
        '
        Me.P5.Cursor = System.Windows.Forms.Cursors.Default
        Me.P5.Image = CType(resources.GetObject("P5.Image"), System.Drawing.Image)
        Me.P5.Location = New System.Drawing.Point(32, 32)
        Me.P5.Name = "P5"
        Me.P5.Size = New System.Drawing.Size(8, 8)
        Me.P5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.P5.TabIndex = 7
        Me.P5.TabStop = False
        Me.P5.Visible = False
        '
        'P6
        '
        Me.P6.Cursor = System.Windows.Forms.Cursors.SizeNS
        Me.P6.Image = CType(resources.GetObject("P6.Image"), System.Drawing.Image)
        Me.P6.Location = New System.Drawing.Point(16, 32)
        Me.P6.Name = "P6"
        Me.P6.Size = New System.Drawing.Size(8, 8)
        Me.P6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.P6.TabIndex = 8
        Me.P6.TabStop = False
        Me.P6.Visible = False
        '
        'P7
        '
        Me.P7.Image = CType(resources.GetObject("P7.Image"), System.Drawing.Image)
        Me.P7.Location = New System.Drawing.Point(0, 32)
        Me.P7.Name = "P7"
        Me.P7.Size = New System.Drawing.Size(8, 8)
        Me.P7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.P7.TabIndex = 9
        Me.P7.TabStop = False
        Me.P7.Visible = False
        '
        'P8
        '
        Me.P8.Image = CType(resources.GetObject("P8.Image"), System.Drawing.Image)
        Me.P8.Location = New System.Drawing.Point(0, 16)
        Me.P8.Name = "P8"
        Me.P8.Size = New System.Drawing.Size(8, 8)
        Me.P8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.P8.TabIndex = 10
        Me.P8.TabStop = False
        Me.P8.Visible = False
        '
        'TMove
        '
        Me.TMove.Interval = 50
        '
        'ProblemFix
        '
        Me.ProblemFix.Enabled = True
        Me.ProblemFix.Interval = 200
        '
        'PrintDialog1
        '
        Me.PrintDialog1.Document = Me.PrintDocument1
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Document = Me.PrintDocument1
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Location = New System.Drawing.Point(454, 14)
        Me.PrintPreviewDialog1.MinimumSize = New System.Drawing.Size(375, 250)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.TransparencyKey = System.Drawing.Color.Empty
        Me.PrintPreviewDialog1.UseAntiAlias = True
        Me.PrintPreviewDialog1.Visible = False
        '
        'frmPaint
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(392, 304)
        Me.Controls.Add(Me.P8)
        Me.Controls.Add(Me.P7)
        Me.Controls.Add(Me.P6)
        Me.Controls.Add(Me.P5)
        Me.Controls.Add(Me.P4)
        Me.Controls.Add(Me.P3)
        Me.Controls.Add(Me.P2)
        Me.Controls.Add(Me.P1)
        Me.Controls.Add(Me.picMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmPaint"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "Prj"
        Me.Text = "frmPaint"
        Me.ResumeLayout(False)

    End Sub

End Class
