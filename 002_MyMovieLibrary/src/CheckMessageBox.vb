''' <summary>
''' Shows a modal yes/no dialog with a checkbox and can remember the answer in the settings database
''' under a caller-supplied key. ShowMessageBox first reads that key: a stored "yes" or "no" is
''' returned at once without showing the form, while "0", the default when nothing is stored, fills
''' in the form and shows it. The OK and Cancel buttons set DialogResult, and FormClosing then saves
''' that answer under the key if the box was ticked. With an empty key the dialog is always shown
''' and nothing is saved.
''' </summary>
Public Class CheckMessageBox
    Public CheckBoxResult As String

    Public Function ShowMessageBox(ByVal Title As String, ByVal Text As String, ByVal CheckBoxText As String, ByVal IconPic As Drawing.Bitmap, ByVal ReportCheckBoxResultTo As String) As DialogResult

        ' Clears any tick left from an earlier showing of this form, so an old tick cannot save
        ' the new answer.
        CheckBox.Checked = False

        If ReportCheckBoxResultTo <> "" Then
            Select Case CStr(Main.ReadFromSettingsDatabase(ReportCheckBoxResultTo, "0"))
                Case "yes"
                    Return Windows.Forms.DialogResult.Yes
                Case "no"
                    Return Windows.Forms.DialogResult.No
                Case "0"
                    Me.Text = Title
                    Label.Text = Text
                    CheckBox.Text = CheckBoxText
                    PictureBox.Image = IconPic
                    ' FormClosing uses this key to save the answer.
                    CheckBoxResult = ReportCheckBoxResultTo
                    Me.ShowDialog()
                    Return DialogResult
            End Select
        Else
            Me.Text = Title
            Label.Text = Text
            CheckBox.Text = CheckBoxText
            PictureBox.Image = IconPic
            CheckBoxResult = ReportCheckBoxResultTo
            Me.ShowDialog()
            Return DialogResult
        End If


    End Function

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        DialogResult = Windows.Forms.DialogResult.Yes
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = Windows.Forms.DialogResult.No
    End Sub

    Private Sub CheckMessageBox_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing the form other than with OK leaves DialogResult not Yes, so a ticked box saves
        ' "no".
        If CheckBoxResult <> "" AndAlso CheckBox.Checked Then
            If DialogResult = Windows.Forms.DialogResult.Yes Then
                Main.WriteToSettingsDatabase(CheckBoxResult, "yes")
            Else
                Main.WriteToSettingsDatabase(CheckBoxResult, "no")
            End If
        End If
    End Sub
End Class
