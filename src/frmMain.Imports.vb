#Region " Imports "
Imports System
Imports System.Drawing
Imports System.Drawing.Image
Imports System.Drawing.Bitmap
Imports System.Drawing.Drawing2D
Imports System.Drawing.Graphics
Imports System.Drawing.SystemIcons
Imports System.Drawing.Imaging
Imports System.Drawing.Point
Imports System.Drawing.Color
Imports System.Security.Cryptography
Imports System.Windows.Forms
Imports System.Windows.Forms.Cursors
Imports System.Threading.Thread
Imports Microsoft.VisualBasic
Imports System.Web.HttpUtility
Imports System.Net.WebRequest
Imports System.Net.HttpWebRequest
#End Region
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

End Class
