''' <summary>
''' Drives frmMain's editing commands through their menu items and panel buttons, then checks the
''' bitmap shown in the active child window. Each test opens a generated PNG through OpenedMain, so
''' the red mark at (0,0) or a flat fill gives a known pixel to follow. Within one test the edits
''' chain, and each starts from the result of the one before.
''' </summary>
Public Class EditTests
    <Fact> Public Sub RotateAndFlipMovePixels()
        Using frm As frmMain = OpenedMain(Marked(40, 20))
            Dim Steps() As MenuItem = {frm.MenuItem43, frm.MenuItem45, frm.MenuItem46, frm.MenuItem47, frm.MenuItem48}
            ' Each point is where the mark must be after that step. A quarter turn takes (0,0) of
            ' the 40x20 picture to (19,0) of a 20x40 one, and turning back returns it to (0,0). A
            ' half turn then sends it to (39,19), and the last two steps move it to (0,19) and
            ' back to (0,0).
            Dim RedAt() As Point = {New Point(19, 0), New Point(0, 0), New Point(39, 19), New Point(0, 19), New Point(0, 0)}
            For i As Integer = 0 To 4
                Steps(i).PerformClick()
                AssertColor(Color.Red, Shown(frm).GetPixel(RedAt(i).X, RedAt(i).Y))
                ' Label30 appears after every edit; saving hides it again, as FileTests checks.
                Assert.Equal(Shown(frm).Width.ToString(), frm.TextBox8.Text)
                Assert.True(frm.Label30.Visible)
            Next
            Assert.Equal(New Size(40, 20), Shown(frm).Size)
        End Using
    End Sub

    <Fact> Public Sub ColorsGiveTheExpectedPixel()
        Using frm As frmMain = OpenedMain(Filled(Color.FromArgb(200, 100, 50)))
            frm.MenuItem50.PerformClick()
            ' This fits the luma weights: 0.299×200 + 0.587×100 + 0.114×50 ≈ 124, with 2 levels of
            ' slack for rounding.
            AssertColor(Color.FromArgb(124, 124, 124), Shown(frm).GetPixel(1, 1), 2)
            frm.MenuItem51.PerformClick()
            AssertColor(Color.FromArgb(131, 131, 131), Shown(frm).GetPixel(1, 1), 2)
            frm.MenuItem53.PerformClick()
            ' This fits the usual sepia weights applied to grey 131: 1.351×131 ≈ 177, 1.203×131 ≈
            ' 158 and 0.937×131 ≈ 123.
            AssertColor(Color.FromArgb(177, 158, 123), Shown(frm).GetPixel(1, 1), 3)
        End Using
    End Sub

    <Fact> Public Sub BrightnessLightensAndContrastSpreads()
        Using frm As frmMain = OpenedMain(Filled(Color.FromArgb(100, 100, 100)))
            ' This mode spreads levels away from 128 by a factor of 1 + value/100, so 128 + (100 −
            ' 128)×1.5 = 86.
            frm.MenuItem56.PerformClick()
            frm.TrackBar1.Value = 50
            frm.Button8.PerformClick()
            AssertColor(Color.FromArgb(86, 86, 86), Shown(frm).GetPixel(1, 1), 2)
            ' This mode adds the value, and TrackBar1 still holds 50, so 86 + 50 = 136.
            frm.MenuItem55.PerformClick()
            Assert.True(frm.Panel11.Visible)
            frm.Button8.PerformClick()
            AssertColor(Color.FromArgb(136, 136, 136), Shown(frm).GetPixel(1, 1), 2)
        End Using
        ' Levels that would go below 0 stay at 0, in both modes.
        Using frm As frmMain = OpenedMain(Filled(Color.FromArgb(60, 190, 60)))
            frm.MenuItem55.PerformClick()
            frm.TrackBar1.Value = -100
            frm.Button8.PerformClick()
            AssertColor(Color.FromArgb(0, 90, 0), Shown(frm).GetPixel(1, 1))
            ' Undo restores (60, 190, 60), so the contrast step starts from the fill. At factor 2,
            ' the level 60 gives −8, which is kept at 0, and 190 gives 252.
            frm.MenuItem33.PerformClick()
            frm.MenuItem56.PerformClick()
            frm.TrackBar1.Value = 100
            frm.Button8.PerformClick()
            AssertColor(Color.FromArgb(0, 252, 0), Shown(frm).GetPixel(1, 1), 1)
        End Using
    End Sub

    <Fact> Public Sub ResizeKeepsProportionsWhenAsked()
        Using frm As frmMain = OpenedMain(Marked(1000, 500))
            frm.MenuItem37.PerformClick()
            frm.MenuItem40.PerformClick()
            ' The boxes hold the picture's own size, not the stretched display that MenuItem37 set
            ' up.
            Assert.Equal({1000D, 500D}, {frm.NumericUpDown1.Value, frm.NumericUpDown2.Value})
            frm.NumericUpDown1.Value = 800
            frm.NumericUpDown2.Value = 600
            frm.Button7.PerformClick()
            Assert.Equal(New Size(800, 600), Shown(frm).Size)
            frm.MenuItem40.PerformClick()
            Assert.Equal({800D, 600D}, {frm.NumericUpDown1.Value, frm.NumericUpDown2.Value})
            frm.CheckBox2.Checked = True
            frm.NumericUpDown1.Value = 400
            ' Keeping the 800:600 proportions, a width of 400 gives 400 × 600 / 800 = 300.
            Assert.Equal(300D, frm.NumericUpDown2.Value)
        End Using
    End Sub

    <Fact> Public Sub CropTakesTheRegionAndCancelLeavesThePicture()
        Dim bmp As Bitmap = Marked(100, 100)
        bmp.SetPixel(10, 20, Color.Blue)
        Dim Boxes = Function(frm As frmMain) {frm.TextBox2.Text, frm.TextBox6.Text, frm.TextBox5.Text, frm.TextBox7.Text}
        Using frm As frmMain = OpenedMain(bmp)
            frm.MenuItem80.PerformClick()
            Assert.True(frm.Panel13.Visible And frm.ActivePicture().P1.Visible)
            ' Crop mode starts from a fixed 8, 8, 24, 24 region, drawn on the picture as P1.
            Assert.Equal({"8", "8", "24", "24"}, Boxes(frm))
            frm.Button5.PerformClick()
            ' Cancelling hides both and leaves the 100x100 picture as it was.
            Assert.False(frm.Panel13.Visible Or frm.ActivePicture().P1.Visible)
            Assert.Equal(New Size(100, 100), Shown(frm).Size)
            frm.MenuItem80.PerformClick()
            frm.TextBox2.Text = "10" : frm.TextBox6.Text = "20" : frm.TextBox5.Text = "50" : frm.TextBox7.Text = "30"
            frm.Button4.PerformClick()
            Assert.Equal(New Size(50, 30), Shown(frm).Size)
            ' The boxes are left, top, width and height, so the blue pixel at (10,20) becomes the
            ' new corner (0,0).
            AssertColor(Color.Blue, Shown(frm).GetPixel(0, 0))
            Assert.False(frm.ActivePicture().P1.Visible)
            frm.MenuItem80.PerformClick()
            ' Reopening crop mode resets the boxes to the defaults instead of keeping the last
            ' typed values.
            Assert.Equal({"8", "8", "24", "24"}, Boxes(frm))
            frm.Button4.PerformClick()
            Assert.Equal(New Size(24, 24), Shown(frm).Size)
        End Using
    End Sub

    <Fact> Public Sub AddTextChangesPixelsNearItsPlace()
        Using frm As frmMain = OpenedMain(Marked(200, 100))
            frm.MenuItem41.PerformClick()
            frm.TextBox4.Text = "Hi"
            frm.NumericUpDown3.Value = 20
            frm.NumericUpDown4.Value = 100
            frm.NumericUpDown5.Value = 50
            frm.Button9.PerformClick()
            ' True if any pixel in [x0, x1) × [y0, y1) is not white; Enumerable.Range takes a
            ' count, hence x1 − x0.
            Dim Changed = Function(x0 As Integer, y0 As Integer, x1 As Integer, y1 As Integer) Enumerable.Range(x0, x1 - x0).Any(Function(x) Enumerable.Range(y0, y1 - y0).Any(Function(y) Shown(frm).GetPixel(x, y).ToArgb() <> Color.White.ToArgb()))
            Assert.True(Changed(100, 50, 160, 100))
            ' The clear area starts at (1,1) to leave out the red mark.
            Assert.False(Changed(1, 1, 100, 50))
        End Using
    End Sub

    <Fact> Public Sub UndoGivesBackThePictureBeforeTheLastEdit()
        Using frm As frmMain = OpenedMain(Marked(40, 20))
            frm.MenuItem43.PerformClick()
            frm.MenuItem33.PerformClick()
            ' MenuItem43 is the first test's quarter turn, so the 20x40 picture must come back as
            ' 40x20, with its details box updated too.
            Assert.Equal(New Size(40, 20), Shown(frm).Size)
            AssertColor(Color.Red, Shown(frm).GetPixel(0, 0))
            Assert.Equal("40", frm.TextBox8.Text)
        End Using
    End Sub

    <Fact> Public Sub CopyThenPasteCarryThePicture()
        Using frm As frmMain = OpenedMain(Marked(40, 20))
            frm.MenuItem34.PerformClick()
            frm.MenuItem30.PerformClick()
            Assert.Equal("Untitled", frm.Label3.Text)
            Assert.Equal(New Size(40, 20), Shown(frm).Size)
            frm.MenuItem46.PerformClick()
            ' In the first test MenuItem46 sent the mark to (39,19). Pasting puts it back at
            ' (0,0), so the copy kept the picture from before the turn.
            frm.MenuItem35.PerformClick()
            AssertColor(Color.Red, Shown(frm).GetPixel(0, 0))
        End Using
    End Sub

    <Fact> Public Sub FitStretchesALargePictureAndActualSizeRestoresIt()
        Using frm As frmMain = OpenedMain(Marked(3000, 2000))
            frm.MenuItem37.PerformClick()
            Assert.Equal(PictureBoxSizeMode.StretchImage, frm.ActivePicture().picMain.SizeMode)
            ' Fit stretches picMain to fill the child window; actual size then gives picMain the
            ' image's own 3000x2000.
            Assert.Equal(frm.ActivePicture().Size, frm.ActivePicture().picMain.Size)
            frm.MenuItem38.PerformClick()
            Assert.Equal(New Size(3000, 2000), frm.ActivePicture().picMain.Size)
        End Using
    End Sub

    <Fact> Public Sub PreviousAndNextWalkTheFolderInNameOrder()
        Dim Folder As String = NewFolder()
        For Each Name As String In {"a.png", "b.jpg", "c.bmp"}
            Marked(10, 10).Save(Folder & Name)
        Next
        IO.File.WriteAllText(Folder & "b.txt", "")
        Using frm As frmMain = StartMain()
            frm.OpenFile(Folder & "b.jpg")
            For Each Expected As String In {"c.bmp", "c.bmp", "b.jpg", "a.png", "a.png"}
                ' MenuItem79 goes forward and MenuItem78 goes back. Going forward from b.jpg
                ' reaches c.bmp, skipping b.txt, and stays there because c.bmp is the last name.
                ' Going back then gives b.jpg and a.png, and stays at a.png.
                If Expected = "b.jpg" OrElse frm.Label3.Text = "a.png" OrElse Expected = "a.png" Then frm.MenuItem78.PerformClick() Else frm.MenuItem79.PerformClick()
                Assert.Equal(Expected, frm.Label3.Text)
            Next
            frm.Panel3.Visible = False
            frm.MenuItem26.PerformClick()
            Assert.True(frm.Panel3.Visible)
        End Using
    End Sub
End Class
