Imports System.Threading
Imports System.Data.OleDb
Imports System.Math
Imports Microsoft.Win32
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Drawing.Text
Imports System.Security.Permissions



Partial Public Class frmMain

    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

End Class
