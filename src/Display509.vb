''' <summary>
''' Window of one DKG-509 device (type code 2): the 23 readings of Oku_DKG509, recorded under the
''' DKG-509 record globals.
''' </summary>
Public Class Display509
    Inherits DeviceWindow

    Public Sub New()
        Me.New(DateTime.Now.Ticks)
    End Sub

    Public Sub New(ident As Long)
        MyBase.New(ident, "DKG-509", {"Register 0", "Register 1", "Register 2", "Register 3", "Register 4", "Register 5",
            "Register 6", "Register 7", "Register 8", "Register 12", "Register 13", "Register 14", "Register 15",
            "Register 16", "Register 17", "Register 18", "Register 19", "Dec Max", "Line Frequency", "Phase Min Raw",
            "Phase Min", "Dec Short", "Register 61 (low byte)"})
    End Sub

    ''' <summary>
    ''' Shows slots 0 to 22 of Oku_DKG509; a record row is stamped with lastRecordTimeDKG509.
    ''' </summary>
    Public Sub Deger_Ata_509(ByVal addArr As Double(), ByVal recordAllow As Boolean)
        ShowReadings(addArr, recordAllow, lastRecordTimeDKG509)
    End Sub

    Protected Overrides Sub RecordStarted()
        recordIntervalDKG509 = recordInterval
        ' The first interval counts from this moment.
        lastRecordTimeDKG509 = DateTime.Now
        isBeingRecordedDKG509 = True
    End Sub
End Class
