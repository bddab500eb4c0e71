Imports System.ComponentModel
Imports System.Web

Imports DevComponents.DotNetBar

Namespace EMP
Partial Public Class frmMain
    Inherits Office2007RibbonForm

#Region " Windows Form Designer generated code "
#End Region

End Class
End Namespace
