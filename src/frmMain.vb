' Declares the form's controls and working state, builds the form and releases its component
' container on disposal. The constructor turns on visual styles and handles waiting messages
' before InitializeComponent creates and wires the controls, so every WithEvents field below is
' Nothing until that call returns. Dispose frees the designer's container only on an explicit
' dispose, then always passes on to the base Form. Option Compare Text makes string =, <>, < and
' Like comparisons in this file ignore case.
Option Compare Text
Option Explicit On
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.io
Imports System.IO.File
Imports System.IO.Directory
Imports System.Threading
Imports Microsoft.Win32
Imports System.ComponentModel
Imports System.IO.Compression
Imports System.Security.Cryptography
Imports System.Runtime.Serialization.Formatters.Binary

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Field initializers such as bHasChanged = False run right after MyBase.New(), so they are
    ''' already set when InitializeComponent builds the controls.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        ' Visual styles only take effect for controls created after this call, so it has to come
        ' before InitializeComponent.
        System.Windows.Forms.Application.EnableVisualStyles()
        ' Handles any window messages already waiting in the queue; none of this form's controls
        ' exist yet, so none of them can receive these messages.
        System.Windows.Forms.Application.DoEvents()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False the call comes from finalization, where other managed objects
        ' may already be finalized, so they are left alone.
        If disposing Then
            ' The container can be Nothing if it was never created, and the guard keeps Dispose
            ' from throwing in that case.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs whether or not disposing is True, so the base Form always releases its own window
        ' handle and resources.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a different control to one moves its
    ''' Handles-clause event bindings to the new object.
    ''' </summary>
    Friend WithEvents bCreate As System.Windows.Forms.Button
    Friend WithEvents bExit As System.Windows.Forms.Button
    Friend WithEvents bNew As System.Windows.Forms.Button
    Friend WithEvents ttHelp As System.Windows.Forms.ToolTip
    Friend WithEvents chkClearPasswords As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtInclude As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtNumbersToNotUse As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtLettersToNotUse As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtGroup As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents rbMixture As System.Windows.Forms.RadioButton
    Friend WithEvents rbLowercase As System.Windows.Forms.RadioButton
    Friend WithEvents chkPickRandomWords As System.Windows.Forms.CheckBox
    Friend WithEvents mnuEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInsert As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmrChecker As System.Windows.Forms.Timer
    Friend WithEvents cmMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuCut2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCopy2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPaste2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInsert2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSelectAll2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRecentFilenames As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents hpMessages As System.Windows.Forms.HelpProvider
    ''' <summary>
    ''' These three arrays start as Nothing, so code must assign or ReDim them before reading any
    ''' element or their bounds.
    ''' </summary>
    Private strCHAR() As String
    Private strNUM() As String
    Private strINCLUDE() As String
    ''' <summary>
    ''' Starts as Nothing, not an empty string; under Option Compare Text both compare equal to ""
    ''' with =, but calling a method on it throws.
    ''' </summary>
    Public strOpenFilename As String
    ''' <summary>
    ''' The explicit initializer matches the Boolean default; it is set before InitializeComponent
    ''' runs.
    ''' </summary>
    Public bHasChanged As Boolean = False
    ''' <summary>
    ''' Starts at zero until other code assigns it.
    ''' </summary>
    Public intSelected As Integer = 0
    Friend WithEvents tbSettings As System.Windows.Forms.TabPage
    Friend WithEvents txtLength As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtNumber4 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents chkCIncludeNumbers As System.Windows.Forms.CheckBox
    Friend WithEvents chkCIncludeLetters As System.Windows.Forms.CheckBox
    Friend WithEvents bInsert As System.Windows.Forms.Button
    Friend WithEvents chkCheckPasswords As System.Windows.Forms.CheckBox
    Friend WithEvents bPasswords As System.Windows.Forms.Button
    Friend WithEvents chkShowPasswords As System.Windows.Forms.CheckBox
    Friend WithEvents pbProgress As System.Windows.Forms.ProgressBar
    ''' <summary>
    ''' Like strOpenFilename, this starts as Nothing until a message string is assigned.
    ''' </summary>
    Public strPreviousMessage As String
    Public bMenuMessageShown As Boolean
    ''' <summary>
    ''' These three limits stay at zero until they are assigned, so any loop or array sized by them
    ''' before then covers nothing.
    ''' </summary>
    Public intMaxLetters As Integer
    Public intMaxNumbers As Integer
    Public intMaxPasswords As Integer
    Friend WithEvents chkNoExtraChars As System.Windows.Forms.CheckBox
    Friend WithEvents rbChrsMixture As System.Windows.Forms.RadioButton
    Friend WithEvents rbChrsLowercase As System.Windows.Forms.RadioButton
    Friend WithEvents rbChrsUppercase As System.Windows.Forms.RadioButton
    Friend WithEvents mnuWindow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAlwaysOnTop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBuildFromRandom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBuildFromSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBuildFromString As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBuildFromWords As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuForums As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCentreWindow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUndo As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The numbered MenuItem fields are only separators, so they raise no click actions of their
    ''' own.
    ''' </summary>
    Friend WithEvents MenuItem16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mmMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents MenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents sbStatusBar As System.Windows.Forms.StatusStrip
    ''' <summary>
    ''' The status strip's labels are separate fields, so each one's text can be set on its own.
    ''' </summary>
    Friend WithEvents sblStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sblPasswords As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents slblMenuText As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' Like tmrChecker, this timer raises Tick only after it is enabled and only on the UI thread,
    ''' so its handlers may touch controls directly.
    ''' </summary>
    Friend WithEvents tmrMenuText As System.Windows.Forms.Timer
    Friend WithEvents mnuReportBug As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLineReportBug As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuUndo2 As System.Windows.Forms.ToolStripMenuItem
#End Region

End Class
