' Declares the main window's controls, the path and count fields shared across the form, a Win32
' message import, and construction and disposal. The constructor must build the controls before
' any WithEvents field is used, and Dispose releases the component container before the base form
' cleans up.
Imports System.ComponentModel
Imports System.Threading.Thread
Imports Microsoft.VisualBasic.FileIO
Imports System.Security.Permissions
Imports System.Runtime.InteropServices
Imports System.Net.Sockets

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Main_Form
    Inherits System.Windows.Forms.Form
    'Component/Control Declarations
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets handlers declared with Handles bind to these controls, and each field stays
    ''' Nothing until InitializeComponent assigns it.
    ''' </summary>
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents DonateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResetWindowPositionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsToolStripSplitButton As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents AllowDuplicatesInTreeviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckForUpdatesOnStartupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CheckForUpdatesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ExtAppAdd_btn As System.Windows.Forms.ToolStripButton
    Friend WithEvents ExtAppEdit_btn As System.Windows.Forms.ToolStripButton
    Friend WithEvents ExtAppDelete_btn As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExtAppImagelist As System.Windows.Forms.ImageList
    Friend WithEvents ToolStripSplitButton1 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ExtAppEnable_btn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExtAppSingle_btn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExtAppMulti_btn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExtAppDisable_btn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExtApps_lv As System.Windows.Forms.ListView
    Friend WithEvents AppDesc As System.Windows.Forms.ColumnHeader
    Friend WithEvents AppPath As System.Windows.Forms.ColumnHeader
    Friend WithEvents AppParams As System.Windows.Forms.ColumnHeader

    'Public/Private variables used throughout the form
    Public a2exepath As String = String.Empty
    ''' <summary>
    ''' These path fields, like a2exepath above, start as String.Empty rather than Nothing, so
    ''' comparisons and concatenation work before any path is set.
    ''' </summary>
    Public a2dirpath As String = String.Empty
    Public a2betapath As String = String.Empty
    Public oaexepath As String = String.Empty
    Public oadirpath As String = String.Empty
    Public oabetapath As String = String.Empty
    ''' <summary>
    ''' Unlike the path fields, savepath and modstring start as Nothing and modcount as 0 until
    ''' assigned.
    ''' </summary>
    Public savepath As String
    Public modstring As String
    Public modcount As Integer
    Private currentversion As String

    'Declare Private variables
    Private mintScrollDirection As Integer
    ''' <summary>
    ''' Form-level state kept between calls: an integer scroll direction, a hovered item with its
    ''' saved index (0 by default), and the list view currently in use.
    ''' </summary>
    Private mobjHoverItem As ListViewItem
    Private mintSavedHoverIndex As Integer
    Private Current_ListView As ListView
    ''' <summary>
    ''' Binds the ANSI entry point SendMessageA from user32, passing the window handle and message
    ''' as 32-bit integers and lParam by reference.
    ''' </summary>
    Private Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Int32, ByVal wMsg As Int32, ByVal wParam As Int32, ByRef lParam As Object) As Int32

    ''' <summary>
    ''' InitializeComponent creates and lays out every declared control, so code touching them must
    ''' run after it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally ensures the base Form dispose runs even if disposing the container throws.
        Try
            ' components may be Nothing, and managed objects are only released when disposing is
            ' True, not on the finalizer path.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
