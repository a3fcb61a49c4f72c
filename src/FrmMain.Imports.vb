Option Strict On
Option Explicit On

Imports System
Imports System.Threading
Imports System.Drawing.Imaging
Imports System.Security.Cryptography

#Region "Namespaces"

Imports System.Security

#End Region

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region "Variables"

#End Region
End Class
