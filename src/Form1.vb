' Declares the fields of a Windows Forms window: labels, a tree view, list boxes, progress bars, a
' context menu, a tray notify icon, a file dialog, a timer and search controls, plus plain state
' fields. The constructor calls InitializeComponent, and Dispose releases the component container.
' Field initializers run before the constructor body, so their values exist before any control
' does.
Imports Microsoft.VisualBasic
Imports System
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.DirectoryServices
Imports System.Threading

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents fields are Nothing until assigned; any Handles clauses bound to them attach their
    ''' handlers only when a control is stored in the field.
    ''' </summary>
    Friend WithEvents labGen As System.Windows.Forms.Label
    Friend WithEvents labAlbum As System.Windows.Forms.Label
    Friend WithEvents labArt As System.Windows.Forms.Label
    Friend WithEvents labSong As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents menu1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CloseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ShowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StopFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DisplayWMPBoxToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MuteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExpandAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColapseAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearPlaylistToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents panelLoad As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents DisplaySongsAsNodesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmrRand As System.Windows.Forms.Timer
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ProgressBar2 As System.Windows.Forms.ProgressBar
    Friend WithEvents PanSearch As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents lstSearch As System.Windows.Forms.ListBox
    Friend WithEvents TxtSearch As System.Windows.Forms.TextBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents SearchFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label8 As System.Windows.Forms.Label

    Dim thread As Thread
    Dim fldr As String
    Dim pos As String
    Dim dirs As String
    Dim DefFont As String
    Dim thesize As Integer = 0
    Dim savesettings As Boolean = True
    ''' <summary>
    ''' Public and False by default, so other code can read or set this flag from outside the form.
    ''' </summary>
    Public loaded As Boolean = False
    ''' <summary>
    ''' Created with each form instance; nothing here adds it to the form's Controls, so it is not
    ''' shown unless other code adds it.
    ''' </summary>
    Public list2 As New ListBox
    Dim trigger As String = "."
    Dim SkinLoad As Integer = 1
    Dim tmp As String
    Dim duration As String
    Public fontr As String
    ''' <summary>
    ''' Evaluated during construction, before InitializeComponent runs, and joins SkinAbout's Text
    ''' and its Label1's Text with a pipe, e.g. "A" and "B" give "A|B".
    ''' </summary>
    Dim SkinDef As String = SkinAbout.Text & "|" & SkinAbout.Label1.Text
    ''' <summary>
    ''' Stays Nothing until assigned, so code that reads it must check first.
    ''' </summary>
    Public ChatSends() As Array
    ''' <summary>
    ''' A Visual Basic Collection, whose items are indexed from 1, not 0.
    ''' </summary>
    Dim history As New Microsoft.VisualBasic.Collection

    ''' <summary>
    ''' InitializeComponent must run first, since the WithEvents controls are Nothing until it
    ''' assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only when disposing is True, that is, on an explicit Dispose rather than from the
        ' finalizer, are the managed components released.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Called in both cases, so the base Form always releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
