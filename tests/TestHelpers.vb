<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module TestHelpers
    ' A shown main window, as the program starts it.
    Function StartMain() As frmMain
        Dim frm As New frmMain
        frm.Show()
        Return frm
    End Function

    ' Raises a link's LinkClicked as a click of the mouse does.
    Sub ClickLink(ByVal Link As LinkLabel)
        Link.GetType().GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Link, New Object() {New LinkLabelLinkClickedEventArgs(Link.Links(0))})
    End Sub

    ' A timer that, once started, hands each open modal dialog to Answer, as a user answers it.
    Function DialogTimer(ByVal Answer As Action(Of Form)) As Timer
        Dim Ticker As New Timer With {.Interval = 200}
        AddHandler Ticker.Tick, Sub()
                                    For Each Dialog As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                                        Answer(Dialog)
                                    Next
                                End Sub
        Return Ticker
    End Function
End Module

Module PictureHelpers
    ' A white picture with a red top-left pixel.
    Function Marked(ByVal Width As Integer, ByVal Height As Integer) As Bitmap
        Dim bmp As New Bitmap(Width, Height)
        Graphics.FromImage(bmp).Clear(Color.White)
        bmp.SetPixel(0, 0, Color.Red)
        Return bmp
    End Function

    Function Filled(ByVal Colour As Color) As Bitmap
        Dim bmp As New Bitmap(4, 4)
        Graphics.FromImage(bmp).Clear(Colour)
        Return bmp
    End Function

    ' A new folder for a test's files, ending in a separator.
    Function NewFolder() As String
        Dim Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName()) & IO.Path.DirectorySeparatorChar
        IO.Directory.CreateDirectory(Folder)
        Return Folder
    End Function

    ' The main window with Picture open from a PNG file, as File > Open opens it.
    Function OpenedMain(ByVal Picture As Bitmap) As frmMain
        Dim FileName As String = NewFolder() & "pic.png"
        Picture.Save(FileName)
        Dim frm As frmMain = StartMain()
        frm.OpenFile(FileName)
        Return frm
    End Function

    Function Shown(ByVal frm As frmMain) As Bitmap
        Return frm.ActivePicture().picMain.Image
    End Function

    Sub AssertColor(ByVal Expected As Color, ByVal Actual As Color, Optional ByVal Tolerance As Integer = 0)
        Assert.True(Math.Abs(CInt(Expected.R) - Actual.R) <= Tolerance And Math.Abs(CInt(Expected.G) - Actual.G) <= Tolerance And Math.Abs(CInt(Expected.B) - Actual.B) <= Tolerance, "expected " & Expected.ToString() & ", got " & Actual.ToString())
    End Sub
End Module
