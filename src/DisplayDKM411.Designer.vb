Imports ModBusHandleVB
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DisplayDKM411
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabControl4 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_RTM_V1RMS_Cap As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_V2RMS_Cap As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_V3RMS_Cap As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_V1RMS_Val As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_V2RMS_Val As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_V3RMS_Val As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_V1RMS_Unt As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_V2RMS_Unt As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_V3RMS_Unt As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_Cap_FazNotrGerilim As System.Windows.Forms.Label
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_RTM_Press1_Cap As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_Temp1_Cap As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_Press2_Cap As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_Temp2_Cap As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_I1_Val As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_I2_Val As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_I3_Val As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_IN_Val As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_I1_Unt As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_I2_Unt As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_I3_Unt As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_IN_Unt As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_Cap_PressTemp1 As System.Windows.Forms.Label
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents TabControl5 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel8 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents TabPage12 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel9 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents TabPage13 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel10 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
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
    Friend WithEvents Lbl_Info_Dev_DevType_Cap As System.Windows.Forms.Label
    Friend WithEvents Lbl_Info_Dev_ModBusAdd_Cap As System.Windows.Forms.Label
    Friend WithEvents Lbl_Info_Dev_DevName_Cap As System.Windows.Forms.Label
    Friend WithEvents Lbl_Info_Dev_DevType_Val As System.Windows.Forms.Label
    Friend WithEvents Lbl_Info_Dev_ModBusAdd_Val As System.Windows.Forms.Label
    Friend WithEvents Lbl_Info_Dev_DevName_Val As System.Windows.Forms.Label
    Friend WithEvents Lbl_Info_Dev_Cap As System.Windows.Forms.Label
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_Info_Record_isRec_Cap As System.Windows.Forms.Label
    Friend WithEvents Lbl_Info_Rec_RecInt_Cap As System.Windows.Forms.Label
    Friend WithEvents Lbl_Info_Rec_RecInt_Val As System.Windows.Forms.Label
    Friend WithEvents Lbl_Info_Record_isRec_Val As System.Windows.Forms.Label
    Friend WithEvents Lbl_Info_Record_Cap As System.Windows.Forms.Label
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage14 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel11 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents TabPage15 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel12 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents TabPage16 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel13 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label

    '================================================================
    ' Record değişkenleri
    '================================================================
    Public recordInterval As TimeSpan
    Public recordFileName As String
    Public recordFileNameTemp As String
    Public isBeingRecorded As Boolean


    '================================================================
    ' Devrelere göre değişkenler
    '================================================================
    Public ident As Int64 'Kaynak (cihaz) ve Hedef (Framework kopyası) aynı projeye bağlılar. O projedeki class, kaynaktaki bir eledmanı veya nesneyi barındıraiblmek için.. Bir nevi başka işlemci ise bu tanımlayıcı.
    Public currRatio As Integer   ' Akım Trafo Oranı
    Public voltRatio As Integer   ' Gerilim Trafo Oranı
    Public actRatio As Double

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
