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
    Const OptionsKey As String = "SOFTWARE\\Valbefen\\FirePaint1.0\\Options"

    Private Sub StartUp()
        ReadOptions()
        For Each Family As FontFamily In FontFamily.Families
            Me.ComboBox1.Items.Add(Family.Name)
        Next
        Me.ComboBox1.Text = Me.Font.Name
    End Sub

    ' Reads the options that Button11 saves; the key is created here, so frmPaint_Closing finds it.
    Private Sub ReadOptions()
        Dim regapp As RegistryKey = Registry.CurrentUser.CreateSubKey(OptionsKey)
        FavoriteImagesLocation = regapp.GetValue("FavoriteImagesLocation", IO.Path.Combine(Application.StartupPath, "Favorites"))
        If Not FavoriteImagesLocation.EndsWith(IO.Path.DirectorySeparatorChar) Then FavoriteImagesLocation &= IO.Path.DirectorySeparatorChar
        IO.Directory.CreateDirectory(FavoriteImagesLocation)
        Me.CheckBox5.Checked = CBool(regapp.GetValue("NoSaveAlert", False))
        regapp.Close()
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
            s = InputBox("Type a name for the selected image." & vbCr & vbCr & "NOTE: If an image with the same filename already exists copy will fail.", "Type Filename", IO.Path.GetFileNameWithoutExtension(Me.OpenFileDialog1.FileName))
            ' InputBox returns an empty string on Cancel as well as on an empty entry, and both
            ' skip the copy.
            If s <> "" Then
                ' File.Copy without an overwrite flag throws IOException when the target already
                ' exists, and nothing here catches it. FavoriteImagesLocation is joined by plain
                ' concatenation, so it must end with a path separator. The source extension is
                ' kept, e.g. "sky" plus ".png" gives "sky.png".
                IO.File.Copy(Me.OpenFileDialog1.FileName, FavoriteImagesLocation & s & IO.Path.GetExtension(Me.OpenFileDialog1.FileName))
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

        If Me.AxWebBrowser1.Visible = True Then
            Me.AxWebBrowser1.GoSearch()
        End If
    End Sub

    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint

    End Sub

End Class
