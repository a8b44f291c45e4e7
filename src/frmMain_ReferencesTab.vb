Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Formatting "

#End Region

#Region " Reference / Sources "

#End Region

#Region " Audio Files "

#End Region

End Class
