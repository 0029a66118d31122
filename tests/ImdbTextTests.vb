''' <summary>
''' Checks that IMDB text cleanup decodes hex character references, drops closing link tags and
''' trims only trailing spaces.
''' </summary>
Public Class ImdbTextTests
    <Fact>
    Public Sub ReplaceCharactersDecodesEntitiesAndDropsLinkEnds()
        Assert.Equal("Tom & Jerry's", My_Movie_Library.IMDB.ReplaceCharacters("Tom &#x26; Jerry&#x27;s</a>"))
    End Sub

    <Fact>
    Public Sub RemoveSpacesAtEndKeepsInnerSpaces()
        Assert.Equal("The Movie", My_Movie_Library.IMDB.RemoveSpacesAtEnd("The Movie   "))
    End Sub
End Class
