Imports System.IO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DisplayDK30
    Inherits System.Windows.Forms.Form

#Region "Declarations"

    'Form Level on/off switch for if record is on

    'Form Level string for record file name
    Public recordFileName As String

    'Form Level string for temp record file name
    '(Withouth Date, for files names)
    Public recordFileNameTemp As String

    'Form Level timespan for record interval
    Public recordInterval As TimeSpan

    'Form Level Identification
    Public ident As Long

    'Dictionary lists for alarmmessages

#End Region

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form is always disposed, even if disposing the component
        ' container throws.
        Try
            ' When disposing is False the call comes from the finalizer, so other managed objects
            ' must not be touched. The container is also Nothing when no designer component needed
            ' it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This must run last and exactly once so the form's own window handle and controls are
            ' released after the components.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Lbl_RTM_Temp2_Unt As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_Cap_PressTemp1 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel8 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_RTM_Engine_EngSpeed_Cap As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_Engine_OilPress_Cap As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_Engine_FuelLvl_Cap As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_Engine_BattVolt_Cap As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_Engine_ChrgVolt_Cap As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_Cap_Engine As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_Engine_EngSpeed_Val As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_Engine_OilPress_Val As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_Engine_FuelLvl_Val As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_Engine_BattVolt_Val As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_Engine_ChrgVolt_Val As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_Engine_EngSpeed_Unt As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_Engine_OilPress_Unt As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_Engine_FuelLvl_Unt As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_Engine_BattVolt_Unt As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_Engine_ChrgVolt_Unt As System.Windows.Forms.Label
    ''' <summary>
    ''' This value label pairs with Lbl_Info_Record_isRec_Cap, even though it is declared apart from
    ''' the other record labels.
    ''' </summary>
    Friend WithEvents Lbl_Info_Record_isRec_Val As System.Windows.Forms.Label

End Class
