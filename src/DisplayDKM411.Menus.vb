' Tool-menu handlers for this device form: one closes the window so FormClosing handles removal,
' the others pass to the record and edit routines, and a helper turns text such as "2 hours" into
' a TimeSpan.
Option Explicit On

Imports ModBusHandleVB
Imports System
Imports System.Windows.Forms
Imports System.drawing

Partial Public Class DisplayDKM411
    Inherits System.Windows.Forms.Form

#Region "Tool menu handlers"

    ' Remove Device entry: Close raises FormClosing, which asks and removes the device.
    Public Sub ToolDeviceClick(ByVal sender As Object, ByVal e As EventArgs)
        ' A window restored hidden has no handle: Close would only dispose it, without FormClosing.
        If Not IsHandleCreated Then CreateHandle()
        Me.Close()
    End Sub

    Public Sub ToolRecordDeviceClick(ByVal sender As Object, ByVal e As EventArgs)
        recordFunction()
    End Sub

    Public Sub ToolEditDeviceClick(ByVal sender As Object, ByVal e As EventArgs)
        editDeviceFunction()
    End Sub

#End Region

#Region "Private-Methods"
    ''' <summary>
    ''' Reads the integer before the first unit word found; text with no known unit keeps the
    ''' ten-minute default, and a non-numeric prefix makes Integer.Parse throw.
    ''' </summary>
    Private Function StringToTimeSpan(ByVal str As String) As TimeSpan
        Dim myTime As New TimeSpan(0, 10, 0)

        ' Units are checked as day, hour, min, then sec, so "5 days" cuts at "day" and gives
        ' 5.00:00:00, while "30 sec" gives 00:00:30.
        If str.Contains("day") Then
            str = str.Substring(0, str.IndexOf("day")).Trim
            myTime = New TimeSpan(Integer.Parse(str), 0, 0, 0)
        ElseIf str.Contains("hour") Then
            str = str.Substring(0, str.IndexOf("hour")).Trim
            myTime = New TimeSpan(Integer.Parse(str), 0, 0)
        ElseIf str.Contains("min") Then
            str = str.Substring(0, str.IndexOf("min")).Trim
            myTime = New TimeSpan(0, Integer.Parse(str), 0)
        ElseIf str.Contains("sec") Then
            str = str.Substring(0, str.IndexOf("sec")).Trim
            myTime = New TimeSpan(0, 0, Integer.Parse(str))
        End If

        Return myTime
    End Function

#End Region

End Class
