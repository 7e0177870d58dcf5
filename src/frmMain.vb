' Partial Windows Forms class that declares the main window's controls and working state, binds a
' Win32 file-attribute call, and frees designer-owned components on disposal. The constructor runs
' InitializeComponent first, and every WithEvents control field has its Handles-bound event
' handlers attached once it is assigned.
Imports Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System.IO


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing if no designer component needing disposal was added. Managed
        ' components are released only when disposing is True, meaning Dispose was called
        ' explicitly rather than from the finalizer.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This runs on both paths, so the base Form always releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtmatdichte As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtmatname As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbMatreset As System.Windows.Forms.Button
    Friend WithEvents cmbMatsave As System.Windows.Forms.Button
    Friend WithEvents cmbMatdel As System.Windows.Forms.Button
    Friend WithEvents cmbMatneu As System.Windows.Forms.Button
    Friend WithEvents lstmat As System.Windows.Forms.ListBox
    Friend WithEvents tabstart As System.Windows.Forms.TabPage
    Friend WithEvents lblFileopen As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbAlibredirSearch As System.Windows.Forms.Button
    Friend WithEvents txtfilepath As System.Windows.Forms.TextBox
    Friend WithEvents Tabmain As System.Windows.Forms.TabControl
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

    Public newpos As Integer
    Private path As String
    Private filecontent As String
    Private comment As String
    ''' <summary>
    ''' Declared without bounds, so it is Nothing until an array is assigned.
    ''' </summary>
    Private orig() As String
    ''' <summary>
    ''' Created together with the form, so these untyped lists start empty rather than Nothing.
    ''' </summary>
    Private content As New ArrayList
    Private content2 As New ArrayList
    Private section As String
    ''' <summary>
    ''' The Alias picks the ANSI entry point, and Declare marshals String as ANSI to match. The
    ''' Win32 function returns zero on failure.
    ''' </summary>
    Public Declare Function SetFileAttributes Lib "kernel32" _
        Alias "SetFileAttributesA" _
         (ByVal lpFileName As String, _
          ByVal dwFileAttributes As Integer) _
          As Integer
    Private changed As Boolean
    Private oldindex As Integer
    Private linarr As New ArrayList

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
