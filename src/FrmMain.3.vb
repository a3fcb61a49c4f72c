#Region "Namespaces"

Imports System.Security

#End Region

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region "Variables"

#End Region
End Class
