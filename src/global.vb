Imports System.IO

''' <summary>
''' Values shared by the main window, the device windows and the start-up code.
''' </summary>
Public Module ModuleGlobals

    Public languageDict As Dictionary(Of String, String)
    ''' <summary>The language read at start-up; LanguageForm changes it for the next start.</summary>
    Public softwareLanguageStr As String = My.Settings.SoftwareLanguageStr
    ''' <summary>DataSetName of every language file, by the order the files were read.</summary>
    Public dictLngNameFromXML As New Dictionary(Of Integer, String)

    Public lastTimeRainbowDirectory As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "RAINBOW+")
    Public lastTimeRainbowFilePath As String = Path.Combine(lastTimeRainbowDirectory, "lastRainbow+.cfg")
    Public backGrndPicPath As String = Path.Combine(lastTimeRainbowDirectory, "background.png")

    ''' <summary>Poll interval to go back to after a record tick sped the poll timer up.</summary>
    Public tmrPollLastInterval As Integer = MBPollTimeDef

    Public isBeingRecordedDKG409 As Boolean
    Public lastRecordTimeDKG409 As DateTime
    Public recordIntervalDKG409 As TimeSpan
    Public isBeingRecordedDK40 As Boolean
    Public lastRecordTimeDK40 As DateTime
    Public recordIntervalDK40 As TimeSpan
    Public isBeingRecordedDKG509 As Boolean
    Public lastRecordTimeDKG509 As DateTime
    Public recordIntervalDKG509 As TimeSpan
    Public isBeingRecordedDK30 As Boolean
    Public lastRecordTimeDK30 As DateTime
    Public recordIntervalDK30 As TimeSpan
    Public isBeingRecordedDKM409ProAT As Boolean
    Public lastRecordTimeDKM409ProAT As DateTime
    Public recordIntervalDKM409ProAT As TimeSpan
    Public isBeingRecordedDKM411 As Boolean
    Public lastRecordTimeDKM411 As DateTime
    Public recordIntervalDKM411 As TimeSpan

    ' Device-type code of each entry of Form1.ComboBox_SlcDevice, in the order of the brand's
    ' DeviceList file: 0 DKM-409, 1 DK-40, 2 DKG-509, 3 DK-30, 4 409Pro-AT, 5 DKM-411.
    Private ReadOnly norbetecTypeCodes() As Integer = {0, 1, 2, 3, 4, 5}
    Private ReadOnly belbenixTypeCodes() As Integer = {3, 1}

    Public ReadOnly Property DK40UnitName As String
        Get
            Return If(My.Settings.SoftOwner = SoftOwner.Belbenix, "EC-40", "DK-40")
        End Get
    End Property

    Public ReadOnly Property DK30UnitName As String
        Get
            Return If(My.Settings.SoftOwner = SoftOwner.Belbenix, "EC-30", "DK-30")
        End Get
    End Property

    Private Function TypeCodes(ByVal softOwnerValue As Integer) As Integer()
        Return If(softOwnerValue = SoftOwner.Belbenix, belbenixTypeCodes, norbetecTypeCodes)
    End Function

    ''' <summary>Device-type code of a device combo entry, or -1.</summary>
    Public Function FindValue_SlcDevice(ByVal comboIndex As Integer, ByVal softOwnerValue As Integer) As Integer
        Dim codes() As Integer = TypeCodes(softOwnerValue)
        If comboIndex < 0 OrElse comboIndex >= codes.Length Then Return -1
        Return codes(comboIndex)
    End Function

    ''' <summary>Device combo entry of a device-type code, or -1.</summary>
    Public Function FindSlctCmbBx_SlcDevice(ByVal typeCode As Integer, ByVal softOwnerValue As Integer) As Integer
        Return Array.IndexOf(TypeCodes(softOwnerValue), typeCode)
    End Function

    Public Sub CheckAndCreateFolder(ByVal folderPath As String)
        If Not Directory.Exists(folderPath) Then
            Directory.CreateDirectory(folderPath)
        End If
    End Sub
End Module
