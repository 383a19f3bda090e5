' Defines the application's main Windows Forms window and its entry point, along with its menus,
' grids, buttons, a Crystal report viewer and several OleDb connections, adapters and select
' commands. Main runs a new instance on an STA thread. The constructor builds the controls through
' InitializeComponent, and Dispose releases the component container. The private fields near the
' end keep default server and database names, credential slots, a settings file path, a language
' setting and a show flag for the form's other members.
Imports System.Data.OleDb
Imports CrystalDecisions.Windows.Forms

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form


#Region " Windows (Designer) Generated Code "

    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment for COM-based features such as the
    ''' clipboard, drag-and-drop and ActiveX hosting, so Main must keep this attribute.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        ' Application.Run blocks and pumps messages until this form closes, and then Main returns
        ' and the process ends.
        Application.Run(New MainForm)
    End Sub

    Public Sub New()
        ' The base Form has to be constructed before InitializeComponent creates and attaches
        ' child controls.
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' When disposing is True the call came from Dispose(), and managed components may be released.
    ''' When it is False the call came from the finalizer, and only the base class cleanup runs.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' The components container may never have been created, so it is checked for Nothing
            ' before use.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call always runs, so the window handle is freed whichever path was taken.
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every WithEvents field starts as Nothing, and any handler bound with Handles only fires once
    ''' the field holds an object.
    ''' </summary>
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents FileGroup As System.Windows.Forms.GroupBox
    Friend WithEvents MenuItemGroup As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents CrystalReportViewer1 As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    ''' <summary>
    ''' Each data adapter is paired with a select command. Fill opens a closed connection itself and
    ''' closes it again afterwards.
    ''' </summary>
    Friend WithEvents OleConn As System.Data.OleDb.OleDbConnection
    Friend WithEvents Da1 As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents ReportDs1 As ReportDs
    Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents DataGridTextBoxColumn1 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents MenuGrid As System.Windows.Forms.DataGrid
    Friend WithEvents ParamGrid As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridTableStyle2 As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents DataGridTextBoxColumn2 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn3 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn4 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents Da2 As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents DataGridTextBoxColumn5 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents ShowBtn As System.Windows.Forms.Button
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents Da3 As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand3 As System.Data.OleDb.OleDbCommand
    Friend WithEvents Da4 As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand4 As System.Data.OleDb.OleDbCommand
    Friend WithEvents MCPanel As System.Windows.Forms.Panel
    Friend WithEvents McBtn As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents OleDbSelectCommand5 As System.Data.OleDb.OleDbCommand
    Friend WithEvents Da5 As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents Mcds1 As MCDS
    Friend WithEvents OleDbSelectCommand6 As System.Data.OleDb.OleDbCommand
    Friend WithEvents A16Da As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents SeqDa As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OKBtn As System.Windows.Forms.Button
    Friend WithEvents OleDbSelectCommand8 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbConnection2 As System.Data.OleDb.OleDbConnection
    Friend WithEvents OleDbSelectCommand9 As System.Data.OleDb.OleDbCommand
    Friend WithEvents MCGrid As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridTableStyle3 As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents DataGridTextBoxColumn6 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn7 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents ClearDa As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbConnection3 As System.Data.OleDb.OleDbConnection
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' The login form is held in a WithEvents field, so this form can handle its events once an
    ''' instance is assigned.
    ''' </summary>
    Friend WithEvents frmLogin As Login
    Friend WithEvents FZ_SEQ11Da As OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand10 As OleDbCommand
    Friend WithEvents OleDbConnection4 As OleDbConnection
    Friend WithEvents FZ_SEQ12Da As OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand11 As OleDbCommand
    Friend WithEvents FZ_CSRFZ11Da As OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand12 As OleDbCommand
    Friend WithEvents FZ_CSRFZ12Da As OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand13 As OleDbCommand
    Friend WithEvents Acdate1 As ACDATE
    Friend WithEvents V2Da As OleDbDataAdapter


#End Region


    ''' <summary>
    ''' These server and database names are only initial values, and other members of the form may
    ''' replace them.
    ''' </summary>
    Private DatabaseSource As String = "CSDBSERVER"
    Private Database As String = "AlviRex"
    Private Database2 As String = "CS_ACCOUNT_BRIVAVIO"
    ''' <summary>
    ''' With no initializer, the credentials stay Nothing until something assigns them, so any code
    ''' that builds a connection string must run after that.
    ''' </summary>
    Private DBUser As String
    Private DBPass As String
    ''' <summary>
    ''' The relative path resolves against the process's current working directory, not the
    ''' executable's folder, so starting the program from another directory changes which file is
    ''' used.
    ''' </summary>
    Private INIPATH As String = ".\CFG.INI"
    Private Lang As String = "Thai"
    ''' <summary>
    ''' A Boolean field defaults to False until it is set.
    ''' </summary>
    Private ShowState As Boolean
    ''' <summary>
    ''' These two controls are declared outside the designer region but are still ordinary
    ''' WithEvents fields of the form.
    ''' </summary>
    Friend WithEvents OleDbSelectCommand7 As OleDbCommand
    Friend WithEvents Button5 As Button

End Class
