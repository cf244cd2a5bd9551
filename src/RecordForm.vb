''' <summary>
''' Collects a record interval, a folder and a base file name, then builds two output paths from
''' them. The constructor stores an index, and Load uses it to prefill the file name from
''' MDIParent1.totalDeviceName. Button1 checks that both text fields are filled, stores the chosen
''' interval and builds matching .csv and .bak paths. It then returns OK so the caller can read the
''' three public fields.
''' </summary>
Public Class RecordForm

    Dim index As Integer
    Public recordInterval As String
    Public recordFileName As String
    Public recordFileNameTemp As String
    ''' <summary>
    ''' Read once when the form is created, so every path this instance builds carries the same
    ''' year.
    ''' </summary>
    Dim year As Integer = DateTime.Now.Year

    Sub New(ByVal idx As Integer)
        InitializeComponent()
        index = idx
    End Sub

    Private Sub BrowseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BrowseButton.Click
        Dim fBrowser As New FolderBrowserDialog()
        fBrowser.ShowNewFolderButton = True

        If fBrowser.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtFolderPath.Text = fBrowser.SelectedPath
        End If
        fBrowser.Dispose()
    End Sub

    Private Sub RecordForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Defaults to the fourth entry of the interval list.
        cmbRecordInterval.SelectedIndex = 3
        txtRecFileName.Text = MDIParent1.totalDeviceName.Item(index)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' VB treats Nothing as an empty string in this comparison, so an empty box also fails
        ' here.
        If txtRecFileName.Text = Nothing Then
            MessageBox.Show("Please Enter the File Name!", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub    'avoid empty file name
        End If

        If txtFolderPath.Text = Nothing Then
            MessageBox.Show("Please Select the Folder!", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub    'avoid empty folder path
        End If

        recordInterval = cmbRecordInterval.SelectedItem()
        ' Folder D:\Logs with name Pump gives D:\Logs\Pump_ followed by the year, plus .csv here
        ' and .bak below.
        recordFileName = txtFolderPath.Text & "\" & txtRecFileName.Text & "_" & year

        recordFileNameTemp = txtFolderPath.Text & "\" & txtRecFileName.Text & "_" & year

        If recordFileName.EndsWith(".csv") = False Then
            recordFileName = recordFileName & ".csv"
        End If

        If recordFileNameTemp.EndsWith(".bak") = False Then
            recordFileNameTemp = recordFileNameTemp & ".bak"
        End If

        ' On a form shown modally, this closes the form and makes ShowDialog return OK.
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
