' Holds shared helpers for a Windows Forms app. They load a background image from below the
' startup folder, with a retry prompt, and write values under the current user's registry hive.
' They also start Internet Explorer at a URL, show child forms docked inside an MDI parent, and
' copy a region out of a bitmap.
Imports Microsoft.Win32
Imports System.Drawing.Drawing2D
Module modFunctions
    Public Sub LoadImageFromFile(ByVal Item As Object, ByVal path As String)
        Dim Msg As MsgBoxResult
' A Retry answer jumps back here to try the load again. Any exception gets the same message.
TryLoad:
        Try
            ' The path is appended with no separator, so it must start with one, e.g.
            ' "\img\a.png".
            Item.BackgroundImage = Image.FromFile(Application.StartupPath + path)
        Catch
            Msg = MsgBox("Could not find image folder.", MsgBoxStyle.RetryCancel Or MsgBoxStyle.Exclamation, "Error during image load")
            If Msg = MsgBoxResult.Retry Then
                GoTo TryLoad
            End If
        End Try
    End Sub

    Public Sub SetRegKey(ByVal Path As String, _
    ByVal Name As String, _
    ByVal Value As Boolean)
        Dim key As RegistryKey
        ' CreateSubKey opens the key if it already exists, so repeated calls update the value in
        ' place.
        key = Registry.CurrentUser.CreateSubKey(Path)
        If Not key Is Nothing Then
            ' SetValue stores a Boolean as the string "True" or "False".
            key.SetValue(Name, Value)
            key.Close()
        End If
    End Sub
    Public Sub OpenIEandNavigate(ByVal URL As String)
        Try
            Process.Start("C:\Program Files\Internet Explorer\IExplore.exe", URL)
        Catch
            MsgBox("Could not open internet explorer. Possible problems: " + Chr(13) + "1. Internet Explorer is not installed" + Chr(13) + "2. Help files do not exist", MsgBoxStyle.Critical, "Alert")
        End Try
    End Sub
    Public Sub SetRegKeyStr(ByVal Path As String, _
    ByVal Name As String, _
    ByVal Value As String)
        Dim key As RegistryKey
        key = Registry.CurrentUser.CreateSubKey(Path)
        If Not key Is Nothing Then
            key.SetValue(Name, Value)
            key.Close()
        End If
    End Sub

    Public Sub SetRegKeyInt(ByVal Path As String, _
    ByVal Name As String, _
    ByVal Value As Integer)
        Dim key As RegistryKey
        key = Registry.CurrentUser.CreateSubKey(Path)
        If Not key Is Nothing Then
            ' An Integer is stored as a DWORD value.
            key.SetValue(Name, Value)
            key.Close()
        End If
    End Sub

    Public Sub ShowDockedForm(ByVal Mother As System.Windows.Forms.Form, ByVal Forma As frmPaint)
        ' MdiParent is set before Show, so the form opens inside the parent.
        Forma.MdiParent = Mother
        Forma.Dock = System.Windows.Forms.DockStyle.Fill
        Forma.AutoScroll = True
        ' ShowDockedFormAn has no Mitera step, so it also serves forms that are not frmPaint.
        Forma.Mitera = Mother
        Forma.Show()
        Forma.Width = Mother.Width
        Forma.Height = Mother.Height
    End Sub
    Public Sub ShowDockedFormAn(ByVal Mother As System.Windows.Forms.Form, ByVal Forma As System.Windows.Forms.Form)
        Forma.MdiParent = Mother
        Forma.Dock = System.Windows.Forms.DockStyle.Fill
        Forma.AutoScroll = True
        Forma.Show()
        Forma.Width = Mother.Width
        Forma.Height = Mother.Height
    End Sub
    Public Function Crop(ByVal Source As Bitmap, ByVal x As Int32, ByVal y As Int32, ByVal width As Int32, ByVal height As Int32) As Bitmap
        Dim bmp As New Bitmap(width, height)
        Dim g As Graphics = Graphics.FromImage(bmp)
        g.CompositingQuality = CompositingQuality.HighQuality
        g.SmoothingMode = SmoothingMode.HighQuality
        g.InterpolationMode = InterpolationMode.HighQualityBicubic
        Dim rect As New Rectangle(0, 0, width, height)
        ' The source and destination rectangles are the same size, so nothing is scaled. For
        ' example, Crop(src, 10, 20, 50, 30) copies source pixels (10,20) through (59,49).
        g.DrawImage(Source, rect, x, y, width, height, GraphicsUnit.Pixel)
        g.Dispose()
        Return bmp
    End Function
End Module
