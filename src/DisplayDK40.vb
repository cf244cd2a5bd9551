''' <summary>
''' Window of one DK-40 device (type code 1): the 33 readings of OKU_DK40, recorded under the DK-40
''' record globals.
''' </summary>
Public Class DisplayDK40
    Inherits DeviceWindow

    Public Sub New()
        Me.New(DateTime.Now.Ticks)
    End Sub

    Public Sub New(ident As Long)
        MyBase.New(ident, DK40UnitName, {"Register 0", "Register 1", "Register 2", "Register 3", "Register 4", "Register 5",
            "Register 6", "Register 7", "Register 8", "Register 9", "Register 10", "Register 11", "Registers 12-13",
            "Registers 14-15", "Registers 16-17", "Registers 18-19", "Registers 20-21", "Registers 22-23",
            "Registers 24-25", "Registers 26-27", "Register 32", "Register 33", "Register 34", "Dec Min",
            "Line Frequency", "Line Ser.", "DC Voltage", "DC Minimum", "DC Maximum", "Arrow Symbol",
            "Silent Compressor Start Count", "Manual Fire Sensor Impulses", "System Status"})
    End Sub

    ''' <summary>
    ''' Shows slots 0 to 32 of OKU_DK40; a record row is stamped with lastRecordTimeDK40.
    ''' </summary>
    Public Sub Deger_Ata_DK40(ByVal addArr As Double(), ByVal recordAllow As Boolean)
        ShowReadings(addArr, recordAllow, lastRecordTimeDK40)
    End Sub

    Protected Overrides Sub RecordStarted()
        recordIntervalDK40 = recordInterval
        ' The first interval counts from this moment.
        lastRecordTimeDK40 = DateTime.Now
        isBeingRecordedDK40 = True
    End Sub
End Class
