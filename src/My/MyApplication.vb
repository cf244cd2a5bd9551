' Before any form is created, the application startup loads two pieces of data and aborts startup
' if either load fails. It reads a device list text file, chosen by the owner setting, into
' DeviceListDict with one entry per line. It then scans the LanguageFiles folder, and
' ReturnFilePath records every XML file's DataSet name in dictLngNameFromXML while picking the
' file that matches softwareLanguageStr. setLanguage turns that file into key/value strings for
' languageDict. On shutdown, the current language string is written back to the settings.
Imports System.IO
Imports Microsoft.VisualBasic.ApplicationServices

Namespace My

    ' The following events are available for MyApplication:
    ' Startup: Raised when the application starts, before the startup form is created.
    ' Shutdown: Raised after all application forms are closed.  This event is not raised if the application terminates abnormally.
    ' UnhandledException: Raised if the application encounters an unhandled exception.
    ' StartupNextInstance: Raised when launching a single-instance application and the application is already active. 
    ' NetworkAvailabilityChanged: Raised when the network connection is connected or disconnected.
    Partial Friend Class MyApplication

        ''' <summary>
        ''' Returning False from OnInitialize stops the application before the main form is shown,
        ''' so each failed load below ends the program rather than continuing with empty data.
        ''' </summary>
        Protected Overrides Function OnInitialize(commandLineArgs As System.Collections.ObjectModel.ReadOnlyCollection(Of String)) As Boolean
            Dim tempLine As String = ""
            Dim i As Integer = 0
            Dim deviceListFile = ""
            ' SelectDeviceListFile is evaluated up to three times here. It only returns Nothing
            ' when building the path throws; in VB, comparing a string with = treats Nothing and
            ' "" as equal.
            If SelectDeviceListFile() = Nothing Or SelectDeviceListFile() = "" Then
                Return False
            Else
                deviceListFile = SelectDeviceListFile()
            End If
            ' If the owner setting matches neither case, the path is the DeviceList folder itself,
            ' so File.Exists is False and this error branch runs.
            If System.IO.File.Exists(deviceListFile) = True Then
                Dim objReader As New System.IO.StreamReader(deviceListFile)
                ' Peek returns -1 at end of stream, so every line, including blank ones, is
                ' stored. Keys are consecutive from 0; for example, a three-line file yields keys
                ' 0, 1 and 2.
                Do While objReader.Peek() <> -1
                    tempLine = objReader.ReadLine()
                    DeviceListDict.Add(i, tempLine)
                    i = i + 1
                Loop
                objReader.Close()
            Else
                MessageBox.Show("File Does Not Exist!" & vbNewLine & "The Program will be Shutdown!", "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            ' Application Resource yüklemesi
            languageDict = returnLangDict(softwareLanguageStr)
            If languageDict Is Nothing Then
                Return False
            End If

            Return MyBase.OnInitialize(commandLineArgs)
        End Function
        ''' <summary>
        ''' Builds &lt;assembly folder&gt;\DeviceList\&lt;owner&gt;.txt from My.Settings.SoftOwner.
        ''' Any exception while building the path makes the result Nothing.
        ''' </summary>
        Private Function SelectDeviceListFile() As String
            Dim selectedDeviceListFile = ""
            Try
                Dim myAssemblyPath = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
                selectedDeviceListFile = myAssemblyPath & "\DeviceList"

                Select Case My.Settings.SoftOwner
                    Case SoftOwner.Norbetec
                        selectedDeviceListFile = selectedDeviceListFile & "\Norbetec.txt"
                    Case SoftOwner.Belbenix
                        selectedDeviceListFile = selectedDeviceListFile & "\Belbenix.txt"
                End Select

            Catch ex As Exception
                selectedDeviceListFile = Nothing
            End Try

            Return selectedDeviceListFile
        End Function
        Private Function returnLangDict(ByVal softLangStr As String) As Dictionary(Of String, String)
            Return setLanguage(softLangStr)
        End Function

        ''' <summary>
        ''' Returns Nothing on every failure, after showing a message box, which OnInitialize treats
        ''' as fatal.
        ''' </summary>
        Private Function setLanguage(ByVal _softLangStr As String) As Dictionary(Of String, String)
            Dim dsLng As New DataSet
            Dim xmlLangDataTable As DataTable
            Dim outputDict As New Dictionary(Of String, String)
            Dim filePath = ""
            Dim xmlAllFilesPath = ""
            Dim xmlFilesDirect As IO.DirectoryInfo
            Dim allFiles() As IO.FileInfo
            Dim assemblyPath = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)

            xmlAllFilesPath = assemblyPath & "\LanguageFiles"
            xmlFilesDirect = New IO.DirectoryInfo(xmlAllFilesPath)
            Try
                ' GetFiles throws when the LanguageFiles folder does not exist. That case is
                ' reported as a missing folder.
                allFiles = xmlFilesDirect.GetFiles("*.xml")
            Catch ex As Exception
                Dim showMessage = ""
                showMessage = "There is not found 'LanguageFiles' folder on " & assemblyPath & vbNewLine
                showMessage = showMessage & vbNewLine & "You must re-install the program!"
                MessageBox.Show(ex.Message & vbNewLine & showMessage, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return Nothing
            End Try

            If allFiles.Length < 1 Then
                Dim showMessage = ""
                showMessage = "There is not any language files on " & xmlAllFilesPath & vbNewLine
                showMessage = showMessage & vbNewLine & "You must re-install the program!"
                MessageBox.Show(showMessage, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return Nothing
            End If

            filePath = ReturnFilePath(allFiles, _softLangStr) ' returns string.

            ' When no file's DataSet name matches the requested language, loading falls back to
            ' ENGLISH.xml in the same folder after warning the user.
            If filePath = "" Then
                MessageBox.Show(_softLangStr & " Language File Not Found", "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
                filePath = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location) & "\LanguageFiles\ENGLISH.xml"
            End If
            Try
                dsLng.ReadXml(filePath)
                ' If the file has no StringLanguage table, this is Nothing and the loop throws,
                ' which is caught below and yields Nothing.
                xmlLangDataTable = dsLng.Tables("StringLanguage")
                For Each dtrw As DataRow In xmlLangDataTable.Rows
                    ' Column 0 is the key and column 1 the text. On duplicate keys, the first row
                    ' wins and later rows are skipped.
                    If Not outputDict.ContainsKey(CStr(dtrw.Item(0))) Then
                        outputDict.Add(CStr(dtrw.Item(0)), CStr(dtrw.Item(1)))
                    End If
                Next

            Catch ex As Exception
                MessageBox.Show(ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return Nothing
            End Try
            Return outputDict
        End Function

        ''' <summary>
        ''' Matches on the DataSet name, which ReadXml takes from the XML root element, not on the
        ''' file name. If several files match, the last one wins. For example, for files A.xml
        ''' ("ENGLISH") and B.xml ("TURKISH") with lngSoft "TURKISH", the result is B's path and
        ''' dictLngNameFromXML becomes {0: ENGLISH, 1: TURKISH}.
        ''' </summary>
        Private Function ReturnFilePath(ByVal xmlFileInfoList() As System.IO.FileInfo, ByVal lngSoft As String) As String
            Dim resultFilePath As String = ""
            Dim xmlDataSet As New DataSet()
            Dim IndexCounter As Integer = 0
            Try

                For Each fi As System.IO.FileInfo In xmlFileInfoList
                    Dim dsNameXml As String = ""
                    ' Reset clears the previous file's tables and name so each file is read into
                    ' an empty DataSet.
                    xmlDataSet.Reset()
                    xmlDataSet.ReadXml(fi.FullName)
                    dsNameXml = xmlDataSet.DataSetName
                    If dsNameXml = lngSoft Then
                        resultFilePath = fi.FullName
                    End If
                    ' Buradaki dictionary -> global.vb de tanımlandı ve farklı yerlerden kullanılacak
                    ' formların yüklenmesi esnasında kullanılmasının nedeni, menüde dillerin listelenmesi...
                    dictLngNameFromXML.Add(IndexCounter, dsNameXml)
                    IndexCounter = IndexCounter + 1
                Next

            Catch ex As Exception
                ' An exception ends the loop early. The path found so far, possibly "", is still
                ' returned, and the error is shown only when ExpMsgEnable is True.
                If ExpMsgEnable = True Then
                    MessageBox.Show("ApplicationEvents/ReturnFilePath() -->" & vbNewLine & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End Try

            Return resultFilePath
        End Function

        ''' <summary>
        ''' Stores the language currently in use so that the next start's OnInitialize loads the
        ''' same language file.
        ''' </summary>
        Private Sub MyApplication_Shutdown(sender As Object, e As EventArgs) Handles Me.Shutdown
            My.Settings.SoftwareLanguageStr = softwareLanguageStr
        End Sub
    End Class

End Namespace
