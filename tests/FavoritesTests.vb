Imports Microsoft.Win32

''' <summary>
''' The favorites folder and the save-prompt choice outlive the window, so tests that change them
''' put the old folder back.
''' </summary>
Public Class FavoritesTests
    ''' <summary>
    ''' The options are stored here under the current user; the save-prompt test reads this key
    ''' directly.
    ''' </summary>
    Const OptionsKey As String = "SOFTWARE\\Valbefen\\FirePaint1.0\\Options"

    ' Chooses a favorites folder and the save prompt in Options, as a user does.
    Sub SetOptions(ByVal frm As frmMain, ByVal Folder As String, ByVal NoSaveAlert As Boolean)
        frm.MenuItem101.PerformClick()
        frm.TextBox12.Text = Folder
        frm.CheckBox5.Checked = NoSaveAlert
        frm.Button11.PerformClick()
    End Sub

    <Fact> Public Sub FavoritesListFollowsTheFolder()
        Dim Folder As String = NewFolder()
        Marked(10, 10).Save(Folder & "b.png")
        Dim Original As String
        Using frm As frmMain = OpenedMain(Marked(40, 20))
            ' Kept so the folder can be set back at the end, since the next window reads the same
            ' stored value.
            Original = frm.FavoriteImagesLocation
            ' The folder is given without its trailing separator; the stored location gets one
            ' added.
            SetOptions(frm, Folder.TrimEnd(IO.Path.DirectorySeparatorChar), False)
            Assert.Equal(Folder, frm.FavoriteImagesLocation)
            Assert.Equal({"b.png"}, frm.TreeView1.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
            frm.MenuItem81.PerformClick()
            ' Adding the open picture copies pic.png into the folder, where it is listed after
            ' b.png.
            Assert.Equal({"b.png", "pic.png"}, frm.TreeView1.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
            ' One entry selected, a right-click on another: the menu acts on the one under the mouse.
            frm.TreeView1.SelectedNode = frm.TreeView1.Nodes(1)
            Dim At As Rectangle = frm.TreeView1.Nodes(0).Bounds
            ' Raises the TreeView's protected OnMouseDown by reflection, as a right-click two
            ' pixels inside the first node.
            GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm.TreeView1, {New MouseEventArgs(MouseButtons.Right, 1, At.X + 2, At.Y + 2, 0)})
            frm.MenuItem66.PerformClick()
            ' Label3 holds the folder in Tag and the file name in Text.
            Assert.Equal(Folder & "b.png", frm.Label3.Tag & frm.Label3.Text)
            Assert.Equal(New Size(10, 10), Shown(frm).Size)
            ' Adding a favorite to the favorites copies nothing onto itself.
            frm.MenuItem81.PerformClick()
            ' The file is read through its bytes so the image keeps no hold on it.
            Assert.Equal(New Size(10, 10), Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Folder & "b.png"))).Size)
        End Using
        Using frm As frmMain = StartMain()
            ' A new window reads the stored folder, which now holds two pictures.
            Assert.Equal(Folder, frm.FavoriteImagesLocation)
            Assert.Equal(2, frm.TreeView1.Nodes.Count)
            SetOptions(frm, Original, False)
        End Using
    End Sub

    <Fact> Public Sub AddImageCopiesIntoFavoritesAndSaysWhenTheNameIsTaken()
        Dim Source As String = NewFolder() & "sky.png"
        Marked(12, 8).Save(Source)
        Dim Folder As String = NewFolder()
        Dim Boxes As New List(Of String)
        ' Takes each dialog's default as the user's answer: the chosen file, then the name box's
        ' suggestion, then OK on any message.
        Dim Answer As Timer = DialogTimer(Sub(Dialog)
                                              Boxes.Add(Dialog.Text)
                                              Dialog.AcceptButton.PerformClick()
                                          End Sub)
        Using frm As frmMain = StartMain()
            Dim Original As String = frm.FavoriteImagesLocation
            SetOptions(frm, Folder, False)
            Answer.Start()
            ' The second pass picks the same file, whose name is by then taken in the folder.
            For Each Time As Integer In {1, 2}
                frm.OpenFileDialog1.FileName = Source
                ClickLink(frm.LinkLabel1)
            Next
            Answer.Stop()
            Assert.Equal({"sky.png"}, frm.TreeView1.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
            SetOptions(frm, Original, False)
        End Using
        Assert.Equal("Error", Boxes.Last())
        ' The single copy matches the source byte for byte, so the second attempt left it
        ' untouched.
        Assert.Equal(IO.File.ReadAllBytes(Source), IO.File.ReadAllBytes(Folder & "sky.png"))
    End Sub

    <Fact> Public Sub OpenFavoriteStartsInTheFavoritesFolder()
        Using frm As frmMain = StartMain()
            frm.dlgOpen.FileName = NewFolder() & "last.png"
            Dim StartName As String = Nothing
            ' Closes the file dialog once it is up, noting the name it started with.
            Dim Closer As Timer = DialogTimer(Sub(Dialog)
                                                  ' Read while the dialog is up, so it records the
                                                  ' name the command set before showing it.
                                                  StartName = frm.dlgOpen.FileName
                                                  Dialog.Close()
                                              End Sub)
            Closer.Start()
            frm.MenuItem31.PerformClick()
            Closer.Stop()
            ' The command clears the earlier file name and starts the dialog in the favorites
            ' folder.
            Assert.Equal({"", frm.FavoriteImagesLocation}, {StartName, frm.dlgOpen.InitialDirectory})
        End Using
    End Sub

    <Fact> Public Sub SavePromptOptionHoldsAfterRestart()
        ' Each value is set in one window and then checked both in the registry and in the next
        ' window, so neither can pass as a leftover default.
        For Each NoSaveAlert As Boolean In {True, False}
            Using frm As frmMain = StartMain()
                SetOptions(frm, frm.FavoriteImagesLocation, NoSaveAlert)
            End Using
            Assert.Equal(NoSaveAlert, CBool(Registry.CurrentUser.OpenSubKey(OptionsKey).GetValue("NoSaveAlert")))
            Using frm As frmMain = StartMain()
                Assert.Equal(NoSaveAlert, frm.CheckBox5.Checked)
            End Using
        Next
    End Sub

    <Fact> Public Sub TogglesHideAndShowBarsAndPane()
        Using frm As frmMain = StartMain()
            For Each Pair In {Tuple.Create(Of MenuItem, Control)(frm.MenuItem64, frm.ToolBar1), Tuple.Create(Of MenuItem, Control)(frm.MenuItem65, frm.ToolBar2), Tuple.Create(Of MenuItem, Control)(frm.MenuItem75, frm.Panel1)}
                ' Every item starts checked with its control shown, so the first click hides the
                ' control and the second shows it again.
                For Each Shows As Boolean In {False, True}
                    Pair.Item1.PerformClick()
                    Assert.Equal({Shows, Shows}, {Pair.Item1.Checked, Pair.Item2.Visible})
                Next
            Next
        End Using
    End Sub

    <Fact> Public Sub SearchTheWebThenCloseTheBrowser()
        Using frm As frmMain = StartMain()
            frm.MenuItem76.PerformClick()
            Assert.True(frm.AxWebBrowser1.Visible)
            ' The browser control shows in its Text the address it was sent to, here its search
            ' page.
            Assert.Equal(frm.AxWebBrowser1.SearchPage, frm.AxWebBrowser1.Text)
            frm.MenuItem72.PerformClick()
            Assert.False(frm.AxWebBrowser1.Visible)
        End Using
    End Sub

    <Fact> Public Sub HelpTopicsStartsTheBrowserOnTheHelpPage()
        Dim Log As String = NewFolder() & "iexplore.log"
        ' Child processes inherit this variable, and the test expects the started browser to write
        ' the page it was given into this file.
        Environment.SetEnvironmentVariable("IEXPLORE_LOG", Log)
        Using frm As frmMain = StartMain()
            frm.MenuItem58.PerformClick()
        End Using
        Dim Waited As Integer = 0
        ' Waits at most 100 × 100 ms = 10 s for the file to appear.
        While Not IO.File.Exists(Log) And Waited < 100
            Threading.Thread.Sleep(100)
            Waited += 1
        End While
        Dim Page As String = IO.File.ReadAllText(Log).Trim()
        Assert.Equal(IO.Path.Combine(Application.StartupPath, "Help", "index.htm"), Page)
        ' The help page must also exist beside frmMain's assembly.
        Assert.True(IO.File.Exists(IO.Path.Combine(IO.Path.GetDirectoryName(New Uri(GetType(frmMain).Assembly.CodeBase).LocalPath), "Help", "index.htm")))
    End Sub
End Class
