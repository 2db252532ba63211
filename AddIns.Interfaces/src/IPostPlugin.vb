''' <summary>
''' Contract for post-processing converters. It repeats IPlugin's members without inheriting from
''' it, so an IPlugin class is not an IPostPlugin and must implement this interface by name. It adds
''' the tag fields _Artist, _Album, _Title, _Track and _Year. All of them are strings, so track and
''' year come in as text, for example "07" and "1999", and any parsing is up to the add-in. Per the
''' docs, Initialize runs first and does all preparation, and TypeOfAddIn returns "POST".
''' </summary>
Public Interface IPostPlugin
    ''' <summary>
    ''' this sub is executed first
    ''' </summary>
    ''' <remarks>do any and all prep work here</remarks>
    Sub Initialize(ByVal Host As IHost)

    ''' <summary>
    ''' this just returns the name of the current plugin
    ''' </summary>
    ''' <value>a string containing the Plugin Name</value>
    ReadOnly Property Name() As String

    ''' <summary>
    ''' the file to work on
    ''' </summary>
    Property strSourceFile() As String

    ''' <summary>
    ''' the File that is the result of the processing
    ''' </summary>
    Property strDestinationFile() As String

    ''' <summary>
    ''' Property Artist for ID3Tag
    ''' </summary>
    ''' <value>A String Containing the Artist having a cyleVan Clean ID3 Tag</value>
    ''' <returns>String Containing the artist</returns>
    ''' <remarks>to Store Info PostPlugins</remarks>
    Property _Artist() As String

    ''' <summary>
    ''' Property Album for ID3Tag
    ''' </summary>
    ''' <value>A String Containing the Album having a cyleVan Clean ID3 Tag</value>
    ''' <returns>String Containing the album</returns>
    ''' <remarks>to Store Info PostPlugins</remarks>
    Property _Album() As String

    ''' <summary>
    ''' Property Title for ID3Tag
    ''' </summary>
    ''' <value>A String Containing the Title having a cyleVan Clean ID3 Tag</value>
    ''' <returns>String Containing the title</returns>
    ''' <remarks>to Store Info PostPlugins</remarks>
    Property _Title() As String

    ''' <summary>
    ''' Property Track for ID3Tag
    ''' </summary>
    ''' <value>A String Containing the Track having a cyleVan Clean ID3 Tag</value>
    ''' <returns>String Containing the track</returns>
    ''' <remarks>to Store Info PostPlugins</remarks>
    Property _Track() As String

    ''' <summary>
    ''' Property Year for ID3Tag
    ''' </summary>
    ''' <value>A String Containing the Year having a cyleVan Clean ID3 Tag</value>
    ''' <returns>String Containing the year</returns>
    ''' <remarks>to Store Info PostPlugins</remarks>
    Property _Year() As String

    ''' <summary>
    ''' do the converting
    ''' </summary>
    ''' <returns>True or false</returns>
    Function processFile() As Boolean

    ''' <summary>
    ''' returns info about version, used software etc
    ''' </summary>
    Sub About()

    ''' <summary>
    ''' returns info/options for the config
    ''' </summary>
    Sub ShowConfig()

    ''' <summary>
    ''' returns the Suffix for this plugin
    ''' </summary>
    ''' <returns>a file extension</returns>
    Function GetSuffix() As String

    ''' <summary>
    ''' GetFormatLong returns the Long From of Format
    ''' </summary>
    ''' <returns>String (mp3 = MPEG Layer III Audio)</returns>
    Function GetFormatLong() As String

    '''<summary>
    '''returns PRE or POST Plugin used to choosing
    '''</summary>
    '''<returns>String PRE Or POST</returns>
    Function TypeOfAddIn() As String

End Interface
