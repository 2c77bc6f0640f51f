Imports System.ComponentModel
Imports System.Math
Imports Microsoft.Win32

Namespace Puzzle
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

End Class

End Namespace
