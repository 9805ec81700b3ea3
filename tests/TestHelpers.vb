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
End Module
