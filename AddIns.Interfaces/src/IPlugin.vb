Option Explicit On 

''' <summary>
''' Base Interface for All Plugins
''' </summary>
Public Interface IPlugin
    ''' <summary>
    ''' This sub is executed first to initilaze the Plugin
    ''' </summary>
    ''' <remarks>do any and all prep work here</remarks>
    Sub Initialize(ByVal Host As IHost)

    ''' <summary>
    ''' this returns the Name of the current plugin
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
    ''' actually do the converting
    ''' </summary>
    ''' <returns>True or false</returns>
    Function processFile() As Boolean

    ''' <summary>
    ''' info about version, used software etc
    ''' </summary>
    Sub About()

    ''' <summary>
    ''' Show some config Info/Options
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
