''' <summary>
''' The settings dialog behind Main's Settings button, on a new library (MainWindowLibrary): each
''' group set in the dialog and saved with OK is read back by the program's own code; Cancel
''' leaves everything as it was.
''' </summary>
<Collection("Main window")>
Public Class SettingsFormTests

    ''' <summary>Shows Main, opens the dialog with its Settings button, lets Change set it and presses OK or Cancel.</summary>
    Private Shared Sub Settings(ByVal Main As My_Movie_Library.Main, ByVal Change As Action(Of My_Movie_Library.SettingsForm), Optional ByVal PressOK As Boolean = True)
        Main.Show()
        WhileDialogOpen(AddressOf Main.btnSettings.PerformClick,
                        Sub(Dialog)
                            Dim Form As My_Movie_Library.SettingsForm = Dialog
                            Change(Form)
                            If PressOK Then Form.btnOK.PerformClick() Else Form.btnCancel.PerformClick()
                        End Sub)
    End Sub

    ''' <summary>Types Text into the text-to-replace cell of the grid's new row, as a user would.</summary>
    Private Shared Sub TypeNewConversion(ByVal Grid As DataGridView, ByVal Text As String)
        Grid.CurrentCell = Grid.Rows(Grid.NewRowIndex).Cells(0)
        Grid.BeginEdit(True)
        Grid.EditingControl.Text = Text
        Grid.EndEdit()
    End Sub

    <Fact>
    Public Sub MediaAndDefaultMedia()
        Dim Main = NewLibraryWindow()
        Settings(Main, Sub(Form)
                           Assert.Equal("Harddisk", Form.cbDeafaltMedia.Text)
                           Form.tbMedia.Text = "DVD;VHS"
                           Form.cbDeafaltMedia.SelectedIndex = 1
                       End Sub)
        Assert.Equal("DVD;VHS", Main.ReadFromSettingsDatabase("Media", ""))
        Assert.Equal("1", Main.ReadFromSettingsDatabase("DeafaltMedia", ""))
        DropWindow()
    End Sub

    <Fact>
    Public Sub FileFormats()
        Dim Main = NewLibraryWindow()
        Settings(Main, Sub(Form) Form.tbFileFormats.Text = ".mkv;.mp4")
        Assert.Equal(".mkv;.mp4", Main.ReadFromSettingsDatabase("FileFormats", ""))
        DropWindow()
    End Sub

    <Fact>
    Public Sub BackupDir()
        Dim Main = NewLibraryWindow()
        Settings(Main, Sub(Form) Form.tbBackupDir.Text = "/tmp/backups")
        Assert.Equal("/tmp/backups", Main.ReadFromSettingsDatabase("BackupDir", ""))
        DropWindow()
    End Sub

    ''' <summary>"Select Movie": a double-click on a movie then checks it instead of playing it.</summary>
    <Fact>
    Public Sub DoubleClickAction()
        Dim Main = NewLibraryWindow()
        AddTestMovie("Alpha", "2001")
        Settings(Main, Sub(Form) Form.cbDoubbleclickAction.SelectedItem = "Select Movie")
        Raise(Main.dgMovieList, GetType(DataGridView), "OnCellDoubleClick", New DataGridViewCellEventArgs(1, 0))
        Assert.True(CBool(Main.dgMovieList.Rows(0).Cells(0).Value))
        DropWindow()
    End Sub

    ''' <summary>The skin changes at once, and a new start (Main_Load) applies it again.</summary>
    <Fact>
    Public Sub Skin()
        Dim Main = NewLibraryWindow()
        Settings(Main, Sub(Form) Form.cbSkin.SelectedIndex = 1)
        Assert.Equal(System.Drawing.Color.FromArgb(227, 230, 232), Main.SkinBackColor)
        DropWindow()

        Main = My_Movie_Library.My.MyProject.Forms.Main
        Main.Show()
        Assert.Equal(System.Drawing.Color.FromArgb(227, 230, 232), Main.SkinBackColor)
        DropWindow()
    End Sub

    <Fact>
    Public Sub ProxySettings()
        Dim Main = NewLibraryWindow()
        Settings(Main, Sub(Form)
                           Form.tbProxyServer.Text = "proxy.example:8080"
                           Form.tbProxyUser.Text = "user"
                           Form.tbProxyPW.Text = "secret"
                       End Sub)
        Assert.Equal({"proxy.example:8080", "user", "secret"}, {Main.ProxyURL, Main.ProxyUser, Main.ProxyPW})
        Assert.Equal("proxy.example:8080;user;secret", Main.ReadFromSettingsDatabase("ProxySettings", ""))

        Settings(Main, Sub(Form)
                           Assert.Equal("secret", Form.tbProxyPW.Text)
                           Form.tbProxyServer.Text = ""
                       End Sub)
        Assert.Equal("", Main.ProxyURL)
        Assert.Equal("0", Main.ReadFromSettingsDatabase("ProxySettings", ""))
        DropWindow()
    End Sub

    ''' <summary>The registry value that Startup reads before looking for a new version.</summary>
    <Fact>
    Public Sub AutoUpdate()
        Const Key As String = "HKEY_CURRENT_USER\Software\MyMovieLibrary"
        Dim Before As Object = Microsoft.Win32.Registry.GetValue(Key, "AutoUpdate", Nothing)
        Dim Main = NewLibraryWindow()
        Try
            Settings(Main, Sub(Form) Form.chkAutoUpdate.Checked = False)
            Assert.Equal("0", Microsoft.Win32.Registry.GetValue(Key, "AutoUpdate", "1"))
            Settings(Main, Sub(Form) Form.chkAutoUpdate.Checked = True)
            Assert.Equal("1", Microsoft.Win32.Registry.GetValue(Key, "AutoUpdate", "0"))
        Finally
            If Before Is Nothing Then
                Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\MyMovieLibrary", True).DeleteValue("AutoUpdate", False)
            Else
                Microsoft.Win32.Registry.SetValue(Key, "AutoUpdate", Before)
            End If
            DropWindow()
        End Try
    End Sub

    ''' <summary>A row added in the dialog is saved and applied to file names.</summary>
    <Fact>
    Public Sub FilenameConversion()
        Dim Main = NewLibraryWindow()
        Settings(Main, Sub(Form) TypeNewConversion(Form.dgFilenameConversion, " XviD"))
        Main.FilenameConversionTableAdapter.Fill(Main.LibraryDataSet.FilenameConversion)
        Assert.Equal(1, Main.LibraryDataSet.FilenameConversion.Rows.Count)
        Assert.Equal("Big Movie", My_Movie_Library.FileMangement.ConvertFilename("Big.Movie.XviD.avi"))
        ' A rule stored without text to replace is passed over; a name without an extension stays whole
        Main.LibraryDataSet.FilenameConversion.Rows.Add(Nothing, Nothing, "-")
        Assert.Equal("Big Movie", My_Movie_Library.FileMangement.ConvertFilename("Big.Movie.XviD.avi"))
        Assert.Equal("Big Movie", My_Movie_Library.FileMangement.ConvertFilename("Big Movie XviD"))
        DropWindow()
    End Sub

    <Fact>
    Public Sub CancelLeavesAll()
        Dim Main = NewLibraryWindow()
        Settings(Main, Sub(Form)
                           Form.tbMedia.Text = "VHS"
                           Form.cbSkin.SelectedIndex = 2
                           Form.tbProxyServer.Text = "proxy.example:8080"
                           TypeNewConversion(Form.dgFilenameConversion, " XviD")
                       End Sub, False)
        Assert.Equal("DVD;BlueRay;Harddisk", Main.ReadFromSettingsDatabase("Media", ""))
        Assert.Equal("0", Main.ReadFromSettingsDatabase("Skin", ""))
        Assert.Equal(System.Drawing.Color.FromArgb(187, 206, 230), Main.SkinBackColor)
        Assert.Equal("", Main.ProxyURL)
        Assert.Equal("Big Movie XviD", My_Movie_Library.FileMangement.ConvertFilename("Big.Movie.XviD.avi"))
        DropWindow()
    End Sub
End Class
