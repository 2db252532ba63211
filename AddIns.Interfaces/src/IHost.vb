''' <summary>
''' Host callback handed to plugin Initialize methods so plugins can report feedback text.
''' </summary>
Public Interface IHost

    Sub ShowFeedback(ByVal strFeedback As String)

End Interface
