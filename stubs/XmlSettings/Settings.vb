' Stand-in for the XmlSettings library's Settings class: sections of keys kept in one XML file,
' <settings><section name="..."><key name="..." value="..." /></section></settings>. Only the members gx_UpdateEngine calls.
Public Class Settings

    Private ReadOnly mFile As String

    Public Sub New(ByVal file As String)
        mFile = file
    End Sub

    ''' <summary>The key's value, "" when the file, the section or the key is absent.</summary>
    Public Function GetValue(ByVal section As String, ByVal key As String) As String
        Dim k As XElement = Keys(Load(), section).FirstOrDefault(Function(x) x.@name = key)
        Return If(k Is Nothing, "", k.@value)
    End Function

    ''' <summary>Sets the key's value (adding the section and the key where absent) and writes the file.</summary>
    Public Sub SetValue(ByVal section As String, ByVal key As String, ByVal value As String)
        Dim doc As XDocument = Load()
        Dim s As XElement = doc.Root.Elements("section").FirstOrDefault(Function(x) x.@name = section)
        If s Is Nothing Then
            s = <section name=<%= section %>/>
            doc.Root.Add(s)
        End If
        Dim k As XElement = s.Elements("key").FirstOrDefault(Function(x) x.@name = key)
        If k Is Nothing Then
            k = <key name=<%= key %>/>
            s.Add(k)
        End If
        k.@value = value
        doc.Save(mFile)
    End Sub

    ''' <summary>The section's keys and values in file order (none for a missing file or section).</summary>
    Public Function GetValues(ByVal section As String) As IList(Of KeyValuePair(Of String, String))
        Return Keys(Load(), section).Select(Function(x) New KeyValuePair(Of String, String)(x.@name, x.@value)).ToList()
    End Function

    Private Function Load() As XDocument
        If File.Exists(mFile) Then Return XDocument.Load(mFile)
        Return New XDocument(<settings/>)
    End Function

    Private Shared Function Keys(ByVal doc As XDocument, ByVal section As String) As IEnumerable(Of XElement)
        Return doc.Root.Elements("section").Where(Function(x) x.@name = section).Elements("key")
    End Function

End Class
