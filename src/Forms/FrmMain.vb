' Declares the controls and the state of the main tester form, as one part of a designer-generated
' partial class that inherits Form. Controls are Friend WithEvents fields, so handlers can attach
' to them through Handles clauses and other types in the assembly can reach them. Most paths and
' file names are ReadOnly fields typed Object, so they can only be assigned in their declaration
' or in a constructor, and members used on them are resolved at run time. Public auto-properties
' expose connected devices, hidden tab pages, API functions and XML test results to other code.
#Region "Imports"

Imports System.Xml.XPath
Imports Microsoft.Win32
Imports Newtonsoft.Json
Imports CaspitPayment.Classes
Imports CaspitPayment.Classes.Transactions
Imports UtilsLib.Builders
Imports UtilsLib.Classes
Imports UtilsLib.Classes.ConnectionInfoClasses
Imports UtilsLib.Classes.TalsavelClasses
Imports UtilsLib.Classes.SerialPortInfoClasses
Imports UtilsLib.Classes.TimerClasses
Imports UtilsLib.Misc
Imports System.Threading
Imports System.Threading.Thread
Imports SmartRetailTester.Classes


#End Region

Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region "Controls"

    ''' <summary>
    ''' Designer-style container for components that need disposal together with the form; it stays
    ''' Nothing until something assigns it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Because this field is WithEvents, assigning a new menu item detaches handlers bound with
    ''' Handles from the old item and attaches them to the new one.
    ''' </summary>
    Friend WithEvents Delete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Rename As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Run As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnQaEdit As System.Windows.Forms.Button
    Friend WithEvents lblQaError As System.Windows.Forms.Label
    Friend WithEvents lsvTest As System.Windows.Forms.DataGridView
    Friend WithEvents PanelFillGrid1 As System.Windows.Forms.Panel
    Friend WithEvents textBoxPanCardNumber As System.Windows.Forms.TextBox
    Friend WithEvents labelPanCardNumber As System.Windows.Forms.Label
    Friend WithEvents chkAllowCardInsideBefore As System.Windows.Forms.CheckBox
    Friend WithEvents chkAllowCardInsideAfter As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PanelTranParserFill As System.Windows.Forms.Panel
    Friend WithEvents Panel23 As System.Windows.Forms.Panel
    Friend WithEvents Panel24 As System.Windows.Forms.Panel
    Friend WithEvents Panel25 As System.Windows.Forms.Panel
    Friend WithEvents Panel26 As System.Windows.Forms.Panel
    Friend WithEvents PanelTopListBoxBase64 As System.Windows.Forms.Panel
    Friend WithEvents Panel28 As System.Windows.Forms.Panel
    Friend WithEvents Panel34 As System.Windows.Forms.Panel
    Friend WithEvents Panel33 As System.Windows.Forms.Panel
    Friend WithEvents Panel32 As System.Windows.Forms.Panel
    Friend WithEvents Panel31 As System.Windows.Forms.Panel
    Friend WithEvents Panel30 As System.Windows.Forms.Panel
    Friend WithEvents Panel29 As System.Windows.Forms.Panel
    Friend WithEvents Panel35 As System.Windows.Forms.Panel
    Friend WithEvents Panel36 As System.Windows.Forms.Panel
    Friend WithEvents Panel37 As System.Windows.Forms.Panel
    Friend WithEvents Panel39 As System.Windows.Forms.Panel
    Friend WithEvents Panel40 As System.Windows.Forms.Panel
    Friend WithEvents Panel41 As System.Windows.Forms.Panel
    Friend WithEvents Panel42 As System.Windows.Forms.Panel
    Friend WithEvents Panel43 As System.Windows.Forms.Panel
    Friend WithEvents Panel44 As System.Windows.Forms.Panel
    Friend WithEvents Panel45 As System.Windows.Forms.Panel
    Friend WithEvents Panel46 As System.Windows.Forms.Panel
    Friend WithEvents Panel47 As System.Windows.Forms.Panel
    Friend WithEvents Panel48 As System.Windows.Forms.Panel
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Panel49 As System.Windows.Forms.Panel
    Friend WithEvents Panel50 As System.Windows.Forms.Panel
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Panel51 As System.Windows.Forms.Panel
    Friend WithEvents Panel53 As System.Windows.Forms.Panel
    Friend WithEvents Panel54 As System.Windows.Forms.Panel
    Friend WithEvents Panel52 As System.Windows.Forms.Panel
    Friend WithEvents Panel55 As System.Windows.Forms.Panel
    Friend WithEvents Panel56 As System.Windows.Forms.Panel
    Friend WithEvents Panel57 As System.Windows.Forms.Panel
    Friend WithEvents Panel58 As System.Windows.Forms.Panel
    Friend WithEvents Panel59 As System.Windows.Forms.Panel
    Friend WithEvents Panel60 As System.Windows.Forms.Panel
    Friend WithEvents Panel61 As System.Windows.Forms.Panel
    Friend WithEvents Panel62 As System.Windows.Forms.Panel
    Friend WithEvents Panel63 As System.Windows.Forms.Panel
    Friend WithEvents Panel66 As System.Windows.Forms.Panel
    Friend WithEvents Panel67 As System.Windows.Forms.Panel
    Friend WithEvents Panel68 As System.Windows.Forms.Panel
    Friend WithEvents Panel69 As System.Windows.Forms.Panel
    Friend WithEvents Panel70 As System.Windows.Forms.Panel
    Friend WithEvents Panel73 As System.Windows.Forms.Panel
    Friend WithEvents Panel74 As System.Windows.Forms.Panel
    Friend WithEvents Panel75 As System.Windows.Forms.Panel
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents ButtonGo9 As System.Windows.Forms.Button
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents ButtonGo8 As System.Windows.Forms.Button
    Friend WithEvents PanelCaspoMiniLeft3 As System.Windows.Forms.Panel
    Friend WithEvents cboSubCommand As System.Windows.Forms.ComboBox
    Friend WithEvents txtTrack2 As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxGetToken As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripStatusLabelProgress As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents CheckBoxMonitor As System.Windows.Forms.CheckBox
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents ComboBoxContinueJ2 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelContinueJ2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxEnableSerialPorts As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonCardo As System.Windows.Forms.Button
    Friend WithEvents GroupBoxFiles As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxJpeg As System.Windows.Forms.TextBox
    Friend WithEvents LabelJpeg As System.Windows.Forms.Label
    Friend WithEvents LabelSig As System.Windows.Forms.Label
    Friend WithEvents TextBoxSig As System.Windows.Forms.TextBox

#End Region

#Region "Consts"
    ''' <summary>
    ''' Public field that other code can read or replace directly; it stays Nothing until assigned,
    ''' so callers must check it before use.
    ''' </summary>
    Public PublicMessageForm As FrmMessage

#End Region

#Region "Private data members"

    ''' <summary>
    ''' ReadOnly fixes only the reference after construction. Items can still be added to or removed
    ''' from the Collection.
    ''' </summary>
    Private ReadOnly _mColKnownDevices As Collection
    ''' <summary>
    ''' Boolean flag that starts False until some code sets it.
    ''' </summary>
    Private _mBDuringPopulation As Boolean
    Private _mBFinalExit As Boolean
    ''' <summary>
    ''' Serial port objects keyed by Integer; a duplicate key passed to Add throws an
    ''' ArgumentException. ReadOnly stops reassignment of the dictionary but not changes to its
    ''' entries.
    ''' </summary>
    Private ReadOnly _mDictSerialPorts As Dictionary(Of Integer, cSerialPort)

    Private _mFrmXmlViewer As FrmXmlViewer

    ''' <summary>
    ''' Shared, so every FrmMain instance uses this one timer. System.Timers.Timer raises Elapsed on
    ''' a thread-pool thread, so handlers that touch controls must marshal back to the UI thread.
    ''' </summary>
    Private Shared _timer As System.Timers.Timer

    ''' <summary>
    ''' Enum field that defaults to the member whose value is zero until it is assigned.
    ''' </summary>
    Dim _cmbPanEntryModeEntryModeSelectedValue As Classes.CEnums.Enu_PanEntryMode_EntryMode

    ''' <summary>
    ''' Integer field that starts at 0 until it is assigned.
    ''' </summary>
    Dim _simpleAmount As Integer

    ''' <summary>
    ''' Typed Object and not ReadOnly, so it can hold a value of any type and starts as Nothing.
    ''' </summary>
    Dim _onLoad As Object

    ''' <summary>
    ''' ReadOnly Object fields are assignable only here or in a constructor of this class. Any that
    ''' are not assigned stay Nothing for the life of the form.
    ''' </summary>
    Dim ReadOnly _generalPath As Object
    Dim ReadOnly _testerPath As Object

    Dim ReadOnly _lastSignFile As Object

    Dim ReadOnly _pathQaXml As Object

    Dim ReadOnly _pQaFile As Object

    ''' <summary>
    ''' Six request/response file-name fields, grouped in pairs of request and response; each is
    ''' fixed after construction.
    ''' </summary>
    Dim ReadOnly _filenameRequestXml As Object
    Dim ReadOnly _filenameResponseXml As Object
    Dim ReadOnly _filenameRequestQaXml As Object
    Dim ReadOnly _filenameResponseQaXml As Object
    Dim ReadOnly _filenameRequestSimpleXml As Object
    Dim ReadOnly _filenameResponseSimpleXml As Object
    Dim ReadOnly _pinpadConfiguration As Object
    ''' <summary>
    ''' Two mutable counters that default to 0.
    ''' </summary>
    Dim _clicks As Integer
    Dim _rowindex As Integer

    ''' <summary>
    ''' Four integers for a left, top, height and width. All start at 0 until they are assigned.
    ''' </summary>
    Dim _buttonGo1Left As Integer
    Dim _buttonGo1Top As Integer
    Dim _buttonGo1Height As Integer
    Dim _buttonGo1Width As Integer

    ''' <summary>
    ''' Integer that starts at 0 until it is assigned.
    ''' </summary>
    Dim _signatureCaptureFinalNumberOfPoints As Integer

    ''' <summary>
    ''' ReadOnly keeps the same StringBuilder instance, but its text can still be appended to or
    ''' cleared.
    ''' </summary>
    Private ReadOnly _strBuilder As Text.StringBuilder

    ''' <summary>
    ''' Public mutable integers that any code holding the form can change; both start at 0.
    ''' </summary>
    Public StatusRename As Integer
    Public LoopCounter As Integer

#End Region

#Region "Public data members"

#End Region

#Region "Api Functions"

    ''' <summary>
    ''' Auto-property that returns Nothing until set, so callers must assign it before they
    ''' dereference it.
    ''' </summary>
    Public Property ApiFunctions() As Classes.APIFunctions.CApiFunction

    ''' <summary>
    ''' Private input object that stays Nothing until it is assigned.
    ''' </summary>
    Private _functionInput As CFunctionInput

#End Region

#Region "Public properties"

#Region "Connected Devices"

    ''' <summary>
    ''' A collection of connected devices.
    ''' </summary>
    Public Property ConnectedDevices() As Collection


#End Region

#Region "Hidden Pages"
    ''' <summary>
    ''' Contains the hidden pages during tests.
    ''' </summary>
    Public Property HiddenPages() As Dictionary(Of Integer, TabPage)
#End Region

    ''' <summary>
    ''' Public properties used during XML tests.
    ''' </summary>
    Public Property ResultCode As String
    ''' <summary>
    ''' These XML test result properties start as Nothing, not an empty string, so comparisons
    ''' should allow for Nothing.
    ''' </summary>
    Public Property ResultDescription As String
    Public Property Amount As String

    ''' <summary>
    ''' This property indicates if we are using CaspitPerformComand or the High Level Api.
    ''' </summary>
    Public Property UseCaspitPerformCommand() As Boolean

    ''' <summary>
    ''' Private string that starts as Nothing until it is assigned.
    ''' </summary>
    Private _parsing As String
#End Region

#Region "Serial port events"


#End Region

End Class
End Namespace
