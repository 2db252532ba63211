Imports System.Drawing

''' <summary>
''' Contract for language packs. Per its summary, GetResource falls back to the English text when
''' the chosen language has none. lanInfo is a structure returned by value, so editing the returned
''' copy leaves the pack's own data unchanged.
''' </summary>
Public Interface ILanguage
    ''' <summary>
    ''' Info about this LNG file
    ''' </summary>
    Structure lanInfo
        ' Set this to the IMAGE of your nation
        Dim img As Image
        'what Country is this Language for 
        Dim Language As String
        'What is the Lang code (like EN)
        Dim Code As String
        'what is the country called in the (or in native) language
        Dim nLanguage As String
        'Author of this Language File
        Dim Author As String
        ' which language version is to be
        Dim Version As String
        ' some info. for the user 
        Dim Info As String
    End Structure

    ''' <summary>
    ''' Returns Information about this Language File
    ''' </summary>
    ''' <returns>The Struct thats holds all the needed Info</returns>
    Function GetLanguageInfo() As lanInfo
    
    ''' <summary>
    ''' Return the Needed Resource
    ''' </summary>
    ''' <param name="_res">the Resource you want</param>
    ''' <returns>The Resource in the by U´re setthinds chosen language, or the English one if there is no other</returns>
    Function GetResource(ByVal _res As String) As String
End Interface
