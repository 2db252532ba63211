''' <summary>
''' Contract for pre-processing converters. It has the same members as IPostPlugin minus the tag
''' properties and does not inherit IPlugin, so a class must implement it by name. Per the docs,
''' Initialize runs first and TypeOfAddIn returns "PRE".
''' </summary>
Public Interface IPrePlugin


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
