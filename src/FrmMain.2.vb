Option Strict On
Option Explicit On

Imports System
Imports System.Threading
Imports System.Drawing.Imaging
Imports System.Security.Cryptography

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

End Class
