' Designer-generated partial Windows Forms class that declares the tab pages, layout panels and
' labels of an information area, along with public recording fields and the form's disposal
' override. The labels come in pairs sharing a name stem, one ending in _Cap and one in _Val,
' grouped by the Conn, Dev and Rec/Record parts of their names. Dispose frees the designer's
' component container before the base Form cleanup runs.
Imports RAINBOW_MultiDev.RAINBOW_MBPollings
Imports RAINBOW_MultiDev.RAINBOW_iniDosyaIslemleri
Imports RAINBOW_MultiDev.RAINBOW_Dictionaries
Imports RAINBOW_MultiDev.RAINBOW_SharedClass
Imports RAINBOW_MultiDev.RAINBOW_SharedMethods
Imports RAINBOW_MultiDev.RAINBOW_SharedForms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DisplayDKM409ProAT
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes these controls reachable from anywhere in the same assembly, and WithEvents
    ''' lets methods attach to their events through Handles clauses.
    ''' </summary>
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabControl3 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_Info_Conn_ConnType_Cap As System.Windows.Forms.Label
    Friend WithEvents Lbl_Info_Conn_ComPort_Cap As System.Windows.Forms.Label
    Friend WithEvents Lbl_Info_Conn_BaudRate_Cap As System.Windows.Forms.Label
    Friend WithEvents Lbl_Info_Conn_ScanInt_Cap As System.Windows.Forms.Label
    Friend WithEvents Lbl_Info_Conn_ConnType_Val As System.Windows.Forms.Label
    Friend WithEvents Lbl_Info_Conn_ComPort_Val As System.Windows.Forms.Label
    Friend WithEvents Lbl_Info_Conn_BaudRate_Val As System.Windows.Forms.Label
    Friend WithEvents Lbl_Info_Conn_ScanInt_Val As System.Windows.Forms.Label
    Friend WithEvents Lbl_Info_Conn_ConnInfo_Cap As System.Windows.Forms.Label
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_Info_Dev_DevType_Cap As Label
    Friend WithEvents Lbl_Info_Dev_ModBusAdd_Cap As Label
    Friend WithEvents Lbl_Info_Dev_DevName_Cap As Label
    Friend WithEvents Lbl_Info_Dev_DevType_Val As Label
    Friend WithEvents Lbl_Info_Dev_ModBusAdd_Val As Label
    Friend WithEvents Lbl_Info_Dev_DevName_Val As Label
    Friend WithEvents Lbl_Info_Dev_Cap As Label
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_Info_Record_isRec_Cap As System.Windows.Forms.Label
    Friend WithEvents Lbl_Info_Rec_RecInt_Cap As System.Windows.Forms.Label
    Friend WithEvents Lbl_Info_Rec_RecInt_Val As System.Windows.Forms.Label
    Friend WithEvents Lbl_Info_Record_isRec_Val As System.Windows.Forms.Label
    Friend WithEvents Lbl_Info_Record_Cap As System.Windows.Forms.Label

#Region "Record Variables===================================================================================="

    ''' <summary>
    ''' None of these public fields has an initializer, so recordInterval starts as TimeSpan.Zero,
    ''' the strings as Nothing and the numbers as 0 until some code assigns them.
    ''' </summary>
    Public recordInterval As TimeSpan
    Public recordFileName As String
    Public recordFileNameTemp As String
    Public ident As Long
    Public currRatio As Integer
    Public voltRatio As Integer
    Public actRatio As Double

#End Region

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' AndAlso skips components.Dispose when the container is Nothing, and a False
            ' disposing argument (the finalizer path) leaves the managed container untouched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base Form disposal still runs even if disposing the
            ' container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
