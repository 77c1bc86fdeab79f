''' <summary>
''' Holds the title string that both forms put into their captions.
''' </summary>
Module main
    Public APP_TITLE As String = "ClipGuy v1.0 - SHAREWARE"

End Module
