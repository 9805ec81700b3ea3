''' <summary>
''' Checks the window as started, with no picture open, then the About box and the browser pages
''' reached from menus and links.
''' </summary>
Public Class StartTests
    <Fact> Public Sub StartsWithMenusToolbarsAndTaskPane()
        Using frm As frmMain = StartMain()
            Assert.Same(frm.MainMenu, frm.Menu)
            Assert.Equal("&File", frm.MainMenu.MenuItems(0).Text)
            Assert.Equal(16, frm.ToolBar1.Buttons.Count)
            Assert.Equal(8, frm.ToolBar2.Buttons.Count)
            Assert.True(frm.Panel1.Visible And frm.GroupBox4.Visible)
            ' With no picture open, MenuItem19 and toolbar button 2 are off.
            Assert.False(frm.MenuItem19.Enabled Or frm.ToolBar1.Buttons(2).Enabled)
            Assert.True(IO.Directory.Exists(frm.FavoriteImagesLocation))
            Assert.True(frm.ComboBox1.Items.Count > 0)
        End Using
    End Sub

    <Fact> Public Sub AboutOpensOneBoxPerClick()
        Using frm As frmMain = StartMain()
            frm.MenuItem61.PerformClick()
            frm.MenuItem61.PerformClick()
            Dim boxes = Application.OpenForms.OfType(Of frmAbout)().ToList()
            Assert.Equal(2, boxes.Count)
            Assert.Same(frm, boxes(0).Mitera)
            ' Button1 closes only its own box; the other box is closed by hand so it does not
            ' outlive the test.
            boxes(0).Button1.PerformClick()
            Assert.Single(Application.OpenForms.OfType(Of frmAbout)())
            boxes(1).Close()
        End Using
    End Sub

    <Fact> Public Sub ProductsAndSearchShowTheBrowser()
        Using frm As frmMain = StartMain()
            frm.MenuItem59.PerformClick()
            Assert.True(frm.AxWebBrowser1.Visible)
            Assert.Equal("http://www.paint-vendor.example/Products.htm", frm.AxWebBrowser1.Text)
            ClickLink(frm.LinkLabel10)
            Assert.Equal(frm.AxWebBrowser1.SearchPage, frm.AxWebBrowser1.Text)
            ' LinkLabel10 leads to the search page, and LinkLabel9 goes back to the products page
            ' that MenuItem59 showed.
            ClickLink(frm.LinkLabel9)
            Assert.Equal("http://www.paint-vendor.example/Products.htm", frm.AxWebBrowser1.Text)
        End Using
    End Sub
End Class
