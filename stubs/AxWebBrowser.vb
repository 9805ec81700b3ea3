' Stand-in for Internet Explorer's ActiveX web browser control (AxSHDocVw.AxWebBrowser), which
' cannot be had here. It browses nothing: it shows the address it was last sent to.
Namespace Global.AxSHDocVw
    Public Class AxWebBrowser
        Inherits System.Windows.Forms.Label

        ' The address GoSearch goes to, as the browser's own search page setting would give it.
        Public SearchPage As String = "http://www.search.example/"

        Public Sub New()
            Me.BackColor = System.Drawing.Color.White
            Me.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        End Sub

        Public Sub Navigate2(ByVal URL As Object)
            Me.Text = CStr(URL)
        End Sub

        Public Sub GoSearch()
            Navigate2(SearchPage)
        End Sub
    End Class
End Namespace
