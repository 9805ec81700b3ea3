Imports System.Drawing.Imaging

''' <summary>
''' Covers frmMain's file commands (open, new, save, close and exit) and toolbar buttons that do
''' what menu items do.
''' </summary>
Public Class FileTests
    <Fact> Public Sub OpenShowsPictureAndDetails()
        Dim Folder As String = NewFolder()
        Using frm As frmMain = StartMain()
            For Each Name As String In {"sky.png", "sea.jpg"}
                ' Each name is saved in the format of its extension, so both a PNG and a JPEG get
                ' opened.
                Marked(30, 20).Save(Folder & Name, If(Name.EndsWith(".jpg"), ImageFormat.Jpeg, ImageFormat.Png))
                frm.OpenFile(Folder & Name)
                Assert.Equal(New Size(30, 20), Shown(frm).Size)
                ' The details boxes hold the name, extension, width, height and the folder with
                ' its trailing separator.
                Assert.Equal({IO.Path.GetFileNameWithoutExtension(Name), IO.Path.GetExtension(Name), "30", "20", Folder}, {frm.TextBox13.Text, frm.TextBox11.Text, frm.TextBox8.Text, frm.TextBox9.Text, frm.TextBox10.Text})
                Assert.True(frm.Panel3.Visible And frm.MenuItem19.Enabled And frm.ToolBar1.Buttons(2).Enabled)
            Next
            ' Opening a second file replaces the picture instead of adding a child window.
            Assert.Single(frm.MdiChildren)
        End Using
    End Sub

    <Fact> Public Sub NewMakesWhiteUntitledPicture()
        Using frm As frmMain = StartMain()
            frm.MenuItem16.PerformClick()
            Assert.True(frm.Panel12.Visible)
            frm.NumericUpDown6.Value = 300
            frm.NumericUpDown7.Value = 200
            frm.Button6.PerformClick()
            Assert.Equal(New Size(300, 200), Shown(frm).Size)
            AssertColor(Color.White, Shown(frm).GetPixel(150, 100))
            ' A new picture has no folder in Tag, only the name "Untitled".
            Assert.Equal("", frm.Label3.Tag)
            Assert.Equal("Untitled", frm.Label3.Text)
        End Using
    End Sub

    <Fact> Public Sub SaveWritesTheFormatOfItsExtension()
        Dim Folder As String = NewFolder()
        Using frm As frmMain = OpenedMain(Marked(30, 20))
            For Each Format As ImageFormat In {ImageFormat.Jpeg, ImageFormat.Bmp, ImageFormat.Gif, ImageFormat.Png}
                ' ImageFormat.Jpeg names itself "Jpeg", so it is the one format whose extension is
                ' not its lower-cased name.
                Dim Ext As String = If(Format.Equals(ImageFormat.Jpeg), ".jpg", "." & Format.ToString().ToLower())
                frm.SaveAs(Folder & "out" & Ext)
                Assert.Equal({"out" & Ext, "out", Ext, Folder}, {frm.Label3.Text, frm.TextBox13.Text, frm.TextBox11.Text, frm.TextBox10.Text})
                IO.File.Delete(Folder & "out" & Ext)
                frm.Label30.Visible = True
                ' With the file deleted, Save writes it again under the last name and clears
                ' Label30.
                frm.MenuItem19.PerformClick()
                Assert.False(frm.Label30.Visible)
                Using saved As Image = Image.FromFile(Folder & "out" & Ext)
                    ' The written format is checked rather than the file name, so the extension
                    ' alone must choose it.
                    Assert.Equal(Format.Guid, saved.RawFormat.Guid)
                End Using
            Next
        End Using
    End Sub

    <Fact> Public Sub CloseEndsPictureAndDisablesCommands()
        Using frm As frmMain = OpenedMain(Marked(30, 20))
            frm.MenuItem21.PerformClick()
            Assert.Empty(frm.MdiChildren)
            Assert.False(frm.MenuItem19.Enabled Or frm.MenuItem6.Enabled Or frm.LinkLabel2.Enabled)
        End Using
    End Sub

    <Fact> Public Sub ExitClosesTheWindow()
        ' No Using here, since exit already disposes the window.
        Dim frm As frmMain = StartMain()
        frm.MenuItem28.PerformClick()
        Assert.True(frm.IsDisposed)
    End Sub

    <Fact> Public Sub ToolbarButtonsClickTheirMenuItems()
        Using frm As frmMain = OpenedMain(Marked(40, 20))
            ' Raises ToolBar's protected OnButtonClick, as a click on the button at Index does.
            Dim Press = Sub(Bar As ToolBar, Index As Integer) GetType(ToolBar).GetMethod("OnButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Bar, {New ToolBarButtonClickEventArgs(Bar.Buttons(Index))})
            Press(frm.ToolBar1, 11)
            ' Button 11 of ToolBar1 turns the picture a quarter, from 40x20 to 20x40.
            Assert.Equal(New Size(20, 40), Shown(frm).Size)
            Press(frm.ToolBar2, 6)
            Assert.True(frm.Panel9.Visible)
            Press(frm.ToolBar1, 0)
            ' Panel12 is the panel that the new-picture test opens with MenuItem16.
            Assert.True(frm.Panel12.Visible)
        End Using
    End Sub
End Class
