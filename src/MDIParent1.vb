' Partial MDI parent form that holds the app's Modbus serial state and its menu relabelling. It
' declares the menu, tree and timer controls, a SerialPort with Modbus transmit and receive
' buffers, and lists and dictionaries grouped as total system config. The constructor builds the
' controls first. ChangeComponentLanguage then swaps menu captions for entries in languageDict,
' and Dispose releases the designer's component container.
Imports ModBusHandleVB
Imports System.IO.Ports
Imports System.Threading


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MDIParent1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so event handlers elsewhere in the class can bind to these controls with
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents RecordDeviceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChangeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CihazEkleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip3 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CihazıKaldırToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CihazınYeriniDeğiştirToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LanguageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CihazıBurayaTaşıToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowAllValuesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A Windows Forms timer, so its Tick events run on the UI thread.
    ''' </summary>
    Friend WithEvents Tmr_RecordFile As System.Windows.Forms.Timer

    Public MBHandFunction As New ModBusHandle
    ''' <summary>
    ''' WithEvents lets handlers attach to SerialPort events such as DataReceived, which SerialPort
    ''' raises on a background thread rather than the UI thread.
    ''' </summary>
    Public WithEvents MBSerPort As New SerialPort
    Public amIclosingMyself As Boolean = False
    Public arrayComPort As New List(Of String)
    Public arrayBaudRate As New List(Of Integer)
    Public arrayScanInterval As New List(Of Integer)
    ''' <summary>
    ''' Each Var field starts from its matching Def constant and can be changed at run time.
    ''' </summary>
    Public MBSlvAddrVar As Byte = MBSlvAddrDef
    Public MBDtAddrVar As UShort = MBDtAddrDef
    ''' <summary>
    ''' Convert.ToByte parses the text as decimal, so this starts at 100.
    ''' </summary>
    Public MBWordOfBlckVar As Byte = Convert.ToByte("100")
    Public MBNumOfBlckVar As Byte = MBNumOfBlckDef
    Public MBPollTimeVar As UInt16 = MBPollTimeDef
    Public MBTimeOutVar As UShort = MBTimeOutDef
    Public DataReceivedSts As Boolean = False

    'This variable tell data reading for which device now
    Public MBDataStatus As Byte = 0

    Public MBRegisterDataVar As UShort = MBRegisterDataDef

    'For error correction parameter
    Public OneByteTime As UInt16 = 0
    ''' <summary>
    ''' Double keeps fractional milliseconds, which the whole-number UInt16 OneByteTime cannot hold.
    ''' </summary>
    Dim byteTimeMs As Double = 0

    Public AllRcvByteTime As UInt32 = 0

    ''' <summary>
    ''' A VB array bound of 256 gives 257 elements, indices 0 to 256.
    ''' </summary>
    Public MBRxBuf(256) As Byte
    Public MBTxBuf(256) As Byte
    Public MBWrBuf(256) As Byte
    ''' <summary>
    ''' Bound 4096 gives 4097 UShort entries.
    ''' </summary>
    Public MBWrRegBuf(4096) As UShort
    Public MBWrRegOffset As UShort = 0

    'MODBUSHANDLE ERROR
    Public MBErrCode(10) As String
    ''' <summary>
    ''' Bound 64 gives 65 entries, indices 0 to 64.
    ''' </summary>
    Public MBBlckReadErr(64) As String

    'Transaction Variable
    Public ConnectStatus As Boolean = False

    'DKM Data
    Public addArr() As Double

    'Current Device Count
    Dim currentDevCnt As Integer = 0

    'Total System Config
    Public totalCom As New List(Of String)
    ''' <summary>
    ''' Each list stores one kind of per-device setting, grouped under the total system config
    ''' above.
    ''' </summary>
    Public totalModBus As New List(Of Byte)
    Public totalIdentlist As New List(Of Long)
    Public totalBaudRate As New List(Of Integer)
    Public totalScanInterval As New List(Of Integer)
    Public totalDeviceType As New List(Of Integer)
    Public totalDeviceName As New List(Of String)
    Public totalControlCounter As New List(Of Integer)
    Public totalControlBoolean As New List(Of Boolean)
    Public toolDeviceList As New List(Of ToolStripMenuItem)
    Public toolRecordDeviceList As New List(Of ToolStripMenuItem)
    Public toolEditDeviceList As New List(Of ToolStripMenuItem)
    ''' <summary>
    ''' Keyed by Long, the same type as the entries of totalIdentlist.
    ''' </summary>
    Public toolDeviceButtonDict As New Dictionary(Of Long, Boolean)
    Public toolButtonDragDict As New Dictionary(Of Long, Boolean)
    Public toolDeviceFirstRead As New List(Of Boolean)
    Public toolDeviceMiniFormDict As New Dictionary(Of Long, Boolean)
    Public toolMiniFormDragDict As New Dictionary(Of Long, Boolean)


    Public typeDeviceList As New List(Of Object)
    ''' <summary>
    ''' Created without initial ownership. Because it is named, other processes that open a mutex
    ''' with the same name share it, and ReleaseMutex must run on the thread that acquired it.
    ''' </summary>
    Public deleteLock As New Mutex(False, "deletelock")
    Public TimeOutFlag As Boolean = False
    Public readHold As Boolean = False
    Dim tempDevType As Integer
    Public m_ChildFormNumber As Integer
    Public addDeviceFormControl As Boolean = False
    Public editDeviceFormControl As Boolean = False
    Public tempSlcDevice As Integer
    Public tempModBus As Integer
    Public tempDeviceName As String
    Public tempScanInterval As Integer
    Public tempPort As Integer
    Public tempBaudRate As Integer
    Public editIndex As Integer
    Private btn As System.Windows.Forms.Button
    Private miniForm As DisplayDKM409ProAT_MiniFrm
    Private ptX As Integer
    Private ptY As Integer
    Private drag As Boolean

    ''' <summary>
    ''' InitializeComponent must run first, because ChangeComponentLanguage and any handler touch
    ''' the controls it creates.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Looks up fixed keys in languageDict and assigns the captions in this order. Items set before
    ''' a failing key keep their new text, and the later ones keep their old text.
    ''' </summary>
    Private Sub ChangeComponentLanguage()
        ' As in Form1, a missing key stops the relabelling at that item.
        Try
            ManageDevicesToolStripMenuItem.Text = languageDict("ManageDevices")
            AddDeviceToolStripMenuItem1.Text = languageDict("AddDevice")
            RemoveDeviceToolStripMenuItem.Text = languageDict("RemoveDevice")
            ConfigToolStripMenuItem.Text = languageDict("Config")
            SaveToolStripMenuItem1.Text = languageDict("SaveConfig")
            LoadToolStripMenuItem1.Text = languageDict("LoadConfig")
            ToolsToolStripMenuItem.Text = languageDict("Tools")
            BackGroundToolStripMenuItem.Text = languageDict("Background")
            ChangeToolStripMenuItem.Text = languageDict("Change")
            ClearToolStripMenuItem.Text = languageDict("Clear")
            RecordDeviceToolStripMenuItem.Text = languageDict("Record")
            WindowsMenu.Text = languageDict("Windows")
            CascadeToolStripMenuItem.Text = languageDict("Cascade")
            TileVerticalToolStripMenuItem.Text = languageDict("TileVertical")
            TileHorizontalToolStripMenuItem.Text = languageDict("TileHorizontal")
            CloseAllToolStripMenuItem.Text = languageDict("CloseAll")
            LanguageToolStripMenuItem.Text = languageDict("Language")
            HelpToolStripMenuItem.Text = languageDict("Help")
        Catch ex As Exception
            ' The error is shown only when ExpMsgEnable is True; otherwise it is swallowed and the
            ' form keeps running.
            If ExpMsgEnable = True Then
                MessageBox.Show("MDIParent1/ChangeComponentLanguage()-->" & vbNewLine & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is disposed even if disposing the components throws.
        Try
            ' When disposing is False (the finalizer path), managed components are left alone and
            ' only the base class is called.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
