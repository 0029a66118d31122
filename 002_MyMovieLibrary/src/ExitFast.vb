' Holds one assembly-wide Boolean flag that other code can read and set.
Imports Ionic.Zip
Imports Microsoft.VisualBasic.FileIO.FileSystem

Friend Module ExitFast
    ''' <summary>
    ''' Starts False; a module field has a single shared value.
    ''' </summary>
    Public Requested As Boolean
End Module
