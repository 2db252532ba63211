''' <summary>
''' Contract for an add-in with its own interface, started by RunInterface; GetInterfaceInfo is
''' typed as Object, so a caller must convert it before reading InterfaceInfo fields.
''' </summary>
Public Interface IGuiExtension


    Function GetInterfaceInfo() As Object

    Sub RunInterface()

    Structure InterfaceInfo
        Dim img As  System.Drawing.Image
        Dim LanguageSupport As Boolean
        Dim LanguageFile As String
        Dim RunMoreThenOnce As Boolean
        Dim MainForm As String
        Dim Author As String
        Dim Version As String
        Public InfoString As String

    End Structure
End Interface
