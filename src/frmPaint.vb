' Shows an image in a child form that reads and writes much of its state through the frmMain
' instance in Mitera. Images come from a file or a bitmap. Each is copied into a fresh Bitmap and
' then laid out by FixAllSizes according to the tag on Mitera.Button2, and resize events call
' FixAllSizes again. Eight P controls form a draggable rectangle: a mouse-down on P1, P4 or P6
' starts the TMove timer, whose Interval value selects what moves, and each tick repositions the
' controls and writes the rectangle into Mitera's text boxes. Opening and closing the form switch
' a set of Mitera commands on and off, and closing can prompt to save.
Imports Microsoft.Win32


Public Class frmPaint

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        System.Windows.Forms.Application.EnableVisualStyles()

    End Sub

    Dim sSaveFileName As String
    ''' <summary>
    ''' Owner form used by every handler here; it must be set before Load runs or any public method
    ''' is called, since none of them check it for Nothing.
    ''' </summary>
    Public Mitera As frmMain
    ''' <summary>
    ''' Enables or disables together a fixed set of the owner's menu items, buttons on both
    ''' toolbars, and link labels; Load passes True and Closed passes False, so the set follows this
    ''' form's lifetime.
    ''' </summary>
    Private Sub FixViews(ByVal What As Boolean)
        Mitera.MenuItem6.Enabled = What
        Mitera.MenuItem7.Enabled = What
        Mitera.MenuItem8.Enabled = What
        Mitera.MenuItem11.Enabled = What
        Mitera.MenuItem12.Enabled = What
        Mitera.MenuItem13.Enabled = What
        Mitera.MenuItem14.Enabled = What
        Mitera.MenuItem15.Enabled = What
        Mitera.MenuItem40.Enabled = What
        Mitera.MenuItem41.Enabled = What
        Mitera.MenuItem19.Enabled = What
        Mitera.MenuItem20.Enabled = What
        Mitera.MenuItem21.Enabled = What
        Mitera.MenuItem23.Enabled = What
        Mitera.MenuItem26.Enabled = What
        Mitera.MenuItem25.Enabled = What
        Mitera.MenuItem33.Enabled = What
        Mitera.MenuItem34.Enabled = What
        Mitera.MenuItem35.Enabled = What
        Mitera.MenuItem37.Enabled = What
        Mitera.MenuItem38.Enabled = What
        Mitera.MenuItem80.Enabled = What
        Mitera.MenuItem81.Enabled = What
        Mitera.ToolBar1.Buttons(2).Enabled = What
        Mitera.ToolBar1.Buttons(3).Enabled = What
        Mitera.ToolBar1.Buttons(4).Enabled = What
        Mitera.ToolBar1.Buttons(6).Enabled = What
        Mitera.ToolBar1.Buttons(7).Enabled = What
        Mitera.ToolBar1.Buttons(8).Enabled = What
        Mitera.ToolBar1.Buttons(9).Enabled = What
        Mitera.ToolBar1.Buttons(11).Enabled = What
        Mitera.ToolBar1.Buttons(12).Enabled = What
        Mitera.ToolBar1.Buttons(13).Enabled = What
        Mitera.ToolBar1.Buttons(14).Enabled = What
        Mitera.ToolBar2.Buttons(0).Enabled = What
        Mitera.ToolBar2.Buttons(1).Enabled = What
        Mitera.ToolBar2.Buttons(2).Enabled = What
        Mitera.LinkLabel2.Enabled = What
        Mitera.LinkLabel3.Enabled = What
        Mitera.LinkLabel4.Enabled = What
        Mitera.LinkLabel5.Enabled = What
        Mitera.LinkLabel12.Enabled = What
        Mitera.LinkLabel14.Enabled = What
        Mitera.LinkLabel15.Enabled = What
        Mitera.LinkLabel16.Enabled = What
    End Sub
    ''' <summary>
    ''' Button2.Tag chooses the layout. "Fit" stretches the picture box to the form's size, but only
    ''' when the image is wider or taller than the form, otherwise the previous layout stays; "Auto"
    ''' lets the box take the image's own size and sets the scroll area to match. Any other tag does
    ''' nothing, and the empty Catch swallows errors such as picMain having no image yet.
    ''' </summary>
    Public Sub FixAllSizes()
        Try
            Select Case Mitera.Button2.Tag
                Case Is = "Fit"
                    If picMain.Image.Width > Me.Width Or picMain.Image.Height > Me.Height Then
                        picMain.SizeMode = PictureBoxSizeMode.StretchImage
                        picMain.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Bottom
                        Me.AutoScrollMinSize = New Drawing.Size(Me.Width, Me.Height)
                        picMain.Width = Me.Width
                        picMain.Height = Me.Height
                    End If
                Case Is = "Auto"
                    picMain.SizeMode = PictureBoxSizeMode.AutoSize
                    picMain.Anchor = AnchorStyles.Top Or AnchorStyles.Left
                    Me.AutoScrollMinSize = New Drawing.Size(picMain.Image.Width, picMain.Image.Height)
            End Select
        Catch
        End Try
    End Sub
    Public Sub LoadImageFromFile(ByVal sFileName As String)
        Try
            ' Image.FromFile keeps the file open for the life of the returned image, so it is
            ' copied into a new Bitmap and the original disposed, releasing the file while the
            ' copy stays displayed.
            picMain.Image = System.Drawing.Image.FromFile(sFileName)
            Dim newBmp As System.Drawing.Bitmap = New System.Drawing.Bitmap(picMain.Image)
            picMain.Image.Dispose()
            picMain.Image = newBmp
            ' The name, extension and folder boxes come from Mitera.Label3's Tag and Text joined
            ' together, not from sFileName, so Label3 must already describe the file; e.g. Text
            ' "a.png" after a folder Tag gives "a" and ".png".
            Mitera.TextBox13.Text = System.IO.Path.GetFileNameWithoutExtension(Mitera.Label3.Tag & Mitera.Label3.Text)
            Mitera.TextBox11.Text = System.IO.Path.GetExtension(Mitera.Label3.Tag & Mitera.Label3.Text)
            Mitera.TextBox8.Text = picMain.Image.Width
            Mitera.TextBox9.Text = picMain.Image.Height
            Mitera.TextBox10.Text = Mitera.Label3.Tag
            ' Hiding Label30 marks the image as having no unsaved changes; the Closing handler
            ' prompts only while it is visible.
            Mitera.Label30.Visible = False
        Catch ex As Exception
            ' On failure the owner's Panel3 is hidden and the method returns without calling
            ' FixAllSizes.
            MsgBox("Invalid image file. Please try again." & vbCr & vbCr & "Supported image types:" & vbCr & "- JPEG (*.jpg;*.jpeg;*.jpe;*.jfif)" & vbCr & "- GIF (*.gif)" & vbCr & "- TIFF (*.tif;*.tiff)" & vbCr & "- PNG (*.png)" & vbCr & "- TGA (*.tga)" & vbCr & "- Windows Bitmap (*.bmp;*.dib)", MsgBoxStyle.Critical, "Error")
            Mitera.Panel3.Visible = False
            Exit Sub
        End Try
        FixAllSizes()
    End Sub
    Public Sub LoadImageFromClip(ByVal sFile As System.Drawing.Bitmap)
        Try
            ' The passed bitmap is shown, copied, then disposed, so the caller must not use it
            ' after this call.
            picMain.Image = sFile
            Dim newBmp As System.Drawing.Bitmap = New System.Drawing.Bitmap(picMain.Image)
            picMain.Image.Dispose()
            picMain.Image = newBmp
            Mitera.TextBox13.Text = System.IO.Path.GetFileNameWithoutExtension(Mitera.Label3.Tag & Mitera.Label3.Text)
            Mitera.TextBox11.Text = System.IO.Path.GetExtension(Mitera.Label3.Tag & Mitera.Label3.Text)
            Mitera.TextBox8.Text = picMain.Image.Width
            Mitera.TextBox9.Text = picMain.Image.Height
            Mitera.TextBox10.Text = Mitera.Label3.Tag
            Mitera.Label30.Visible = False
        Catch ex As Exception
            MsgBox("Could not load image from the clipboard: " & ex.Message, MsgBoxStyle.Critical, "Error")
            Mitera.Panel3.Visible = False
            Exit Sub
        End Try
        FixAllSizes()
    End Sub

    Private Sub frmPaint_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        FixAllSizes()
    End Sub

    ''' <summary>
    ''' Records the size as Mitera.OrigW and OrigH only in AutoSize mode, where the box matches the
    ''' image's own pixel size; stretched "Fit" sizes are not recorded.
    ''' </summary>
    Private Sub picMain_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles picMain.SizeChanged
        If picMain.SizeMode = PictureBoxSizeMode.AutoSize Then
            Mitera.OrigW = picMain.Width
            Mitera.OrigH = picMain.Height
        End If
    End Sub

    Private Sub frmPaint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FixViews(True)
        ' When Mitera.Panel13 is already showing, the P controls are shown with the form.
        If Mitera.Panel13.Visible Then
            MakeBounds(True)
        End If
    End Sub
    ''' <summary>
    ''' InX and InY are the horizontal and vertical spacing between neighbouring P controls, half
    ''' the span from P1 to P3 or from P3 to P5.
    ''' </summary>
    Dim InY, InX, InY2, InX2 As Integer
    Private Sub P1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P1.MouseDown
        ' Each mouse-down re-measures the spacing from the current layout, so a rectangle resized
        ' through P4 or P6 keeps its new size when later dragged by P1. The timer's Interval
        ' doubles as the drag mode: 20 for P1, 21 for P4, 22 for P6.
        InY = P4.Top - (P3.Top)
        InX = P2.Left - (P1.Left)
        TMove.Interval = 20
        TMove.Enabled = True
    End Sub
    Private Sub P4_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P4.MouseDown
        InY = P4.Top - (P3.Top)
        InX = P2.Left - (P1.Left)
        TMove.Interval = 21
        TMove.Enabled = True
    End Sub
    Private Sub P6_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P6.MouseDown
        InY = P4.Top - (P3.Top)
        InX = P2.Left - (P1.Left)
        TMove.Interval = 22
        TMove.Enabled = True
    End Sub
    Private Sub P1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P1.MouseUp
        ' Releasing the button stops the timer and so ends the drag.
        TMove.Enabled = False
    End Sub
    Private Sub P4_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P4.MouseUp
        TMove.Enabled = False
    End Sub
    Private Sub P6_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P6.MouseUp
        TMove.Enabled = False
    End Sub
    Private Sub TMove_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TMove.Tick
        Select Case TMove.Interval
            Case Is = 20
                ' Cursor.Position is in screen coordinates; the toolbar heights, Panel1's width
                ' when shown, and fixed offsets are subtracted to bring it into this form's
                ' coordinates.
                P1.Top = Cursor.Position.Y - Mitera.ToolBar1.Height - Mitera.ToolBar2.Height - 52
                If Mitera.Panel1.Visible Then
                    P1.Left = Cursor.Position.X - Mitera.Panel1.Width - 8
                Else
                    P1.Left = Cursor.Position.X - 8
                End If
                If P1.Top < 0 Then P1.Top = 0
                ' Keeps the rectangle inside the form: with Me.Height 400 and InY 16 the limit is
                ' 362, and a P1 of height 8 dragged past it is set to 400 - 8 - 32 - 6 = 354.
                If P1.Top > Me.Height - (InY * 2) - 6 Then P1.Top = Me.Height - P1.Height - (InY * 2) - 6
                If P1.Left < 0 Then P1.Left = 0
                If P1.Left > Me.Width - (InX * 2) - 6 Then P1.Left = Me.Width - P1.Width - (InX * 2) - 6
                ' FixBounds moves the other seven controls with P1, so this mode moves the
                ' rectangle without resizing it.
                FixBounds()
            Case Is = 21
                If Mitera.Panel1.Visible Then
                    P4.Left = Cursor.Position.X - Mitera.Panel1.Width - 8
                Else
                    P4.Left = Cursor.Position.X - 8
                End If
                If P4.Left < 0 Then P4.Left = 0
                If P4.Left > Me.Width - (InX * 2) - 6 Then P4.Left = Me.Width - P4.Width - (InX * 2) - 6
                ' Moving P4 drags the whole right column and re-centres P2 and P6 between P1 and
                ' P4; P1.Left 0 and P4.Left 50 put them at 25. InX is not changed here; the next
                ' mouse-down re-measures it.
                P3.Left = P4.Left
                P5.Left = P4.Left
                P2.Left = (P4.Left - P1.Left) / 2 + P1.Left
                P6.Left = P2.Left
            Case Is = 22
                P6.Top = Cursor.Position.Y - Mitera.ToolBar1.Height - Mitera.ToolBar2.Height - 52
                If P6.Top < 0 Then P6.Top = 0
                If P6.Top > Me.Height - (InY * 2) - 6 Then P6.Top = Me.Height - P6.Height - (InY * 2) - 6
                ' Moving P6 drags the bottom row and puts P4 and P8 halfway between P1 and P6.
                P5.Top = P6.Top
                P7.Top = P6.Top
                P4.Top = (P6.Top - P1.Top) / 2 + P1.Top
                P8.Top = P4.Top
        End Select
        ShowBounds()
    End Sub
    ''' <summary>
    ''' Writes the handles' rectangle into the Crop panel's boxes.
    ''' </summary>
    Public Sub ShowBounds()
        ' TextBox2 gets P1's right edge and TextBox5 the gap from there to P3's left edge;
        ' TextBox6 and TextBox7 do the same vertically against P5. After InitBounds, with P1 8
        ' pixels wide, that gives 8 and 32 - 8 = 24.
        Mitera.TextBox2.Text = P1.Left + P1.Width
        Mitera.TextBox5.Text = P3.Left - CDbl(Mitera.TextBox2.Text)
        Mitera.TextBox6.Text = P1.Top + P1.Height
        Mitera.TextBox7.Text = P5.Top - CDbl(Mitera.TextBox6.Text)
    End Sub
    ''' <summary>
    ''' Shows or hides all eight P controls together; showing them also clicks Mitera.Button3,
    ''' running that button's handler each time.
    ''' </summary>
    Public Sub MakeBounds(ByVal What As Boolean)
        P1.Visible = What
        P2.Visible = What
        P3.Visible = What
        P4.Visible = What
        P5.Visible = What
        P6.Visible = What
        P7.Visible = What
        P8.Visible = What
        If What = True Then Mitera.Button3.PerformClick()
    End Sub
    ''' <summary>
    ''' Lays the controls out from P1 as a ring: P2 and P3 along the top, P4 and P5 down the right,
    ''' P6 and P7 back along the bottom, P8 at the left middle, each step InX or InY apart.
    ''' </summary>
    Private Sub FixBounds()
        P2.Top = P1.Top
        P3.Top = P1.Top
        P4.Top = P3.Top + InY
        P5.Top = P4.Top + InY
        P6.Top = P5.Top
        P7.Top = P6.Top
        P8.Top = P7.Top - InY
        P2.Left = P1.Left + InX
        P3.Left = P2.Left + InX
        P4.Left = P3.Left
        P5.Left = P4.Left
        P6.Left = P5.Left - InX
        P7.Left = P1.Left
        P8.Left = P1.Left
    End Sub
    ''' <summary>
    ''' Puts P1 at the form's origin with 16-pixel spacing, so P3 sits at left 32 and P5 at top 32.
    ''' </summary>
    Public Sub InitBounds()
        P1.Top = 0
        P1.Left = 0
        InX = 16
        InY = 16
        FixBounds()
    End Sub

    Private Sub frmPaint_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim regapp As RegistryKey
        regapp = Registry.CurrentUser.OpenSubKey("SOFTWARE\\Valbefen\\FirePaint1.0\\Options")
        ' Prompts only when Label30 is visible and the NoSaveAlert value under the current user's
        ' options key is absent or False. Answering Yes clicks Mitera.MenuItem19 before the form
        ' closes.
        If Mitera.Label30.Visible And CBool(regapp.GetValue("NoSaveAlert", False)) = False Then
            Dim SaveAnswer As MsgBoxResult
            SaveAnswer = MsgBox("There are changes that have not been saved." & vbCr & vbCr & "Do you want to save changes?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton3, "Question")
            Select Case SaveAnswer
                Case Is = MsgBoxResult.No
                    e.Cancel = False
                Case Is = MsgBoxResult.Yes
                    Mitera.MenuItem19.PerformClick()
                    e.Cancel = False
            End Select
        End If
        regapp.Close()
    End Sub

    Private Sub frmPaint_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Turns the owner's commands back off once this form is gone.
        FixViews(False)
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' The image is stretched over the full page bounds, so its aspect ratio is not kept, and a
        ' black border is drawn at the same bounds first. If drawing fails, for instance with no
        ' image, a message is shown and the page carries only the border; HasMorePages is never
        ' set, so one page is printed.
        Dim newRectangle As New RectangleF(e.PageBounds.X, e.PageBounds.Y, e.PageBounds.Width, e.PageBounds.Height)
        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, e.PageBounds.X, e.PageBounds.Y, e.PageBounds.Width, e.PageBounds.Height)
        Try
            e.Graphics.DrawImage(picMain.Image, newRectangle)
        Catch ex As Exception
            MsgBox("Cannot perform print. Please try again.", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Alert")
        End Try
    End Sub
End Class
