' Lets the user pick the interface language. On load it translates its own captions through
' languageDict and fills the combo box from dictLngNameFromXML. The OK button asks for a
' confirmation and, only if the user confirms, stores the chosen name in softwareLanguageStr
' before closing.
Imports System.Windows.Forms

Public Class LanguageForm

    Private dictOfLanguage As New Dictionary(Of String, String) _
        From {{"ENGLISH", "ENGLISH"},
              {"RUSSIAN", "Русский".ToUpperInvariant},
              {"CHINESE", "简体中文".ToUpperInvariant},
              {"TURKISH", "TÜRKÇE"}}
    ''' <summary>
    ''' Any exception here, including a missing languageDict key in ChangeComponentName, is caught
    ''' and reported only when ExpMsgEnable is set; otherwise the form opens partly filled.
    ''' </summary>
    Private Sub LanguageForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ChangeComponentName()

            cmbBx_LngSelect.Items.Clear()

            ' Only the values are listed, in the dictionary's enumeration order, so the selected
            ' item is the display name itself.
            For Each key_value As KeyValuePair(Of Integer, String) In dictLngNameFromXML
                cmbBx_LngSelect.Items.Add(key_value.Value)
            Next

        Catch ex As Exception
            If ExpMsgEnable Then
                MessageBox.Show("LanguageForm/LanguageForm_Load()-->" & vbNewLine & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub

    Private Sub ChangeComponentName()
        Me.Text = languageDict("LngSlct")
        Me.lbl_LngSelect.Text = languageDict("Language")
        Me.Button1.Text = languageDict("OK")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' With nothing selected, the error is shown and the form stays open.
        If cmbBx_LngSelect.SelectedIndex < 0 Then
            MessageBox.Show(languageDict("LngFrmMsg1"), "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Else
            Dim ret As DialogResult
            Dim strMsg As String = ""

            strMsg = languageDict("LngFrmMsg2") & vbNewLine
            strMsg += languageDict("LngMsgStr1")
            ret = MessageBox.Show(strMsg, "Rainbow+", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning)

            ' Either answer closes the form, but only OK overwrites softwareLanguageStr; Cancel
            ' keeps the previous language.
            If ret = Windows.Forms.DialogResult.OK Then

                softwareLanguageStr = CType(cmbBx_LngSelect.SelectedItem, String)
                Me.Close()
            Else
                Me.Close()
            End If

        End If
    End Sub

End Class
