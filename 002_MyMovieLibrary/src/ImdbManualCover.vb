Imports System.IO

Public Class ImdbManualCover

    Public InModule As String
    Public InIMDBID As String
    Public OutCoverURL As String

    Public ListOfThumbURL As New List(Of String)
    Public ListOfFullURL As New List(Of String)


    Private Sub ImdbManualCover_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Main.SkinBackColor
        lvThumbnail.BackColor = Main.SkinInactive1Color
        Me.GroupIMDB.StateCommon.Back.Color1 = Main.SkinInactive1Color

        ' Get the list of thumbnail entries from IMDB for the given title
        Dim list As New List(Of String)
        list.AddRange(IMDB.GetThumbnails(InIMDBID))

        ' Store thumbnail and full URL to list
        Dim tempList As New List(Of String)
        Dim url As String
        For Each url In list
            tempList.Clear()
            ' Each entry is "thumbURL;fullURL". An entry without ";" makes tempList(1) throw,
            ' which ends Load.
            tempList.AddRange(url.Split(";"c))
            ListOfThumbURL.Add(tempList(0))
            ListOfFullURL.Add(tempList(1))
        Next

        ' Download thumbnails from IMDB to Temp folder and saving to ThumbnailList.Image
        If My.Computer.FileSystem.DirectoryExists(My.Computer.FileSystem.SpecialDirectories.Temp & "\MyMoveLibraryThumbs") Then
            ' The folder is emptied first so numbered files from an earlier title are not reused.
            My.Computer.FileSystem.DeleteDirectory(My.Computer.FileSystem.SpecialDirectories.Temp & "\MyMoveLibraryThumbs", FileIO.DeleteDirectoryOption.DeleteAllContents)
        End If
        My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.Temp & "\MyMoveLibraryThumbs")
        Dim fileNumber As Integer = -1
        For Each surl As String In ListOfThumbURL
            ' The counter advances before the Try, so file n.jpg always belongs to
            ' ListOfThumbURL(n), even after a failed download.
            fileNumber += 1
            Try

                ' Download thumbnails from IMDB to Temp folder and saving to ThumbnailList.Image
                IMDB.webClient.DownloadFile(New Uri(surl), My.Computer.FileSystem.SpecialDirectories.Temp & "\MyMoveLibraryThumbs\" & fileNumber & ".jpg")
                Dim bm As Bitmap = Bitmap.FromFile(IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, "MyMoveLibraryThumbs", fileNumber & ".jpg"))
                ThumbnailList.Images.Add(New Bitmap(bm))
                bm.Dispose()

            Catch ex As Exception
                ' A thumbnail that fails to download or load shows the blank cover, so image n
                ' stays with ListOfThumbURL(n).
                ThumbnailList.Images.Add(My.Resources.cover2)
            End Try
        Next

        ' Display the thumbnail in ListView
        Dim i As Integer
        ' Items are added in reverse, so the item at position k shows image Count - 1 - k. The OK
        ' handler undoes this to find the full URL.
        For i = ListOfThumbURL.Count - 1 To 0 Step -1
            lvThumbnail.Items.Add("", i)
        Next


        ' Hide in module progress bar
        If InModule = "Edit" Then
            ' Only "Edit" and "Add" reach a calling screen. Any other value leaves both untouched.
            EditMovie.PanelProgress.Hide()
        End If
        If InModule = "Add" Then
            AddMovie.PanelProgress.Hide()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        If InModule = "Edit" Then
            EditMovie.GroupEditCover.ValuesSecondary.Heading = EditMovie.OldDesc
        End If
        Me.Close()
    End Sub


    Private Sub btnAddMovie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddMovie.Click
        If lvThumbnail.SelectedItems.Count > 0 Then

            ' Store the full URL of the user picked cover
            OutCoverURL = ListOfFullURL(lvThumbnail.Items.Count - 1 - lvThumbnail.SelectedItems(0).Index)

            ' Download the movie cover from IMDB to cover folder and save to output value
            Me.Hide()
            ' Lets the hidden form repaint away before the blocking cover download.
            Application.DoEvents()
            ' CoverLocation is relative to Database.DataPath.
            Dim CoverLocation As String = IMDB.GetMovieCover("/" & OutCoverURL)
            ' The screen shows a copy: an image read from a stream needs that stream while it lives.
            If InModule = "Edit" Then
                Using fs1 As New FileStream(Database.DataPath & CoverLocation, FileMode.Open, FileAccess.Read), Picture As Image = Image.FromStream(fs1)
                    EditMovie.PictureBox1.Image = New Bitmap(Picture)
                End Using
                EditMovie.NoCover = False
                EditMovie.CoverPath = CoverLocation
            End If

            If InModule = "Add" Then
                Using fs1 As New FileStream(Database.DataPath & CoverLocation, FileMode.Open, FileAccess.Read), Picture As Image = Image.FromStream(fs1)
                    AddMovie.PictureBox1.Image = New Bitmap(Picture)
                End Using
                AddMovie.NoCover = False
                AddMovie.CoverPath = CoverLocation
            End If

        End If

        ' With no selection, OK just hides the form and leaves OutCoverURL unchanged.
        Me.Hide()
    End Sub

End Class
