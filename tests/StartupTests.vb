Imports System.Reflection

' The program's state lives in modules and default form instances: the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Runs the program's own start-up (MyApplication.OnInitialize) once for all tests.</summary>
Public Module ProgramStart
    ''' <summary>
    ''' Module state, so start-up runs once per test run; the tests don't run in parallel.
    ''' </summary>
    Private started As Boolean

    Public Sub EnsureStarted()
        If started Then Return
        Dim app As New RAINBOW_MultiDev.My.MyApplication()
        ' OnInitialize is non-public, so it is called by reflection with an empty argument list,
        ' and its Boolean result must be True.
        Dim onInit As MethodInfo = GetType(RAINBOW_MultiDev.My.MyApplication).GetMethod("OnInitialize", BindingFlags.Instance Or BindingFlags.NonPublic)
        started = CBool(onInit.Invoke(app, {New System.Collections.ObjectModel.ReadOnlyCollection(Of String)(New List(Of String))}))
        Assert.True(started)
    End Sub
End Module

Public Class StartupTests

    <Fact>
    Public Sub StartUpReadsTheDeviceListAndTheLanguageFile()
        EnsureStarted()
        ' In this order the values match type codes 0 to 5; for example, 4 is 409Pro-AT.
        Assert.Equal({"DKM-409", "DK-40", "DKG-509", "DK-30", "409Pro-AT", "DKM-411"}, DeviceListDict.Values.ToArray())
        Assert.Equal("Read OK!", languageDict("ReadOK!"))
        Assert.Contains("ENGLISH", dictLngNameFromXML.Values)
    End Sub

    <Fact>
    Public Sub LanguageFileHoldsEveryKeyTheProgramLooksUp()
        EnsureStarted()
        ' Four levels up from the test output folder, where the program's sources are expected.
        Dim srcDir As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "src")
        Dim keys As New HashSet(Of String)
        For Each file As String In Directory.GetFiles(srcDir, "*.vb", SearchOption.AllDirectories)
            ' Only literal keys are collected, written as languageDict("key") or
            ' languageDict.Item("key").
            For Each m As System.Text.RegularExpressions.Match In System.Text.RegularExpressions.Regex.Matches(IO.File.ReadAllText(file), "languageDict(?:\.Item)?\(""([^""]+)""\)")
                keys.Add(m.Groups(1).Value)
            Next
        Next
        Assert.NotEmpty(keys)
        Assert.Empty(keys.Where(Function(k) Not languageDict.ContainsKey(k)))
    End Sub

    <Fact>
    Public Sub ComboEntriesAndTypeCodesMapBothWaysForBothBrands()
        Dim norbetec As Integer = SoftOwner.Norbetec, belbenix As Integer = SoftOwner.Belbenix
        ' For Norbetec, every code from 0 to 5 survives the trip from code to combo index and
        ' back.
        For code As Integer = 0 To 5
            Assert.Equal(code, FindValue_SlcDevice(FindSlctCmbBx_SlcDevice(code, norbetec), norbetec))
        Next
        ' Belbenix offers fewer entries: index 0 is code 3 and index 1 is code 1. Code 0 has no
        ' entry and index 4 has no code, both giving -1, as do indexes -1 and 6 for Norbetec.
        Assert.Equal(3, FindValue_SlcDevice(0, belbenix))
        Assert.Equal(1, FindValue_SlcDevice(1, belbenix))
        Assert.Equal(0, FindSlctCmbBx_SlcDevice(3, belbenix))
        Assert.Equal(1, FindSlctCmbBx_SlcDevice(1, belbenix))
        Assert.Equal(-1, FindSlctCmbBx_SlcDevice(0, belbenix))
        Assert.Equal(-1, FindValue_SlcDevice(4, belbenix))
        Assert.Equal(-1, FindValue_SlcDevice(-1, norbetec))
        Assert.Equal(-1, FindValue_SlcDevice(6, norbetec))
    End Sub
End Class
