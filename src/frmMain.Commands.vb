Imports System
Imports System.IO
Imports System.Windows
Imports System.EventArgs
Imports System.Runtime
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Windows.Forms.Control
Imports Microsoft.VisualBasic
Imports System.Drawing.Color
Imports System.ComponentModel.Container
Imports System.ComponentModel.Component
Imports System.Drawing.Drawing2D.BlendType

Imports System.Drawing.Printing
Imports System.Drawing.Imaging

Imports System.Math


Imports Microsoft.Win32

partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    ' The folder of the favorite images, always ending in a path separator.
    Public FavoriteImagesLocation As String
    ''' <summary>
    ''' Registry path under the current user's hive that holds the favorites folder and the
    ''' no-save-alert flag; ReadOptions and Button11_Click must use this same key.
    ''' </summary>
    Const OptionsKey As String = "SOFTWARE\\Valbefen\\FirePaint1.0\\Options"

    ''' <summary>
    ''' Options are read first because the favorites refresh clicked at the end lists
    ''' FavoriteImagesLocation; the font combo is filled before its text is set, so the text tool
    ''' starts on the form's own font family.
    ''' </summary>
    Private Sub StartUp()
        ReadOptions()
        For Each Family As FontFamily In FontFamily.Families
            Me.ComboBox1.Items.Add(Family.Name)
        Next
        Me.ComboBox1.Text = Me.Font.Name
        Me.MenuItem71.PerformClick()
    End Sub

    ' Reads the options that Button11 saves; the key is created here, so frmPaint_Closing finds it.
    Private Sub ReadOptions()
        Dim regapp As RegistryKey = Registry.CurrentUser.CreateSubKey(OptionsKey)
        ' GetValue returns the default when the value is absent, so a first run uses a Favorites
        ' folder beside the executable.
        FavoriteImagesLocation = regapp.GetValue("FavoriteImagesLocation", IO.Path.Combine(Application.StartupPath, "Favorites"))
        ' Callers join this folder to file names by plain concatenation, e.g. folder Fav plus
        ' sky.png, so the separator is appended when it is missing.
        If Not FavoriteImagesLocation.EndsWith(IO.Path.DirectorySeparatorChar) Then FavoriteImagesLocation &= IO.Path.DirectorySeparatorChar
        ' CreateDirectory does nothing if the folder exists; it makes sure ImageFiles can list the
        ' folder later.
        IO.Directory.CreateDirectory(FavoriteImagesLocation)
        ' CBool converts whatever type the stored value comes back as; an absent value means
        ' False.
        Me.CheckBox5.Checked = CBool(regapp.GetValue("NoSaveAlert", False))
        regapp.Close()
    End Sub

    ' The open picture, or Nothing: there is one picture at a time.
    Friend Function ActivePicture() As frmPaint
        ' Returns Nothing when no child form is open; the Fit and Auto handlers check for that
        ' with ?.
        If Me.MdiChildren.Length = 0 Then Return Nothing
        Return Me.MdiChildren(0)
    End Function

    ' Closes the open picture (its Closing prompt runs) and shows a new, empty one named FileName
    ' ("Untitled" with no folder for a picture that has no file yet).
    Private Function NewPicture(ByVal FileName As String) As frmPaint
        ' Closing first keeps the single-picture rule that ActivePicture relies on when it takes
        ' MdiChildren(0).
        If Not ActivePicture() Is Nothing Then ActivePicture().Close()
        ' The name is set before the new form exists, so Label3 already shows it when the form
        ' appears.
        SetFileName(FileName)
        ' The single undo slot belongs to the old picture; clearing it stops Undo from putting
        ' that image into the new one.
        bmpUndo = Nothing
        Dim frm As New frmPaint
        ShowDockedForm(Me, frm)
        ' The image area uses this form's ContextMenu3, so its items run handlers defined here.
        frm.picMain.ContextMenu = Me.ContextMenu3
        Return frm
    End Function

    ''' <summary>
    ''' Splits a path into Label3.Tag (folder with trailing separator) and Label3.Text (file name),
    ''' and Tag &amp; Text rebuilds it, e.g. C:\Pics\sky.png gives Tag C:\Pics\ and Text sky.png. A
    ''' name that is not rooted, such as Untitled, leaves Tag empty, which Save, add-to-favorites
    ''' and the neighbour commands take as never saved.
    ''' </summary>
    Private Sub SetFileName(ByVal FileName As String)
        Me.Label3.Tag = ""
        If IO.Path.IsPathRooted(FileName) Then Me.Label3.Tag = IO.Path.GetDirectoryName(FileName) & IO.Path.DirectorySeparatorChar
        Me.Label3.Text = IO.Path.GetFileName(FileName)
    End Sub

    Friend Sub OpenFile(ByVal FileName As String)
        Dim frm As frmPaint = NewPicture(FileName)
        ' The image panel is shown before loading, so it is in place even if the load fails.
        ShowTool(Me.Panel3)
        frm.LoadImageFromFile(FileName)
        ' A failed load leaves picMain.Image as Nothing, and the empty window is closed again.
        If frm.picMain.Image Is Nothing Then frm.Close()
    End Sub

    Private Sub OpenBitmap(ByVal Picture As Bitmap)
        ' Both blank new pictures and clipboard pictures arrive here and open as unsaved, named
        ' Untitled.
        NewPicture("Untitled").LoadImageFromClip(Picture)
    End Sub

    ' The clipboard's picture, or Nothing after saying there is none. Mono carries no Bitmap there,
    ' so Copy also puts it as a PNG stream.
    Private Function ClipboardImage() As Bitmap
        Try
            Dim img As Image = Clipboard.GetImage()
            ' GetImage yields Nothing when there is no standard image; the PNG stream from Copy is
            ' tried next, and FromStream with no such data throws, which lands in the Catch.
            If img Is Nothing Then img = Image.FromStream(Clipboard.GetData("PNG"))
            ' New Bitmap draws the pixels into a bitmap of its own, independent of the clipboard's
            ' image or stream.
            Return New Bitmap(img)
        Catch
            MsgBox("The clipboard holds no picture.", MsgBoxStyle.Exclamation, "Alert")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Writes the open picture without changing the current file name; the format follows the
    ''' extension case-insensitively, e.g. photo.JPEG saves as JPEG, while any unlisted extension,
    ''' or none, saves as PNG.
    ''' </summary>
    Friend Sub SaveTo(ByVal FileName As String)
        Dim Format As ImageFormat = ImageFormat.Png
        Select Case IO.Path.GetExtension(FileName).ToLower()
            Case ".jpg", ".jpeg", ".jpe", ".jfif" : Format = ImageFormat.Jpeg
            Case ".bmp", ".dib" : Format = ImageFormat.Bmp
            Case ".gif" : Format = ImageFormat.Gif
            Case ".tif", ".tiff" : Format = ImageFormat.Tiff
        End Select
        ActivePicture().picMain.Image.Save(FileName, Format)
        ' Label30 is the unsaved-changes marker that ShowChanged turns on.
        Me.Label30.Visible = False
    End Sub

    ''' <summary>
    ''' Saves, then makes the new path the current file; the three text boxes get the name, the
    ''' extension with its dot and the folder with its separator, e.g. sky, .png and C:\Pics\.
    ''' </summary>
    Friend Sub SaveAs(ByVal FileName As String)
        SaveTo(FileName)
        SetFileName(FileName)
        Me.TextBox13.Text = IO.Path.GetFileNameWithoutExtension(FileName)
        Me.TextBox11.Text = IO.Path.GetExtension(FileName)
        Me.TextBox10.Text = Me.Label3.Tag
    End Sub

    ' Shows the task pane with one tool panel, hiding the other tool panels.
    Private Sub ShowTool(ByVal Tool As Panel)
        ' Only the panel passed in stays visible; a new tool panel must be added to this array, or
        ' it stays open when another tool is chosen.
        For Each p As Panel In New Panel() {Me.Panel12, Me.Panel13, Me.Panel10, Me.Panel11, Me.Panel4, Me.Panel9, Me.Panel3}
            p.Visible = p Is Tool
        Next
        ' The task pane and MenuItem75's check mark are kept in step, matching the toggle in
        ' MenuItem75_Click.
        Me.Panel1.Visible = True
        Me.MenuItem75.Checked = True
        ' Scrolls the pane so the chosen panel is in view.
        Me.Panel1.ScrollControlIntoView(Tool)
    End Sub

    Private Sub MenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem16.Click
        ShowTool(Me.Panel12)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Width and height come from the two spin boxes; a new Bitmap starts fully transparent,
        ' hence the white fill.
        Dim bmp As New Bitmap(CInt(Me.NumericUpDown6.Value), CInt(Me.NumericUpDown7.Value))
        Graphics.FromImage(bmp).Clear(Color.White)
        OpenBitmap(bmp)
    End Sub

    Private Sub MenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem17.Click
        If Me.dlgOpen.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then OpenFile(Me.dlgOpen.FileName)
    End Sub

    Private Sub MenuItem30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem30.Click
        Dim bmp As Bitmap = ClipboardImage()
        If Not bmp Is Nothing Then OpenBitmap(bmp)
    End Sub

    Private Sub MenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem19.Click
        ' An empty Tag means the picture was never saved to a path, so Save falls through to Save
        ' As.
        If Me.Label3.Tag = "" Then
            Me.MenuItem20.PerformClick()
        Else
            SaveTo(Me.Label3.Tag & Me.Label3.Text)
        End If
    End Sub

    Private Sub MenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem20.Click
        If Me.dlgSave.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then SaveAs(Me.dlgSave.FileName)
    End Sub

    Private Sub MenuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem21.Click
        ActivePicture().Close()
        ' The unsaved marker is hidden because the picture it referred to is gone.
        Me.Label30.Visible = False
    End Sub

    Private Sub MenuItem23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem23.Click
        Dim frm As frmPaint = ActivePicture()
        ' StandardPrintController prints without the progress dialog that the default controller
        ' shows.
        frm.PrintDocument1.PrintController = New StandardPrintController
        If frm.PrintDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then frm.PrintDocument1.Print()
    End Sub

    Private Sub MenuItem25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem25.Click
        Dim frm As frmPaint = ActivePicture()
        frm.PrintDocument1.PrintController = New StandardPrintController
        ' Forces the preview to render again so it shows the picture as it is now rather than an
        ' earlier page.
        frm.PrintPreviewDialog1.PrintPreviewControl.InvalidatePreview()
        frm.PrintPreviewDialog1.ShowDialog(Me)
    End Sub

    Private Sub MenuItem28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem28.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Task-pane links reuse menu handlers through PerformClick, so each command's code lives in
    ''' one place.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Me.MenuItem19.PerformClick()
    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        Me.MenuItem23.PerformClick()
    End Sub

    Private Sub LinkLabel6_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel6.LinkClicked
        Me.MenuItem17.PerformClick()
    End Sub

    Private Sub LinkLabel7_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel7.LinkClicked
        Me.MenuItem16.PerformClick()
    End Sub

    Private Sub LinkLabel8_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel8.LinkClicked
        Me.MenuItem30.PerformClick()
    End Sub

    ' Each toolbar button clicks its menu item; separators have none.
    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        ' Entries follow ToolBar1's button order one for one, with Nothing where a separator sits;
        ' adding, removing or moving a button needs the same change here, or clicks run the wrong
        ' command.
        Dim Items() As MenuItem = {Me.MenuItem16, Me.MenuItem17, Me.MenuItem19, Me.MenuItem23, Me.MenuItem25, Nothing, Me.MenuItem33, Me.MenuItem34, Me.MenuItem35, Me.MenuItem80, Nothing, Me.MenuItem43, Me.MenuItem45, Me.MenuItem47, Me.MenuItem48, Me.MenuItem58}
        Items(Me.ToolBar1.Buttons.IndexOf(e.Button))?.PerformClick()
    End Sub

    Private Sub ToolBar2_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar2.ButtonClick
        ' The same position mapping for ToolBar2, whose fourth button is the separator.
        Dim Items() As MenuItem = {Me.MenuItem37, Me.MenuItem38, Me.MenuItem26, Nothing, Me.MenuItem70, Me.MenuItem76, Me.MenuItem101, Me.MenuItem61}
        Items(Me.ToolBar2.Buttons.IndexOf(e.Button))?.PerformClick()
    End Sub

    ' Every edit keeps the old picture as the one undo step, then shows the new one as changed.
    Private Sub ApplyEdit(ByVal Picture As Bitmap)
        ' Only one step is kept: each edit overwrites bmpUndo, so after two edits Undo returns to
        ' the picture between them.
        bmpUndo = ActivePicture().picMain.Image
        ShowChanged(Picture)
    End Sub

    ''' <summary>
    ''' Shows a picture and refreshes everything tied to its size: OrigW and OrigH (the resize
    ''' tool's starting size and aspect ratio), the size boxes and the layout. Undo also comes
    ''' through here.
    ''' </summary>
    Private Sub ShowChanged(ByVal Picture As Bitmap)
        ActivePicture().picMain.Image = Picture
        OrigW = Picture.Width
        OrigH = Picture.Height
        Me.TextBox8.Text = Picture.Width
        Me.TextBox9.Text = Picture.Height
        Me.Label30.Visible = True
        ' Relayout runs last, once the new image is in place, since its size may differ, e.g.
        ' 640x480 rotated becomes 480x640.
        ActivePicture().FixAllSizes()
    End Sub

    Private Sub RotateFlipEdit(ByVal How As RotateFlipType)
        ' A Clone: libgdiplus leaves a flip undone on a copy made with New Bitmap.
        Dim bmp As Bitmap = ActivePicture().picMain.Image.Clone()
        bmp.RotateFlip(How)
        ApplyEdit(bmp)
    End Sub

    ''' <summary>
    ''' Draws the open picture through a ColorMatrix into a new bitmap of the same size, leaving the
    ''' original untouched for ApplyEdit to keep as undo. Each pixel's row [R G B A 1], channels 0
    ''' to 1, is multiplied by the 5x5 matrix: row i holds what input channel i adds to each output
    ''' column, and the fifth row adds constant offsets.
    ''' </summary>
    Private Sub MatrixEdit(ByVal Matrix As Single()())
        Dim src As Image = ActivePicture().picMain.Image
        Dim bmp As New Bitmap(src.Width, src.Height)
        Dim attr As New ImageAttributes
        attr.SetColorMatrix(New ColorMatrix(Matrix))
        Graphics.FromImage(bmp).DrawImage(src, New Rectangle(0, 0, src.Width, src.Height), 0, 0, src.Width, src.Height, GraphicsUnit.Pixel, attr)
        ApplyEdit(bmp)
    End Sub

    ' Each colour channel times Factor, plus Offset (1 is full intensity).
    Private Function LevelMatrix(ByVal Factor As Single, ByVal Offset As Single) As Single()()
        ' Example: LevelMatrix(-1, 1) maps each channel c to 1 - c, so 0.2 becomes 0.8, which is
        ' how MenuItem51 inverts the picture.
        Return New Single()() {New Single() {Factor, 0, 0, 0, 0}, New Single() {0, Factor, 0, 0, 0}, New Single() {0, 0, Factor, 0, 0}, New Single() {0, 0, 0, 1, 0}, New Single() {Offset, Offset, Offset, 0, 1}}
    End Function

    Private Sub MenuItem33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem33.Click
        ' Undo shows the kept picture and empties the slot, so a second Undo reports there is
        ' nothing, and the undone state is not kept for redo.
        If bmpUndo Is Nothing Then
            MsgBox("There is nothing to undo.", MsgBoxStyle.Information, "Undo")
        Else
            ShowChanged(bmpUndo)
            bmpUndo = Nothing
        End If
    End Sub

    Private Sub MenuItem34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem34.Click, MenuItem85.Click
        Dim data As New DataObject
        Dim png As New IO.MemoryStream
        ActivePicture().picMain.Image.Save(png, ImageFormat.Png)
        data.SetImage(ActivePicture().picMain.Image)
        ' False turns off automatic conversion to other formats; the format name must match the
        ' GetData("PNG") in ClipboardImage.
        data.SetData("PNG", False, png)
        ' True keeps the data on the clipboard after the program exits.
        Clipboard.SetDataObject(data, True)
    End Sub

    Private Sub MenuItem35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem35.Click, MenuItem86.Click
        Dim bmp As Bitmap = ClipboardImage()
        ' Paste replaces the whole picture, possibly with a different size, as one undoable edit;
        ' nothing changes when the clipboard has no picture.
        If Not bmp Is Nothing Then ApplyEdit(bmp)
    End Sub

    Private Sub MenuItem37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem37.Click, Button2.Click
        ' Button2.Tag stores the view mode, Fit or Auto, before FixAllSizes lays the picture out
        ' again; ?. lets these commands run with no picture open.
        Me.Button2.Tag = "Fit"
        ActivePicture()?.FixAllSizes()
    End Sub

    Private Sub MenuItem38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem38.Click, Button3.Click
        Me.Button2.Tag = "Auto"
        ActivePicture()?.FixAllSizes()
    End Sub

    ' The image files of a folder, in name order.
    Friend Function ImageFiles(ByVal Folder As String) As List(Of String)
        Dim Extensions() As String = {".jpg", ".jpeg", ".jpe", ".jfif", ".gif", ".tif", ".tiff", ".png", ".tga", ".bmp", ".dib"}
        ' Extensions are lowercased before matching, so PHOTO.JPG counts.
        Dim Files As List(Of String) = IO.Directory.GetFiles(Folder).Where(Function(f) Extensions.Contains(IO.Path.GetExtension(f).ToLower())).ToList()
        ' Ordinal, case-insensitive sorting gives the same order on every culture, e.g. b.png
        ' before C.jpg; the previous and next commands step through this order.
        Files.Sort(StringComparer.OrdinalIgnoreCase)
        Return Files
    End Function

    ' Opens the image file Offset places from the open one in its folder; nothing past the ends.
    Private Sub OpenNeighbour(ByVal Offset As Integer)
        ' With no folder there is nothing to step through.
        If Me.Label3.Tag = "" Then Exit Sub
        Dim Files As List(Of String) = ImageFiles(Me.Label3.Tag)
        ' IndexOf is an exact, case-sensitive match on Tag & Text. Example: files a, b, c with b
        ' open gives 1, so +1 opens c and -1 opens a; from c, +1 gives 3, past the end, and
        ' nothing opens. If the file is not in the list, IndexOf gives -1, so next opens the first
        ' file and previous does nothing.
        Dim i As Integer = Files.IndexOf(Me.Label3.Tag & Me.Label3.Text) + Offset
        If i >= 0 And i < Files.Count Then OpenFile(Files(i))
    End Sub

    Private Sub MenuItem78_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem78.Click
        OpenNeighbour(-1)
    End Sub

    Private Sub MenuItem79_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem79.Click
        OpenNeighbour(1)
    End Sub

    Private Sub MenuItem26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem26.Click, MenuItem89.Click
        ShowTool(Me.Panel3)
    End Sub

    Private Sub MenuItem43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem43.Click
        ' Rotate90 turns clockwise and Rotate270 (MenuItem45) counter-clockwise; both swap width
        ' and height.
        RotateFlipEdit(RotateFlipType.Rotate90FlipNone)
    End Sub

    Private Sub MenuItem45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem45.Click
        RotateFlipEdit(RotateFlipType.Rotate270FlipNone)
    End Sub

    Private Sub MenuItem46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem46.Click
        RotateFlipEdit(RotateFlipType.Rotate180FlipNone)
    End Sub

    Private Sub MenuItem47_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem47.Click
        ' FlipX mirrors left to right; FlipY in MenuItem48 mirrors top to bottom.
        RotateFlipEdit(RotateFlipType.RotateNoneFlipX)
    End Sub

    Private Sub MenuItem48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem48.Click
        RotateFlipEdit(RotateFlipType.RotateNoneFlipY)
    End Sub

    Private Sub MenuItem50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem50.Click
        ' Every output channel becomes 0.299 R + 0.587 G + 0.114 B, the same for R, G and B, so
        ' colour is removed; the weights sum to 1, so white stays white and pure red becomes gray
        ' 0.299.
        Dim Gray() As Single = {0.299, 0.587, 0.114}
        MatrixEdit(New Single()() {New Single() {Gray(0), Gray(0), Gray(0), 0, 0}, New Single() {Gray(1), Gray(1), Gray(1), 0, 0}, New Single() {Gray(2), Gray(2), Gray(2), 0, 0}, New Single() {0, 0, 0, 1, 0}, New Single() {0, 0, 0, 0, 1}})
    End Sub

    Private Sub MenuItem51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem51.Click
        MatrixEdit(LevelMatrix(-1, 1))
    End Sub

    Private Sub MenuItem53_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem53.Click
        ' Output red, green and blue are each a weighted sum of all three inputs, one column per
        ' output; the columns sum to 1.351, 1.203 and 0.937, so a gray of 0.5 becomes about 0.68,
        ' 0.60 and 0.47.
        MatrixEdit(New Single()() {New Single() {0.393, 0.349, 0.272, 0, 0}, New Single() {0.769, 0.686, 0.534, 0, 0}, New Single() {0.189, 0.168, 0.131, 0, 0}, New Single() {0, 0, 0, 1, 0}, New Single() {0, 0, 0, 0, 1}})
    End Sub

    Private Sub MenuItem55_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem55.Click
        ' Button8_Click treats the caption Contrast as contrast and any other text as brightness,
        ' so this caption doubles as the tool's mode.
        Me.Label31.Text = "Brightness"
        ShowTool(Me.Panel11)
    End Sub

    Private Sub MenuItem56_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem56.Click
        Me.Label31.Text = "Contrast"
        ShowTool(Me.Panel11)
    End Sub

    ' Each colour level times Factor, plus Offset levels, kept within 0..255 (libgdiplus wraps a
    ' ColorMatrix result below 0 round); alpha stays.
    Private Sub LevelEdit(ByVal Factor As Single, ByVal Offset As Single)
        ' Works on a copy so the shown image stays intact for undo.
        Dim bmp As New Bitmap(ActivePicture().picMain.Image)
        ' Locking as 32bppArgb makes each pixel four bytes in blue, green, red, alpha order, so an
        ' index whose Mod 4 is 3 is alpha.
        Dim Data As BitmapData = bmp.LockBits(New Rectangle(0, 0, bmp.Width, bmp.Height), ImageLockMode.ReadWrite, PixelFormat.Format32bppArgb)
        ' One byte for every byte of the locked area, Stride per row times the height.
        Dim Levels(Data.Stride * bmp.Height - 1) As Byte
        Dim NewLevel(255) As Byte
        ' The 256-entry table is built once, so each byte needs only a lookup; CInt rounds to
        ' nearest, then the result is held within 0..255.
        For v As Integer = 0 To 255
            NewLevel(v) = Max(0, Min(255, CInt(v * Factor + Offset)))
        Next
        Runtime.InteropServices.Marshal.Copy(Data.Scan0, Levels, 0, Levels.Length)
        For i As Integer = 0 To Levels.Length - 1
            ' Alpha bytes are skipped, so transparency is unchanged.
            If i Mod 4 <> 3 Then Levels(i) = NewLevel(Levels(i))
        Next
        ' Levels are written back before UnlockBits, and the bitmap must be unlocked before
        ' ApplyEdit shows it.
        Runtime.InteropServices.Marshal.Copy(Levels, 0, Data.Scan0, Levels.Length)
        bmp.UnlockBits(Data)
        ApplyEdit(bmp)
    End Sub

    ' Brightness adds the amount in colour levels; contrast scales round the middle by amount percent.
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' Contrast 50 gives Factor 1.5 and Offset -63.75: level 127.5 stays put, 0 falls to -63.75
        ' and clamps to 0, 255 rises to 318.75 and clamps to 255. Contrast -100 would give Factor
        ' 0 and Offset 127.5, turning every level into 128. Brightness 30 simply adds 30, so 240
        ' clamps to 255.
        Dim Amount As Single = Me.TrackBar1.Value
        If Me.Label31.Text = "Contrast" Then
            LevelEdit((100 + Amount) / 100, -Amount * 255 / 200)
        Else
            LevelEdit(1, Amount)
        End If
    End Sub

    Private Sub MenuItem40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem40.Click
        ' OrigW and OrigH are 0 until a picture has been shown, so at least 1 goes into the boxes;
        ' setting the width also runs the ratio handler.
        Me.NumericUpDown1.Value = Max(1, OrigW)
        Me.NumericUpDown2.Value = Max(1, OrigH)
        ShowTool(Me.Panel10)
    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged, CheckBox2.CheckedChanged
        ' With the ratio box checked, height follows width: an 800x600 picture set to width 400
        ' gets 400*600/800 = 300. The result stays between 1 and the box's Maximum, since an
        ' out-of-range Value throws, and the OrigW test avoids dividing by 0. Checking the box
        ' also runs this, recomputing the height at once.
        If Me.CheckBox2.Checked And OrigW > 0 Then Me.NumericUpDown2.Value = Min(Me.NumericUpDown2.Maximum, Max(1, CInt(Me.NumericUpDown1.Value * OrigH / OrigW)))
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' New Bitmap(image, w, h) scales the whole picture to the chosen size.
        ApplyEdit(New Bitmap(ActivePicture().picMain.Image, CInt(Me.NumericUpDown1.Value), CInt(Me.NumericUpDown2.Value)))
    End Sub

    Private Sub MenuItem80_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem80.Click, MenuItem87.Click
        ShowTool(Me.Panel13)
        ' The crop bounds are initialised, turned on, then drawn on the picture, in that order.
        ActivePicture().InitBounds()
        ActivePicture().MakeBounds(True)
        ActivePicture().ShowBounds()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' The four boxes give the crop values; after the edit, Cancel's handler is reused to turn
        ' the bounds off and hide the panel.
        ApplyEdit(Crop(ActivePicture().picMain.Image, CInt(Me.TextBox2.Text), CInt(Me.TextBox6.Text), CInt(Me.TextBox5.Text), CInt(Me.TextBox7.Text)))
        Me.Button5.PerformClick()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ActivePicture().MakeBounds(False)
        Me.Panel13.Visible = False
    End Sub

    Private Sub MenuItem41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem41.Click
        ShowTool(Me.Panel4)
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' Empty text is refused before any bitmap is made, so no undo step is used up.
        If Me.TextBox4.Text = "" Then
            MsgBox("Type the text to add.", MsgBoxStyle.Exclamation, "Alert")
            Exit Sub
        End If
        Dim bmp As New Bitmap(ActivePicture().picMain.Image)
        ' Black text in the family chosen in ComboBox1, at NumericUpDown3 points, with its
        ' top-left corner at the pixel position from NumericUpDown4 and NumericUpDown5.
        Graphics.FromImage(bmp).DrawString(Me.TextBox4.Text, New Font(Me.ComboBox1.Text, Me.NumericUpDown3.Value), Brushes.Black, Me.NumericUpDown4.Value, Me.NumericUpDown5.Value)
        ApplyEdit(bmp)
    End Sub

    Private Sub LinkLabel4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        Me.MenuItem43.PerformClick()
    End Sub

    Private Sub LinkLabel5_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        Me.MenuItem45.PerformClick()
    End Sub

    Private Sub LinkLabel12_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel12.LinkClicked
        Me.MenuItem80.PerformClick()
    End Sub

    Private Sub LinkLabel14_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel14.LinkClicked
        Me.MenuItem40.PerformClick()
    End Sub

    Private Sub LinkLabel15_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel15.LinkClicked
        Me.MenuItem55.PerformClick()
    End Sub

    Private Sub LinkLabel16_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel16.LinkClicked
        Me.MenuItem41.PerformClick()
    End Sub

    Private Sub MenuItem70_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem70.Click
        ' Shows the task pane and refreshes the favorites list.
        Me.Panel1.Visible = True
        Me.MenuItem75.Checked = True
        Me.MenuItem71.PerformClick()
    End Sub

    Private Sub MenuItem71_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem71.Click, MenuItem68.Click
        ' Rebuilt from the folder each time; each node shows the file name and keeps the full path
        ' in Tag for the Open and Delete commands.
        Me.TreeView1.Nodes.Clear()
        For Each f As String In ImageFiles(FavoriteImagesLocation)
            Me.TreeView1.Nodes.Add(IO.Path.GetFileName(f)).Tag = f
        Next
    End Sub

    Private Sub MenuItem31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem31.Click
        ' The open dialog starts in the favorites folder with no preset name.
        Me.dlgOpen.InitialDirectory = FavoriteImagesLocation
        Me.dlgOpen.FileName = ""
        Me.MenuItem17.PerformClick()
    End Sub

    Private Sub MenuItem73_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem73.Click
        ' Runs the link handler directly; it does not read its arguments, so Nothing is passed for
        ' e.
        LinkLabel1_LinkClicked(Me.LinkLabel1, Nothing)
    End Sub

    Private Sub MenuItem81_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem81.Click
        ' A picture with no folder has never been saved, so there is no file to copy.
        If Me.Label3.Tag = "" Then
            MsgBox("Save the picture first.", MsgBoxStyle.Exclamation, "Alert")
        ElseIf IO.Path.GetFullPath(Me.Label3.Tag) <> IO.Path.GetFullPath(FavoriteImagesLocation) Then
            ' Copies the file as saved on disk, not the picture on screen, and overwrites a
            ' favorite of the same name.
            IO.File.Copy(Me.Label3.Tag & Me.Label3.Text, FavoriteImagesLocation & Me.Label3.Text, True)
            Me.MenuItem71.PerformClick()
        End If
    End Sub

    ' A right-click selects the entry under the mouse, so the menu acts on it.
    Private Sub TreeView1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TreeView1.MouseDown
        ' GetNodeAt returns Nothing over empty space, which clears the selection so Open and
        ' Delete then do nothing.
        If e.Button = Windows.Forms.MouseButtons.Right Then Me.TreeView1.SelectedNode = Me.TreeView1.GetNodeAt(e.X, e.Y)
    End Sub

    Private Sub MenuItem66_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem66.Click
        If Not Me.TreeView1.SelectedNode Is Nothing Then OpenFile(Me.TreeView1.SelectedNode.Tag)
    End Sub

    Private Sub MenuItem67_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem67.Click
        If Me.TreeView1.SelectedNode Is Nothing Then Exit Sub
        If MsgBox("Delete " & Me.TreeView1.SelectedNode.Text & " from the favorites?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Question") = MsgBoxResult.Yes Then
            ' Deletes the file itself from the favorites folder, then rebuilds the list.
            IO.File.Delete(Me.TreeView1.SelectedNode.Tag)
            Me.MenuItem71.PerformClick()
        End If
    End Sub

    Private Sub MenuItem101_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem101.Click
        ' The box starts from the current folder; nothing is stored until Button11 is clicked.
        Me.TextBox12.Text = FavoriteImagesLocation
        ShowTool(Me.Panel9)
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        If Me.FolderBrowserDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then Me.TextBox12.Text = Me.FolderBrowserDialog1.SelectedPath
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        ' Both values are written first and ReadOptions reloads them, appending the separator and
        ' creating the folder, before the favorites list is rebuilt from that folder.
        SetRegKey(OptionsKey, "NoSaveAlert", Me.CheckBox5.Checked)
        SetRegKeyStr(OptionsKey, "FavoriteImagesLocation", Me.TextBox12.Text)
        ReadOptions()
        Me.Panel9.Visible = False
        Me.MenuItem71.PerformClick()
    End Sub

    Private Sub MenuItem64_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem64.Click
        ' Each toggle flips the check mark and sets the bar's visibility from it, so the two never
        ' disagree.
        Me.MenuItem64.Checked = Not Me.MenuItem64.Checked
        Me.ToolBar1.Visible = Me.MenuItem64.Checked
    End Sub

    Private Sub MenuItem65_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem65.Click
        Me.MenuItem65.Checked = Not Me.MenuItem65.Checked
        Me.ToolBar2.Visible = Me.MenuItem65.Checked
    End Sub

    Private Sub MenuItem75_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem75.Click
        Me.MenuItem75.Checked = Not Me.MenuItem75.Checked
        Me.Panel1.Visible = Me.MenuItem75.Checked
    End Sub

    Private Sub MenuItem76_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem76.Click
        ' Runs the LinkLabel10 handler directly; it does not use its arguments.
        LinkLabel10_LinkClicked(Me.LinkLabel10, Nothing)
    End Sub

    Private Sub MenuItem72_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem72.Click
        ' Hides the browser; Label28 does the same through PerformClick.
        Me.AxWebBrowser1.Hide()
    End Sub

    Private Sub Label28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label28.Click
        Me.MenuItem72.PerformClick()
    End Sub

    Private Sub MenuItem58_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem58.Click
        ' Opens the local help page from the Help folder beside the executable.
        OpenIEandNavigate(IO.Path.Combine(Application.StartupPath, "Help", "index.htm"))
    End Sub

    Private Sub LinkLabel13_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel13.LinkClicked
        Me.MenuItem31.PerformClick()
    End Sub

    ''' <summary>
    ''' Handles Click rather than LinkClicked, so a click anywhere on the label opens About.
    ''' </summary>
    Private Sub LinkLabel17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LinkLabel17.Click
        Me.MenuItem61.PerformClick()
    End Sub

    Private Sub LinkLabel18_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel18.LinkClicked
        Me.MenuItem101.PerformClick()
    End Sub

    Private Sub LinkLabel19_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel19.LinkClicked
        Me.MenuItem75.PerformClick()
    End Sub

    Private Sub LinkLabel20_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel20.LinkClicked
        Me.MenuItem64.PerformClick()
    End Sub

    Private Sub LinkLabel21_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel21.LinkClicked
        Me.MenuItem65.PerformClick()
    End Sub

    Private Sub MenuItem59_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem59.Click
        Me.MenuItem3.PerformClick()
        Me.AxWebBrowser1.Show()
        ' Visible also requires every parent to be visible, so navigation is skipped while the
        ' form is hidden.
        If Me.AxWebBrowser1.Visible = True Then
            AxWebBrowser1.Navigate2("http://www.paint-vendor.example/Products.htm")
        End If
    End Sub

    Private Sub MenuItem61_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem61.Click
        ' Each click creates a new modeless instance, so repeated clicks open several About boxes.
        Dim frmAbout As New frmAbout
        frmAbout.Mitera = Me
        frmAbout.Show()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim s As String
        If Me.OpenFileDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' The name offered is the selected file's name without its extension; the extension is
            ' added back when copying.
            s = InputBox("Type a name for the selected image." & vbCr & vbCr & "NOTE: If an image with the same filename already exists copy will fail.", "Type Filename", IO.Path.GetFileNameWithoutExtension(Me.OpenFileDialog1.FileName))
            ' InputBox returns an empty string on Cancel as well as on an empty entry, and both
            ' skip the copy.
            If s <> "" Then
                ' File.Copy without an overwrite flag fails when the target already exists, as
                ' does a name the folder cannot hold; the failure is shown and nothing is copied.
                ' FavoriteImagesLocation is joined by plain concatenation, so it must end with a
                ' path separator. The source extension is kept, e.g. "sky" plus ".png" gives "sky.png".
                Try
                    IO.File.Copy(Me.OpenFileDialog1.FileName, FavoriteImagesLocation & s & IO.Path.GetExtension(Me.OpenFileDialog1.FileName))
                    Me.MenuItem71.PerformClick()
                Catch ex As Exception
                    MsgBox("Could not copy the image: " & ex.Message, MsgBoxStyle.Critical, "Error")
                End Try
            End If
        End If
    End Sub

    Private Sub LinkLabel11_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel11.LinkClicked
        Me.MenuItem58.PerformClick()
    End Sub

    Private Sub LinkLabel9_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel9.LinkClicked
        Me.MenuItem59.PerformClick()
    End Sub

    Private Sub LinkLabel10_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel10.LinkClicked
        Me.MenuItem3.PerformClick()
        Me.AxWebBrowser1.Show()

        ' The same visibility check as in MenuItem59_Click before the browser acts.
        If Me.AxWebBrowser1.Visible = True Then
            Me.AxWebBrowser1.GoSearch()
        End If
    End Sub

    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint

    End Sub

End Class
