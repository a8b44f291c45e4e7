Option Explicit On
Imports System.Threading.Thread

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


#Region "Load - Taskbar views"

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Exposes this form's public members to page script in both browser controls, so script
        ' can call methods like BrowserScript_FireDownload.
        webbrowser.ObjectForScripting = Me
        webbrowsernews.ObjectForScripting = Me

        ' The bitmap takes the form's size at load time, and StatBackDrawingArea draws onto it.
        bmpDrawingArea = New Bitmap(Me.Width, Me.Height)
        StatBackDrawingArea = Graphics.FromImage(bmpDrawingArea)

    End Sub


#End Region


#Region "Downloads"

    Public Sub BrowserScript_FireDownload(ByVal intType As Integer, ByVal strURL As String, ByVal strFileTitle As String)

        ' Adds the download before switching to the downloads view.
        Downloads_AddDownload(strURL, strFileTitle, intType)
        Manager_GotoDownloads()

    End Sub


#End Region


End Class
