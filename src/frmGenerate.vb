' Defines part of a Windows Forms form: its designer-managed control fields, the state it holds
' across event handlers, its disposal and its constructor. Option Compare Text makes every Like,
' =, <> and Select Case comparison on strings in this file case-insensitive. The constructor runs
' InitializeComponent, which fills the control fields. Dispose releases the designer's component
' container before handing off to the base form. The remaining fields hold worker, logging, path
' and child-form references plus flags and constants for handlers declared elsewhere in the class.
Option Compare Text

#Region "Imports"
Imports System.Runtime.InteropServices
Imports System.ComponentModel

Imports GALMEZA.SerialKeyMaker.Utility.API.classUtilMain
Imports GALMEZA.SerialKeyMaker.Utility.API
Imports GALMEZA.SerialKeyMaker.Utility.API.Extension

#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmGenerate
    Inherits Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally ensures the base Form still releases its window handle and controls even if
        ' disposing the component container throws.
        Try
            ' Components are released only on an explicit Dispose (disposing True), not during
            ' finalization, and only if the designer ever created the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These WithEvents fields stay Nothing until InitializeComponent runs, so any handler or code
    ''' touching them before the constructor finishes would fail.
    ''' </summary>
    Friend WithEvents lblHelp_PrivateKey As System.Windows.Forms.Label
    Friend WithEvents lnkNone As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkAll As System.Windows.Forms.LinkLabel
    Friend WithEvents lblHelp_VaidateKey As System.Windows.Forms.Label
    Friend WithEvents lblHelp_CustomersName As System.Windows.Forms.Label
    Friend WithEvents pnlLockToMachine As System.Windows.Forms.Panel
    Friend WithEvents chkFreeformText As System.Windows.Forms.CheckBox
    Friend WithEvents chkMachineKey As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents pnlSubComponents As System.Windows.Forms.Panel
    Friend WithEvents lblMachineKeyHelp As System.Windows.Forms.Label
    Friend WithEvents lblExpired As System.Windows.Forms.Label
    Friend WithEvents btnRegister As System.Windows.Forms.Button
    Friend WithEvents btnPurchase As System.Windows.Forms.Button
    Friend WithEvents lblHelp_NrDays As System.Windows.Forms.Label
    Friend WithEvents lblHelp_UnlimitedKey As System.Windows.Forms.Label
    Friend WithEvents lblProfFeaturesHelp As System.Windows.Forms.Label
    Friend WithEvents mnuItemShowHelpTips As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tabHidden As System.Windows.Forms.TabControl
    Friend WithEvents tsbtnOrderNow As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tmrDemo As System.Windows.Forms.Timer
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmrShowDemo As System.Windows.Forms.Timer
    Friend WithEvents tmrCheckClipboard As System.Windows.Forms.Timer
    Friend WithEvents btnShowCode As System.Windows.Forms.Button
    Friend WithEvents btnLicenseWrapper As System.Windows.Forms.Button
    Friend WithEvents dtePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents optLimited_DatePicker As System.Windows.Forms.RadioButton
    Friend WithEvents GenerateWebConfigAppSettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

#Region "Top Variables"
    ''' <summary>
    ''' Declared WithEvents so methods with a Handles clause on it are attached automatically, and
    ''' detached and reattached whenever the field is reassigned.
    ''' </summary>
    Dim WithEvents m_objExtensionWorkerObject As ExtensionWorkerObject
    Private m_objLogObject As classLogging
    Private m_objUIWorkerObject As classUIWorkerObject
    Private m_strApplicationDataPath As String = String.Empty
    Private m_strApplicationSNFile As String = String.Empty

    Private Const mc_strLogFileName As String = "PG_SerialKeyMakerLog.log"

    Private m_strLogFileAndPath As String = String.Empty
    Private m_blnVariablesInitialized As Boolean = False
    Private Const mc_MaxNumberofKeys As Integer = 1000

    ''' <summary>
    ''' Also WithEvents, so assigning a new Timer instance moves the Handles-bound Tick handlers to
    ''' the new instance.
    ''' </summary>
    Dim WithEvents m_tmrFormStatusCleaner As Timer
    Private Const mc_intFormStatusCleanUpInterval As Integer = 3

    Private m_strUpdateURL As String = String.Empty
    Private m_strPurchaseURL As String = String.Empty
    Private m_strWebsiteBase As String = String.Empty

    Private m_strVirginMaskers As String = "EmbeddingImageResourceName"
    Private m_strVirginMarker As String = "RawSlitherskinMackerel"

    ''' <summary>
    ''' Holding the child forms WithEvents lets this form react to their events (for example
    ''' closing) through Handles clauses while keeping a reference to reuse.
    ''' </summary>
    Private WithEvents m_frmRegisterForm As frmRegisterKey
    Private WithEvents m_frmNagFrm As frmNag
    Private WithEvents m_frmLicenseWrapper As frmWrapper

    Private Const mc_intTimerInterval As Integer = 10000
    Private Const mc_intShowTimerInterval As Integer = 90

    Private Const mc_strInternalRegistrationKeyName As String = "SerialNumber"

    ''' <summary>
    ''' Both flags start False. Other handlers in the class read them.
    ''' </summary>
    Private m_blnIsLoading As Boolean = False
    Private m_blnOptionsChanging As Boolean = False

#End Region

#Region "Form Events"
    ''' <summary>
    ''' InitializeComponent must come before anything else that touches controls, because it creates
    ''' and lays out every control field above.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
    End Sub

#End Region

End Class
