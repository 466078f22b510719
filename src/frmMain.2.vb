Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#Region " Auto Generated Windows Form Designer Stuff "

#End Region

#End Region
End Class
