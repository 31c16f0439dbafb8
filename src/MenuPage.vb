' Declares the designer-generated side of a Windows Forms window: its tab pages, links, text
' boxes, dialogs, timer and views, plus the form's own working fields. The single constructor
' calls InitializeComponent, so each control field stays Nothing until that call assigns it. Each
' Handles clause attaches at the moment its field is assigned. Fields with New initializers,
' including the OleDb objects and the two helper objects, are built before the constructor body
' runs, so they already exist when InitializeComponent starts.
Option Strict On
Option Explicit On
Imports System.Data.OleDb
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MenuPage
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared Friend WithEvents, so other code in the project can reach it and
    ''' Handles clauses can subscribe to it. Assigning a new instance to one of these fields moves
    ''' those subscriptions to the new object and drops them from the old one.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents LinkAnnx7b As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkAnnx7a As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkAnnx6 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkAnnx5 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkAnnx4 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkAnnx2 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkAnnx1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkAnnx3 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkAnnexure7b As System.Windows.Forms.LinkLabel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lnkAnnexure1 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkAnnexure2 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkAnnexure4 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkAnnexure5 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkAnnexure6 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkAnnexure7a As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lblPwd As System.Windows.Forms.Label
    Friend WithEvents txtPwd As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents txtXml As System.Windows.Forms.TextBox
    ''' <summary>
    ''' OpenFolder and FolderBrowserDialog1 are separate FolderBrowserDialog instances, so each
    ''' keeps its own SelectedPath between showings.
    ''' </summary>
    Friend WithEvents OpenFolder As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnUpload As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents txtURcpt As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtUPwd As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblRcpt As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents txtXMLFold As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents lblIsValid As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can touch these controls
    ''' directly but freezes the form while it runs. It raises nothing until Enabled is set to True
    ''' or Start is called.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    ''' <summary>
    ''' Despite their prefix, lblerr and lblRcptMsg are TextBox controls rather than Labels, so code
    ''' using them must go through TextBox members.
    ''' </summary>
    Friend WithEvents lblerr As System.Windows.Forms.TextBox
    Friend WithEvents lblRcptMsg As System.Windows.Forms.TextBox
    Friend WithEvents txtmsg1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents txtFCRC_ExpectedNoRec As System.Windows.Forms.TextBox
    Friend WithEvents lnkFCRC_PrintRC As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkFCUP_PrintReport As System.Windows.Forms.LinkLabel
    Friend WithEvents lblFCRC_receiptNo As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents FCRC_RBDigitisedYes As System.Windows.Forms.RadioButton
    Friend WithEvents FCRC_RBDigitisedNo As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox_FCRCDigitised As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents PB12 As System.Windows.Forms.PictureBox
    Friend WithEvents LinkAnnx8 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkAnnexure8 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents LinkMainForm As System.Windows.Forms.LinkLabel
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Linkmain As System.Windows.Forms.LinkLabel
    Friend WithEvents PB21 As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDCPwd As System.Windows.Forms.TextBox
    Friend WithEvents lblDCPwd As System.Windows.Forms.Label
    Friend WithEvents txt_tindr As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents btn_registerdc As System.Windows.Forms.Button
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents CMBNew_DigiSign As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CmbPendingDigiSign As System.Windows.Forms.ComboBox
    Friend WithEvents Linkbranchdetail As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkBranchDetail As System.Windows.Forms.LinkLabel
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents PB13 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' DBConnection has no initializer, so it is Nothing until something assigns it.
    ''' </summary>
    Dim DBConnection As String
    Dim SQL As String
    ''' <summary>
    ''' Conn starts with an empty connection string, and Open throws InvalidOperationException until
    ''' ConnectionString is set. Conn, Comm, da and dt are single instances for the whole form, so
    ''' every query that uses them shares their state, and overlapping uses would interfere.
    ''' </summary>
    Dim Conn As New OleDbConnection
    Dim Comm As New OleDbCommand
    Dim da As New OleDbDataAdapter
    ''' <summary>
    ''' DataAdapter.Fill adds rows to an existing table instead of replacing them. Reusing dt for a
    ''' second query therefore keeps the first query's rows unless dt is cleared first.
    ''' </summary>
    Dim dt As New DataTable
    Dim SqlDataFunctions As New DataFunctions
    ''' <summary>
    ''' Both helper objects are constructed once per MenuPage while the form itself is being
    ''' constructed, so an exception in either constructor stops the form from being created.
    ''' </summary>
    Dim FileUploadRef As New FileUpload.UploadXMLFile_Form52
    ''' <summary>
    ''' str starts as String.Empty rather than Nothing, so length checks and concatenation on it
    ''' work before its first assignment.
    ''' </summary>
    Dim str As String = String.Empty


    ''' <summary>
    ''' widthX takes the default Single value 0 and heightY is set to 0 explicitly, so both start at
    ''' zero. g and fo start as Nothing and must be assigned before any member is called on them.
    ''' </summary>
    Dim widthX As Single
    Dim heightY As Single = 0
    Dim g As Graphics

    Dim xmlst As String
    Dim fo As Font
    Dim strScroll As String
    Dim strwidth As SizeF
    ''' <summary>
    ''' douX starts at the default Double value 0.
    ''' </summary>
    Dim douX As Double


    ''' <summary>
    ''' IsValid starts False and stays False until code in this class sets it.
    ''' </summary>
    Dim IsValid As Boolean = False

    ''' <summary>
    ''' Both views are declared WithEvents, so handlers in this class can subscribe to their events
    ''' once the fields hold instances.
    ''' </summary>
    Friend WithEvents ConnectQualityView1 As ConnectQualityView
    Friend WithEvents ConnectStateView1 As ConnectStateView

    ''' <summary>
    ''' InitializeComponent must run before any control is touched, so anything added to this
    ''' constructor belongs after that call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
