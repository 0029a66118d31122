''' <summary>
''' Shows the settings that the program reads and saves them on OK. Cancel, or closing the window,
''' leaves every setting and the FilenameConversion table as they were.
''' </summary>
Public Class SettingsForm

    Private Sub SettingsForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Main.SkinBackColor
        dgFilenameConversion.StateCommon.Background.Color1 = Main.SkinInactive1Color

        ' Same names and defaults as the code that reads them.
        tbMedia.Text = Main.ReadFromSettingsDatabase("Media", "DVD;BlueRay;Harddisk")
        cbDeafaltMedia.SelectedIndex = CInt(Main.ReadFromSettingsDatabase("DeafaltMedia", "2"))
        tbFileFormats.Text = Main.ReadFromSettingsDatabase("FileFormats", ".avi;.mkv;.divx;.wmv;.mov")
        tbBackupDir.Text = Main.ReadFromSettingsDatabase("BackupDir", My.Computer.FileSystem.SpecialDirectories.MyDocuments)
        cbDoubbleclickAction.SelectedItem = Main.ReadFromSettingsDatabase("DoubbleclickAction", "Play Movie")
        cbSkin.SelectedIndex = CInt(Main.ReadFromSettingsDatabase("Skin", "0"))

        ' "server;user;password", or "0" for no proxy.
        Dim Proxy As String = Main.ReadFromSettingsDatabase("ProxySettings", "0")
        If Proxy <> "0" Then
            Dim ProxyParts() As String = Proxy.Split(";")
            tbProxyServer.Text = ProxyParts(0)
            tbProxyUser.Text = ProxyParts(1)
            tbProxyPW.Text = ProxyParts(2)
        End If

        ' The same test as Startup's, so the box shows whether the check runs.
        chkAutoUpdate.Checked = (My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\MyMovieLibrary", "AutoUpdate", "1") = 1)

        ' Bound after the reads above: the first of them may connect and fill the tables.
        dgFilenameConversion.AutoGenerateColumns = False
        dgFilenameConversion.DataSource = Main.FilenameConversionBindingSource
    End Sub

    ' The default media is picked from the media list as it is typed.
    Private Sub tbMedia_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbMedia.TextChanged
        Dim Selected As Integer = cbDeafaltMedia.SelectedIndex
        cbDeafaltMedia.Items.Clear()
        cbDeafaltMedia.Items.AddRange(tbMedia.Text.Split(";"))
        cbDeafaltMedia.SelectedIndex = Math.Min(Math.Max(Selected, 0), cbDeafaltMedia.Items.Count - 1)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Ends an edit in the grid, so a row being typed is saved too.
        dgFilenameConversion.EndEdit()
        Main.FilenameConversionBindingSource.EndEdit()
        ' A row without text to replace does nothing in ConvertFilename, so it is dropped.
        For Each Row As DataRow In Main.LibraryDataSet.FilenameConversion.Select("ToReplace IS NULL OR ToReplace = ''")
            Row.Delete()
        Next
        Main.FilenameConversionTableAdapter.Update(Main.LibraryDataSet.FilenameConversion)
        ' Refilled so new rows get their database IDs, which a later change or removal needs.
        Main.FilenameConversionTableAdapter.Fill(Main.LibraryDataSet.FilenameConversion)

        Main.WriteToSettingsDatabase("Media", tbMedia.Text)
        Main.WriteToSettingsDatabase("DeafaltMedia", cbDeafaltMedia.SelectedIndex)
        Main.WriteToSettingsDatabase("FileFormats", tbFileFormats.Text)
        Main.WriteToSettingsDatabase("BackupDir", tbBackupDir.Text)
        Main.WriteToSettingsDatabase("DoubbleclickAction", cbDoubbleclickAction.Text)
        Main.WriteToSettingsDatabase("Skin", cbSkin.SelectedIndex)
        Main.ChangeSkin(cbSkin.SelectedIndex)

        Main.ProxyURL = tbProxyServer.Text
        If tbProxyServer.Text = "" Then
            Main.ProxyUser = ""
            Main.ProxyPW = ""
            Main.WriteToSettingsDatabase("ProxySettings", "0")
            ' SetProxy leaves the shared client's proxy alone when ProxyURL is empty.
            IMDB.webClient.Proxy = System.Net.WebRequest.DefaultWebProxy
        Else
            Main.ProxyUser = tbProxyUser.Text
            Main.ProxyPW = tbProxyPW.Text
            Main.WriteToSettingsDatabase("ProxySettings", tbProxyServer.Text & ";" & tbProxyUser.Text & ";" & tbProxyPW.Text)
        End If

        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\MyMovieLibrary", "AutoUpdate", IIf(chkAutoUpdate.Checked, "1", "0"))

        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub SettingsForm_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Unsaved conversion rows are dropped so FileMangement.ConvertFilename and AddFolder don't see them.
        If Me.DialogResult <> Windows.Forms.DialogResult.OK Then
            Main.FilenameConversionBindingSource.CancelEdit()
            Main.LibraryDataSet.FilenameConversion.RejectChanges()
        End If
        dgFilenameConversion.DataSource = Nothing
    End Sub
End Class
