' Declares the main window's controls and the shared state its code works with, plus construction
' and disposal. Each control field is declared WithEvents, so handlers in this class can attach
' with Handles clauses, and each stays Nothing until it is assigned. The constructor runs
' InitializeComponent before anything else touches the controls. Dispose releases the components
' container and then hands off to the base form.
Option Explicit On

Imports System.IO
Imports Microsoft.Win32
Imports System.Threading
Imports System.Security.AccessControl
Imports System.IO.Ports
Imports Microsoft.VisualBasic.Interaction
Imports IWshRuntimeLibrary
Imports System.ComponentModel
Imports System.Xml
Imports System.Deployment.Application
Imports System.Data.OleDb
Imports System.Net.Sockets

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These text boxes hold the TS connection settings: channel, port, server, nick, password,
    ''' login and path. Because they are WithEvents, any Handles clause on them only starts firing
    ''' once the field is assigned.
    ''' </summary>
    Friend WithEvents TSChanBox As System.Windows.Forms.TextBox
    Friend WithEvents TSPortBox As System.Windows.Forms.TextBox
    Friend WithEvents TSServerBox As System.Windows.Forms.TextBox
    Friend WithEvents TSNickBox As System.Windows.Forms.TextBox
    Friend WithEvents TSPassBox As System.Windows.Forms.TextBox
    Friend WithEvents TSLoginBox As System.Windows.Forms.TextBox
    Friend WithEvents TSPathBox As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    ''' <summary>
    ''' The Vent settings mirror the TS group, with its own channel password, server name, channel,
    ''' port, server, password and path fields. VentPathButton is the only button here.
    ''' </summary>
    Friend WithEvents VentChanPassBox As System.Windows.Forms.TextBox
    Friend WithEvents VentServerNameBox As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents VentPathButton As System.Windows.Forms.Button
    Friend WithEvents VentChanBox As System.Windows.Forms.TextBox
    Friend WithEvents VentPortBox As System.Windows.Forms.TextBox
    Friend WithEvents VentServerBox As System.Windows.Forms.TextBox
    Friend WithEvents VentPassBox As System.Windows.Forms.TextBox
    Friend WithEvents VentPathBox As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Favorites is a tab page. Its ListView shows four columns, one for each ColumnHeader field,
    ''' and the Add, Edit and Remove buttons act on that list.
    ''' </summary>
    Friend WithEvents Favorites As System.Windows.Forms.TabPage
    Friend WithEvents ServerInfoGroup As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PasswordBox As System.Windows.Forms.TextBox
    Friend WithEvents PortBox As System.Windows.Forms.TextBox
    Friend WithEvents IPBox As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPlayerList As System.Windows.Forms.Button
    Friend WithEvents FavoritesList As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents RemoveFavButton As System.Windows.Forms.Button
    Friend WithEvents EditFavButton As System.Windows.Forms.Button
    Friend WithEvents AddFavButton As System.Windows.Forms.Button
    Friend WithEvents ServerBrowserButton As System.Windows.Forms.Button
    ''' <summary>
    ''' LaunchOptions gathers the launch settings: executable and beta paths, profile, world and
    ''' start selections, extra parameters, and the CPU, memory and XP checks. Each combo box has a
    ''' matching check box.
    ''' </summary>
    Friend WithEvents LaunchOptions As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents CommsComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents BetaGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents SelBetaPathButton As System.Windows.Forms.Button
    Friend WithEvents BetaPathBox As System.Windows.Forms.TextBox
    Friend WithEvents ExeGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents GamePathBox As System.Windows.Forms.TextBox
    Friend WithEvents SelGamePathButton As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ProfileCombo As System.Windows.Forms.ComboBox
    Friend WithEvents ProfileCheck As System.Windows.Forms.CheckBox
    Friend WithEvents BetaCheck As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents AddParametersBox As System.Windows.Forms.TextBox
    Friend WithEvents ScriptErrorsCheck As System.Windows.Forms.CheckBox
    Friend WithEvents WorldCombo As System.Windows.Forms.ComboBox
    Friend WithEvents FilePatchCheck As System.Windows.Forms.CheckBox
    Friend WithEvents WorldCheck As System.Windows.Forms.CheckBox
    Friend WithEvents PauseCheck As System.Windows.Forms.CheckBox
    Friend WithEvents WindowCheck As System.Windows.Forms.CheckBox
    Friend WithEvents SplashCheck As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GameStartCombo As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents XPCheck As System.Windows.Forms.CheckBox
    Friend WithEvents MemCheck As System.Windows.Forms.CheckBox
    Friend WithEvents CPUCheck As System.Windows.Forms.CheckBox
    Friend WithEvents CPUCombo As System.Windows.Forms.ComboBox
    Friend WithEvents MemCombo As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' AddonOptions holds two list boxes, one of addon directories and one of addon order, with
    ''' buttons that add or remove a directory and move an entry up or down.
    ''' </summary>
    Friend WithEvents AddonOptions As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents RemoveModDirButton As System.Windows.Forms.Button
    Friend WithEvents AddModDirButton As System.Windows.Forms.Button
    Friend WithEvents AddonDirList As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents AddonOrderList As System.Windows.Forms.ListBox
    Friend WithEvents OrderDown As System.Windows.Forms.Button
    Friend WithEvents OrderUp As System.Windows.Forms.Button
    Friend WithEvents AddonsAdv As System.Windows.Forms.TabPage
    Friend WithEvents CommentsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents CommentsBox As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents AddonGroupTree As System.Windows.Forms.TreeView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents AddonsList As System.Windows.Forms.ListBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents UpdateToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents VentTab As System.Windows.Forms.TabPage
    Friend WithEvents TSTab As System.Windows.Forms.TabPage
    Friend WithEvents FrapsTab As System.Windows.Forms.TabPage
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents FrapsPathBox As System.Windows.Forms.TextBox
    Friend WithEvents FrapsSelPath As System.Windows.Forms.Button
    Friend WithEvents FrapsCheck As System.Windows.Forms.CheckBox
    Friend WithEvents CreateShortcutToolStripButton As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' DelayBox is a NumericUpDown, so its Value is a Decimal kept inside the control's Minimum and
    ''' Maximum. Any code that reads it as a whole number must convert it.
    ''' </summary>
    Friend WithEvents DelayBox As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    ''' <summary>
    ''' DisplayTimer is a Windows Forms timer, so its Tick event is raised on the UI thread and
    ''' handlers may touch controls directly.
    ''' </summary>
    Friend WithEvents DisplayTimer As System.Windows.Forms.Timer
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ProfileToolBarButton As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' A FileSystemWatcher raises its events on a thread-pool thread unless SynchronizingObject is
    ''' set. Handlers that update controls from it need that setting or Invoke.
    ''' </summary>
    Friend WithEvents AddonWatcher As System.IO.FileSystemWatcher

    ''' <summary>
    ''' These Public fields can be read and written from outside the form. The strings start as
    ''' Nothing and modcount starts at 0 until code assigns them.
    ''' </summary>
    Public exepath As String
    Public gamepath As String
    Public betapath As String
    Public savepath As String
    Public modstring As String
    Public modcount As Integer
    Public dragstring As String
    ''' <summary>
    ''' currentversion is private to the form and stays Nothing until something assigns it.
    ''' </summary>
    Private currentversion As String
    ''' <summary>
    ''' downloader is declared WithEvents, so Handles clauses for WebFileDownloader events bind only
    ''' after an instance is assigned. Assigning a new instance moves those handlers over to it.
    ''' </summary>
    Private WithEvents downloader As WebFileDownloader
    Private strLstItem As String    'name of Node Selected
    ''' <summary>
    ''' sLstItem is typed String, so any arithmetic or indexing with it needs a conversion first. An
    ''' empty or non-numeric value will fail at that conversion.
    ''' </summary>
    Private sLstItem As String      'Index of node selected
    Private strTrvItem As String
    ''' <summary>
    ''' This initializer runs during construction, before the constructor body calls
    ''' InitializeComponent, so sThree already holds 3 by the time any control exists.
    ''' </summary>
    Private sThree As Integer = 3
    Private listxmlfile As String 'ModList.xml completepath
    ''' <summary>
    ''' fsw is a second watcher, separate from AddonWatcher. Because it is WithEvents, its Handles
    ''' clauses bind only once an instance is assigned, and its events also arrive off the UI
    ''' thread.
    ''' </summary>
    Private WithEvents fsw As FileSystemWatcher 'change when modlist file is found changed/ updated

    ''' <summary>
    ''' InitializeComponent must run first, because the control fields are Nothing until they are
    ''' assigned.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form's Dispose still runs even if disposing the
        ' components container throws.
        Try
            ' When disposing is False the call comes from finalization, so managed objects are
            ' left alone. components can be Nothing if no component was ever added to it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form disposal releases the window handle and the controls the form owns. It
            ' must run on every path, which is why it sits in the Finally block.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
