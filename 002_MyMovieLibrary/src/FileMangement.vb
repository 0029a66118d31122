''' <summary>
''' Turns a file name into a cleaned title by cutting the extension, turning dots into spaces, and
''' then applying each rule from the FilenameConversion table in row order. Column 1 of each rule is
''' the text to find, and column 2 is the text that replaces it.
''' </summary>
Module FileMangement

    Public Function ConvertFilename(ByVal InName As String) As String

        Dim toReplace As New List(Of String)
        Dim replaceWith As New List(Of String)

        ' This rule goes in first, so it runs before the table rules; "The.Movie.mkv" becomes
        ' "The.Movie" and then "The Movie".
        toReplace.Add(".")
        replaceWith.Add(" ")

        For r = 0 To Main.LibraryDataSet.FilenameConversion.Rows.Count - 1

            ' Null cells become "" so that both lists keep the same length and index order.
            If Not Main.LibraryDataSet.FilenameConversion.Rows(r).Item(1).Equals(DBNull.Value) Then
                toReplace.Add(Main.LibraryDataSet.FilenameConversion.Rows(r).Item(1))
            Else
                toReplace.Add("")
            End If

            If Not Main.LibraryDataSet.FilenameConversion.Rows(r).Item(2).Equals(DBNull.Value) Then
                replaceWith.Add(Main.LibraryDataSet.FilenameConversion.Rows(r).Item(2))
            Else
                replaceWith.Add("")
            End If

        Next

        ' Remove extension; a name without a dot has none
        Dim temp As String = If(InName.Contains("."), InName.Remove(InName.LastIndexOf(".")), InName)

        For r = 0 To toReplace.Count - 1

            ' A rule with no text to replace is passed over: Replace of "" throws.
            If toReplace(r) <> "" Then temp = temp.Replace(toReplace(r), replaceWith(r))

        Next

        Return temp

    End Function

End Module
