Imports XmlSettings
Imports System.Net

''' <summary>
''' Holds no state beyond the server base address, and every method builds its own Settings objects
''' from fixed paths, so the methods share data only through the XML files on disk.
''' </summary>
Public Class cUpdateKernel

    ''' <summary>
    ''' One format section as getInfo returns it: a DLL entry plus up to four encoder slots, each
    ''' with the same five fields in the same order: file name, local version, Path, LPath and
    ''' Server version.
    ''' </summary>
    Public Structure ueFileInfo
        Dim DLL As String
        Dim DLLVersion As String
        ''' <summary>
        ''' For the DLL, INIT stores the local folder "\" here and the download URL in DLLPath, the
        ''' reverse of the encoder slots, where the URL sits in the LPath field and the local folder
        ''' in the Path field.
        ''' </summary>
        Dim DLLLPath As String
        Dim DLLPath As String
        ''' <summary>
        ''' Filled from the server copy's DLLVersion key, not from a key named DLLServer, so
        ''' DLLVersion and DLLServer hold the same key read from the local file and from the server
        ''' copy respectively.
        ''' </summary>
        Dim DLLServer As String
        Dim Encoder As String
        Dim EncoderVersion As String
        ''' <summary>
        ''' INIT writes a relative folder with a leading and trailing backslash here, such as
        ''' "\Encoder\", while EncoderLPath gets rServer followed by the file name.
        ''' </summary>
        Dim EncoderPath As String
        Dim EncoderLPath As String
        Dim EncoderServer As String
        ''' <summary>
        ''' Encoder2 to Encoder4 repeat the first encoder's five fields; INIT fills them only for
        ''' sections that need more files and writes empty strings for them, or nothing at all,
        ''' otherwise.
        ''' </summary>
        Dim Encoder2 As String
        Dim Encoder2Version As String
        Dim Encoder2Path As String
        Dim Encoder2LPath As String
        Dim Encoder2Server As String
        Dim Encoder3 As String
        Dim Encoder3Version As String
        Dim Encoder3Path As String
        Dim Encoder3LPath As String
        Dim Encoder3Server As String
        Dim Encoder4 As String
        Dim Encoder4Version As String
        Dim Encoder4Path As String
        Dim Encoder4LPath As String
        Dim Encoder4Server As String
    End Structure

    ''' <summary>
    ''' Base address for every download and for every URL INIT stores; it ends in a slash so file
    ''' names are appended with no separator, and changing it only alters stored URLs once INIT is
    ''' run again.
    ''' </summary>
    Private rServer As String = "http://updates.example/"

    ''' <summary>
    ''' Returns True once the server's uesetting.xml has been saved and False if dwlByLink throws
    ''' for any reason; the exception is discarded, so a caller can't tell a network error from a
    ''' disk error.
    ''' </summary>
    Public Function GetServerVersion() As Boolean
        Dim mServer As String = rServer & "uesetting.xml"
        ' Same fixed temp path that getInfo reads back as the server copy; because dwlByLink opens
        ' it with FileMode.Create, each run replaces the copy left by an earlier run.
        Dim mFile As String = My.Computer.FileSystem.SpecialDirectories.Temp & "\uesetting.xml"
        Try
            dwlByLink(mServer, mFile)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds a ueFileInfo for one section name, such as "MPC" as INIT writes it, looking the
    ''' section up by the same string in both files; a section INIT never wrote yields whatever
    ''' GetValue gives for absent keys.
    ''' </summary>
    Public Function getInfo(ByVal mSection As String) As ueFileInfo
        ' Local file that INIT and WriteXMLFile write under the application folder; it supplies
        ' every field except the Server ones.
        Dim uSetting As New Settings(My.Application.Info.DirectoryPath & "\UpdateEngine\uesetting.xml")
        ' Server copy saved by GetServerVersion; it supplies only the five Server fields and is
        ' read on every call, so it must be downloaded first for those fields to be current.
        Dim sSetting As New Settings(My.Computer.FileSystem.SpecialDirectories.Temp & "\uesetting.xml")
        Dim uFileInfo As New ueFileInfo

        uFileInfo.DLL = uSetting.GetValue(mSection, "DLL")
        uFileInfo.DLLVersion = uSetting.GetValue(mSection, "DLLVersion")
        uFileInfo.DLLPath = uSetting.GetValue(mSection, "DLLPath")
        uFileInfo.DLLLPath = uSetting.GetValue(mSection, "DLLLPath")
        ' The server copy is read with the Version key, so each Server field pairs with its
        ' Version field: DLLServer with DLLVersion, EncoderServer with EncoderVersion, and so on
        ' through Encoder4Server with Encoder4Version.
        uFileInfo.DLLServer = sSetting.GetValue(mSection, "DLLVersion")
        uFileInfo.Encoder = uSetting.GetValue(mSection, "Encoder")
        uFileInfo.EncoderVersion = uSetting.GetValue(mSection, "EncoderVersion")
        uFileInfo.EncoderPath = uSetting.GetValue(mSection, "EncoderPath")
        uFileInfo.EncoderLPath = uSetting.GetValue(mSection, "EncoderLPath")
        uFileInfo.EncoderServer = sSetting.GetValue(mSection, "EncoderVersion")
        uFileInfo.Encoder2 = uSetting.GetValue(mSection, "Encoder2")
        uFileInfo.Encoder2Version = uSetting.GetValue(mSection, "Encoder2Version")
        uFileInfo.Encoder2Path = uSetting.GetValue(mSection, "Encoder2Path")
        uFileInfo.Encoder2LPath = uSetting.GetValue(mSection, "Encoder2LPath")
        uFileInfo.Encoder2Server = sSetting.GetValue(mSection, "Encoder2Version")
        uFileInfo.Encoder3 = uSetting.GetValue(mSection, "Encoder3")
        uFileInfo.Encoder3Version = uSetting.GetValue(mSection, "Encoder3Version")
        uFileInfo.Encoder3Path = uSetting.GetValue(mSection, "Encoder3Path")
        uFileInfo.Encoder3LPath = uSetting.GetValue(mSection, "Encoder3LPath")
        uFileInfo.Encoder3Server = sSetting.GetValue(mSection, "Encoder3Version")
        uFileInfo.Encoder4 = uSetting.GetValue(mSection, "Encoder4")
        uFileInfo.Encoder4Version = uSetting.GetValue(mSection, "Encoder4Version")
        uFileInfo.Encoder4Path = uSetting.GetValue(mSection, "Encoder4Path")
        uFileInfo.Encoder4LPath = uSetting.GetValue(mSection, "Encoder4LPath")
        uFileInfo.Encoder4Server = sSetting.GetValue(mSection, "Encoder4Version")

        Dim format As New Settings(My.Application.Info.DirectoryPath & "\UpdateEngine\ueformats.xml")
        Dim uList As IList(Of KeyValuePair(Of String, String)) = format.GetValues("Addin")
        For Each kv As KeyValuePair(Of String, String) In uList
        Next

        ' ueFileInfo is a Structure, so the caller gets a copy, and changing its fields does not
        ' alter either settings file; WriteXMLFile is the way to change a stored value.
        Return uFileInfo
    End Function
    ''' <summary>
    ''' Downloads myLink into myFile. With a known length it copies exactly ContentLength bytes, one
    ''' ReadByte per pass; for example, a 3-byte reply runs the loop for iByte 1, 2 and 3. With a
    ''' length of -1, For 1 To -1 runs zero times, so nothing is read before the stream copy takes
    ''' over. A length of 0 runs neither path and leaves an empty file.
    ''' </summary>
    Public Sub dwlByLink(ByVal myLink As String, ByVal myFile As String)
        Try
            ' WebRequest.Create picks the protocol from the URI scheme, so the http address built
            ' from rServer gets an HTTP request, while a malformed address throws here, before any
            ' file is touched.
            Dim wRQuest As WebRequest = Net.WebRequest.Create(myLink)
            ' The Using block disposes the response even when a read or a write throws, so the
            ' connection is released on the failure path as well.
            Using wResp As Net.WebResponse = wRQuest.GetResponse()
                Dim sStream As IO.Stream = wResp.GetResponseStream()
                ' ReadByte throws EndOfStreamException if the server sends fewer bytes than
                ' ContentLength announced, which ends the copy and passes through the rethrow
                ' below to the caller.
                Dim bReader As New IO.BinaryReader(sStream)
                ' FileMode.Create creates the file or truncates an existing one; if the copy fails
                ' part way, the bytes written so far stay in myFile once the Using block closes
                ' it.
                Using fStream As New IO.FileStream(myFile, IO.FileMode.Create)
                    ' Long matches the type of ContentLength, so a reply larger than the Integer
                    ' range is still counted through to its last byte.
                    Dim iByte As Long

                    For iByte = 1 To wResp.ContentLength
                        fStream.WriteByte(bReader.ReadByte)
                    Next
                    ' Without a content length (-1) the reply is copied to its end.
                    If wResp.ContentLength = -1 Then sStream.CopyTo(fStream)

                    ' Flushing and closing here finishes the file before the response is closed;
                    ' the Dispose at the end of the Using block then finds the stream already
                    ' closed and has nothing more to do.
                    fStream.Flush()
                    fStream.Close()
                End Using
                wResp.Close()
            End Using
        Catch ex As Exception
            ' The caller learns that the download failed.
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Sets one key of one section in the local uesetting.xml only; for example,
    ''' WriteXMLFile("MPC", "DLLVersion", v) changes the value getInfo("MPC") later returns in
    ''' DLLVersion, while DLLServer still comes from the server copy.
    ''' </summary>
    Public Sub WriteXMLFile(ByVal mSection As String, ByVal mKey As String, ByVal mValue As String)
        ' Each call builds a new Settings over the same local path that INIT and getInfo use, so
        ' nothing is kept between calls in this class.
        Dim uSetting As New Settings(My.Application.Info.DirectoryPath & "\UpdateEngine\uesetting.xml")
        uSetting.SetValue(mSection, mKey, mValue)
    End Sub
    ''' <summary>
    ''' Writes the whole default table: one section per format in the local uesetting.xml, then the
    ''' add-in and plugin lists in ueformats.xml. Running it again sets the same section and key
    ''' pairs again, including any that WriteXMLFile had changed.
    ''' </summary>
    Public Sub INIT()

        ' Every section follows the layout getInfo reads: DLL name, version, URL in DLLPath and
        ' "\" in DLLLPath, then four encoder slots, each with name, version, local folder in the
        ' Path key and URL in the LPath key.
        Dim uSetting As New Settings(My.Application.Info.DirectoryPath & "\UpdateEngine\uesetting.xml")
        uSetting.SetValue("MPC", "DLL", "gx_mpc.dll")
        uSetting.SetValue("MPC", "DLLVersion", "8.0.0.1")
        uSetting.SetValue("MPC", "DLLPath", rServer & "gx_mpc.dll")
        uSetting.SetValue("MPC", "DLLLPath", "\")
        uSetting.SetValue("MPC", "Encoder", "mppenc.exe")
        uSetting.SetValue("MPC", "EncoderVersion", "1.16.0.0")
        uSetting.SetValue("MPC", "EncoderPath", "\Encoder\")
        uSetting.SetValue("MPC", "EncoderLPath", rServer & "mppenc.exe")
        uSetting.SetValue("MPC", "Encoder2", "mppdec.exe")
        uSetting.SetValue("MPC", "Encoder2Version", "1.16.0.0")
        uSetting.SetValue("MPC", "Encoder2Path", "\Encoder\")
        uSetting.SetValue("MPC", "Encoder2LPath", rServer & "mppdec.exe")
        uSetting.SetValue("MPC", "Encoder3", "")
        uSetting.SetValue("MPC", "Encoder3Version", "")
        uSetting.SetValue("MPC", "Encoder3Path", "")
        uSetting.SetValue("MPC", "Encoder3LPath", "")
        uSetting.SetValue("MPC", "Encoder4", "")
        uSetting.SetValue("MPC", "Encoder4Version", "")
        uSetting.SetValue("MPC", "Encoder4Path", "")
        uSetting.SetValue("MPC", "Encoder4LPath", "")

        uSetting.SetValue("OFR", "DLL", "gx_ofr.dll")
        uSetting.SetValue("OFR", "DLLVersion", "2.0.0.1")
        uSetting.SetValue("OFR", "DLLPath", rServer & "gx_ofr.dll")
        uSetting.SetValue("OFR", "DLLLPath", "\")
        uSetting.SetValue("OFR", "Encoder", "ofr.exe")
        uSetting.SetValue("OFR", "EncoderVersion", "4.460.0.0")
        uSetting.SetValue("OFR", "EncoderPath", "\Encoder\")
        uSetting.SetValue("OFR", "EncoderLPath", rServer & "ofr.exe")
        uSetting.SetValue("OFR", "Encoder2", "optimfrog.dll")
        uSetting.SetValue("OFR", "Encoder2Version", "1.3.0.0")
        uSetting.SetValue("OFR", "Encoder2Path", "\Encoder\")
        uSetting.SetValue("OFR", "Encoder2LPath", rServer & "optimFrog.dll")
        uSetting.SetValue("OFR", "Encoder3", "")
        uSetting.SetValue("OFR", "Encoder3Version", "")
        uSetting.SetValue("OFR", "Encoder3Path", "")
        uSetting.SetValue("OFR", "Encoder3LPath", "")
        uSetting.SetValue("OFR", "Encoder4", "")
        uSetting.SetValue("OFR", "Encoder4Version", "")
        uSetting.SetValue("OFR", "Encoder4Path", "")
        uSetting.SetValue("OFR", "Encoder4LPath", "")

        uSetting.SetValue("MP3", "DLL", "gx_mp3.dll")
        uSetting.SetValue("MP3", "DLLVersion", "3.0.0.5")
        uSetting.SetValue("MP3", "DLLPath", rServer & "gx_mp3.dll")
        uSetting.SetValue("MP3", "DLLLPath", "\")
        uSetting.SetValue("MP3", "Encoder", "lame.exe")
        uSetting.SetValue("MP3", "EncoderVersion", "3.99.2.5")
        uSetting.SetValue("MP3", "EncoderPath", "\Encoder\")
        uSetting.SetValue("MP3", "EncoderLPath", rServer & "lame.exe")
        uSetting.SetValue("MP3", "Encoder2", "")
        uSetting.SetValue("MP3", "Encoder2Version", "")
        uSetting.SetValue("MP3", "Encoder2Path", "")
        uSetting.SetValue("MP3", "Encoder2LPath", "")
        uSetting.SetValue("MP3", "Encoder3", "")
        uSetting.SetValue("MP3", "Encoder3Version", "")
        uSetting.SetValue("MP3", "Encoder3Path", "")
        uSetting.SetValue("MP3", "Encoder3LPath", "")
        uSetting.SetValue("MP3", "Encoder4", "")
        uSetting.SetValue("MP3", "Encoder4Version", "")
        uSetting.SetValue("MP3", "Encoder4Path", "")
        uSetting.SetValue("MP3", "Encoder4LPath", "")

        ' This section fills all four encoder slots, and all four use one shared subfolder below
        ' Encoder, so getInfo returns four non-empty names for it.
        uSetting.SetValue("AAC", "DLL", "beltalix.dll")
        uSetting.SetValue("AAC", "DLLVersion", "4.3.0.0")
        uSetting.SetValue("AAC", "DLLPath", rServer & "beltalix.dll")
        uSetting.SetValue("AAC", "DLLLPath", "\")
        uSetting.SetValue("AAC", "Encoder", "qaac.exe")
        uSetting.SetValue("AAC", "EncoderVersion", "1.2.0.0")
        uSetting.SetValue("AAC", "EncoderPath", "\Encoder\qaac\")
        uSetting.SetValue("AAC", "EncoderLPath", rServer & "qaac.exe")
        uSetting.SetValue("AAC", "Encoder2", "libsoxrate.dll")
        uSetting.SetValue("AAC", "Encoder2Version", "1.2.0.0")
        uSetting.SetValue("AAC", "Encoder2Path", "\Encoder\qaac\")
        uSetting.SetValue("AAC", "Encoder2LPath", rServer & "libsoxrate.dll")
        uSetting.SetValue("AAC", "Encoder3", "msvcp100.dll")
        uSetting.SetValue("AAC", "Encoder3Version", "10.0.40219.325")
        uSetting.SetValue("AAC", "Encoder3Path", "\Encoder\qaac\")
        uSetting.SetValue("AAC", "Encoder3LPath", rServer & "msvcp100.dll")
        uSetting.SetValue("AAC", "Encoder4", "msvcr100.dll")
        uSetting.SetValue("AAC", "Encoder4Version", "10.0.40219.325")
        uSetting.SetValue("AAC", "Encoder4Path", "\Encoder\qaac\")
        uSetting.SetValue("AAC", "Encoder4LPath", rServer & "msvcr100.dll")

        uSetting.SetValue("FLAC", "DLL", "gx_flac.dll")
        uSetting.SetValue("FLAC", "DLLVersion", "2.0.0.17")
        uSetting.SetValue("FLAC", "DLLPath", rServer & "gx_flac.dll")
        uSetting.SetValue("FLAC", "DLLLPath", "\")
        uSetting.SetValue("FLAC", "Encoder", "flac.exe")
        uSetting.SetValue("FLAC", "EncoderVersion", "1.6.0.0")
        uSetting.SetValue("FLAC", "EncoderPath", "\Encoder\")
        uSetting.SetValue("FLAC", "EncoderLPath", rServer & "flac.exe")
        uSetting.SetValue("FLAC", "Encoder2", "")
        uSetting.SetValue("FLAC", "Encoder2Version", "")
        uSetting.SetValue("FLAC", "Encoder2Path", "")
        uSetting.SetValue("FLAC", "Encoder2LPath", "")
        uSetting.SetValue("FLAC", "Encoder3", "")
        uSetting.SetValue("FLAC", "Encoder3Version", "")
        uSetting.SetValue("FLAC", "Encoder3Path", "")
        uSetting.SetValue("FLAC", "Encoder3LPath", "")
        uSetting.SetValue("FLAC", "Encoder4", "")
        uSetting.SetValue("FLAC", "Encoder4Version", "")
        uSetting.SetValue("FLAC", "Encoder4Path", "")
        uSetting.SetValue("FLAC", "Encoder4LPath", "")

        uSetting.SetValue("OGG", "DLL", "lanvivex.dll")
        uSetting.SetValue("OGG", "DLLVersion", "4.0.0.7")
        uSetting.SetValue("OGG", "DLLPath", rServer & "lanvivex.dll")
        uSetting.SetValue("OGG", "DLLLPath", "\")
        uSetting.SetValue("OGG", "Encoder", "oggenc2.exe")
        uSetting.SetValue("OGG", "EncoderVersion", "4.0.0.7")
        uSetting.SetValue("OGG", "EncoderPath", "\Encoder\")
        uSetting.SetValue("OGG", "EncoderLPath", rServer & "oggenc2.exe")
        uSetting.SetValue("OGG", "Encoder2", "")
        uSetting.SetValue("OGG", "Encoder2Version", "")
        uSetting.SetValue("OGG", "Encoder2Path", "")
        uSetting.SetValue("OGG", "Encoder2LPath", "")
        uSetting.SetValue("OGG", "Encoder3", "")
        uSetting.SetValue("OGG", "Encoder3Version", "")
        uSetting.SetValue("OGG", "Encoder3Path", "")
        uSetting.SetValue("OGG", "Encoder3LPath", "")
        uSetting.SetValue("OGG", "Encoder4", "")
        uSetting.SetValue("OGG", "Encoder4Version", "")
        uSetting.SetValue("OGG", "Encoder4Path", "")
        uSetting.SetValue("OGG", "Encoder4LPath", "")

        ' All four slots are filled here as well, all in the plain Encoder folder, with the fourth
        ' carrying a version string of its own.
        uSetting.SetValue("WavPack", "DLL", "gx_wv.dll")
        uSetting.SetValue("WavPack", "DLLVersion", "3.7.0.7")
        uSetting.SetValue("WavPack", "DLLPath", rServer & "gx_wv.dll")
        uSetting.SetValue("WavPack", "DLLLPath", "\")
        uSetting.SetValue("WavPack", "Encoder", "wavpack.exe")
        uSetting.SetValue("WavPack", "EncoderVersion", "4.41.0.0")
        uSetting.SetValue("WavPack", "EncoderPath", "\Encoder\")
        uSetting.SetValue("WavPack", "EncoderLPath", rServer & "wavpack.exe")
        uSetting.SetValue("WavPack", "Encoder2", "wvgain.exe")
        uSetting.SetValue("WavPack", "Encoder2Version", "4.41.0.0")
        uSetting.SetValue("WavPack", "Encoder2Path", "\Encoder\")
        uSetting.SetValue("WavPack", "Encoder2LPath", rServer & "wvgain.exe")
        uSetting.SetValue("WavPack", "Encoder3", "wvunpack.exe")
        uSetting.SetValue("WavPack", "Encoder3Version", "4.41.0.0")
        uSetting.SetValue("WavPack", "Encoder3Path", "\Encoder\")
        uSetting.SetValue("WavPack", "Encoder3LPath", rServer & "wvunpack.exe")
        uSetting.SetValue("WavPack", "Encoder4", "wvselfx.exe")
        uSetting.SetValue("WavPack", "Encoder4Version", "4.40.0.0")
        uSetting.SetValue("WavPack", "Encoder4Path", "\Encoder\")
        uSetting.SetValue("WavPack", "Encoder4LPath", rServer & "wvselfx.exe")

        uSetting.SetValue("Opus", "DLL", "gx_opus.dll")
        uSetting.SetValue("Opus", "DLLVersion", "1.0.0.0")
        uSetting.SetValue("Opus", "DLLPath", rServer & "gx_opus.dll")
        uSetting.SetValue("Opus", "DLLLPath", "\")
        uSetting.SetValue("Opus", "Encoder", "opusenc.exe")
        uSetting.SetValue("Opus", "EncoderVersion", "0.1.6.0")
        uSetting.SetValue("Opus", "EncoderPath", "\Encoder\")
        uSetting.SetValue("Opus", "EncoderLPath", rServer & "opusenc.exe")
        uSetting.SetValue("Opus", "Encoder2", "opusdec.exe")
        uSetting.SetValue("Opus", "Encoder2Version", "0.1.6.0")
        uSetting.SetValue("Opus", "Encoder2Path", "\Encoder\")
        uSetting.SetValue("Opus", "Encoder2LPath", rServer & "opusdec.exe")
        uSetting.SetValue("Opus", "Encoder3", "opusinfo.exe")
        uSetting.SetValue("Opus", "Encoder3Version", "0.1.6.0")
        uSetting.SetValue("Opus", "Encoder3Path", "\Encoder\")
        uSetting.SetValue("Opus", "Encoder3LPath", rServer & "opusinfo.exe")
        uSetting.SetValue("Opus", "Encoder4", "")
        uSetting.SetValue("Opus", "Encoder4Version", "")
        uSetting.SetValue("Opus", "Encoder4Path", "")
        uSetting.SetValue("Opus", "Encoder4LPath", rServer & "")

        ' Another four-slot section whose files all share one subfolder below Encoder.
        uSetting.SetValue("AC3", "DLL", "telletra.dll")
        uSetting.SetValue("AC3", "DLLVersion", "8.0.0.0")
        uSetting.SetValue("AC3", "DLLPath", rServer & "telletra.dll")
        uSetting.SetValue("AC3", "DLLLPath", "\")
        uSetting.SetValue("AC3", "Encoder", "aften.exe")
        uSetting.SetValue("AC3", "EncoderVersion", "0.0.8.0")
        uSetting.SetValue("AC3", "EncoderPath", "\Encoder\Aften\")
        uSetting.SetValue("AC3", "EncoderLPath", rServer & "aften.exe")
        uSetting.SetValue("AC3", "Encoder2", "libaften.dll")
        uSetting.SetValue("AC3", "Encoder2Version", "0.0.8.0")
        uSetting.SetValue("AC3", "Encoder2Path", "\Encoder\Aften\")
        uSetting.SetValue("AC3", "Encoder2LPath", rServer & "libaften.dll")
        uSetting.SetValue("AC3", "Encoder3", "wavfilter.exe")
        uSetting.SetValue("AC3", "Encoder3Version", "0.0.8.0")
        uSetting.SetValue("AC3", "Encoder3Path", "\Encoder\Aften\")
        uSetting.SetValue("AC3", "Encoder3LPath", rServer & "wavfilter.exe")
        uSetting.SetValue("AC3", "Encoder4", "wavrms.exe")
        uSetting.SetValue("AC3", "Encoder4Version", "0.0.8.0")
        uSetting.SetValue("AC3", "Encoder4Path", "\Encoder\Aften\")
        uSetting.SetValue("AC3", "Encoder4LPath", rServer & "wavrms.exe")

        uSetting.SetValue("LPAC", "DLL", "gx_lpac.dll")
        uSetting.SetValue("LPAC", "DLLVersion", "4.0.0.5")
        uSetting.SetValue("LPAC", "DLLPath", rServer & "gx_lpac.dll")
        uSetting.SetValue("LPAC", "DLLLPath", "\")
        uSetting.SetValue("LPAC", "Encoder", "lpac.exe")
        uSetting.SetValue("LPAC", "EncoderVersion", "1.40.0.0")
        uSetting.SetValue("LPAC", "EncoderPath", "\Encoder\")
        uSetting.SetValue("LPAC", "EncoderLPath", rServer & "lpac.exe")
        uSetting.SetValue("LPAC", "Encoder2", "lpaccodec.dll")
        uSetting.SetValue("LPAC", "Encoder2Version", "3.0.8.0")
        uSetting.SetValue("LPAC", "Encoder2Path", "\Encoder\")
        uSetting.SetValue("LPAC", "Encoder2LPath", rServer & "lpaccodec.dll")
        uSetting.SetValue("LPAC", "Encoder3", "")
        uSetting.SetValue("LPAC", "Encoder3Version", "")
        uSetting.SetValue("LPAC", "Encoder3Path", "")
        uSetting.SetValue("LPAC", "Encoder3LPath", "")
        uSetting.SetValue("LPAC", "Encoder4", "")
        uSetting.SetValue("LPAC", "Encoder4Version", "")
        uSetting.SetValue("LPAC", "Encoder4Path", "")
        uSetting.SetValue("LPAC", "Encoder4LPath", "")

        uSetting.SetValue("Shorten", "DLL", "gx_shorten.dll")
        uSetting.SetValue("Shorten", "DLLVersion", "3.1.0.0")
        uSetting.SetValue("Shorten", "DLLPath", rServer & "gx_shorten.dll")
        uSetting.SetValue("Shorten", "DLLLPath", "\")
        uSetting.SetValue("Shorten", "Encoder", "shorten.exe")
        uSetting.SetValue("Shorten", "EncoderVersion", "3.6.1.0")
        uSetting.SetValue("Shorten", "EncoderPath", "\Encoder\")
        uSetting.SetValue("Shorten", "EncoderLPath", rServer & "shorten.exe")
        uSetting.SetValue("Shorten", "Encoder2", "")
        uSetting.SetValue("Shorten", "Encoder2Version", "")
        uSetting.SetValue("Shorten", "Encoder2Path", "")
        uSetting.SetValue("Shorten", "Encoder2LPath", "")
        uSetting.SetValue("Shorten", "Encoder3", "")
        uSetting.SetValue("Shorten", "Encoder3Version", "")
        uSetting.SetValue("Shorten", "Encoder3Path", "")
        uSetting.SetValue("Shorten", "Encoder3LPath", "")
        uSetting.SetValue("Shorten", "Encoder4", "")
        uSetting.SetValue("Shorten", "Encoder4Version", "")
        uSetting.SetValue("Shorten", "Encoder4Path", "")
        uSetting.SetValue("Shorten", "Encoder4LPath", "")

        ' Only the DLL keys and the first encoder's keys are written for this section; no Encoder2
        ' to Encoder4 keys are set, so for those getInfo gets whatever GetValue returns for keys
        ' never written here.
        uSetting.SetValue("TrueAudio", "DLL", "gx_tta.dll")
        uSetting.SetValue("TrueAudio", "DLLVersion", "2.0.0.1")
        uSetting.SetValue("TrueAudio", "DLLPath", rServer & "gx_tta.dll")
        uSetting.SetValue("TrueAudio", "DLLLPath", "\")
        uSetting.SetValue("TrueAudio", "Encoder", "tta.exe")
        uSetting.SetValue("TrueAudio", "EncoderVersion", "3.4.1.0")
        uSetting.SetValue("TrueAudio", "EncoderPath", "\Encoder\")
        uSetting.SetValue("TrueAudio", "EncoderLPath", rServer & "tta.exe")

        uSetting.SetValue("TAK", "DLL", "gx_tak.dll")
        uSetting.SetValue("TAK", "DLLVersion", "3.0.0.0")
        uSetting.SetValue("TAK", "DLLPath", rServer & "gx_tak.dll")
        uSetting.SetValue("TAK", "DLLLPath", "\")
        uSetting.SetValue("TAK", "Encoder", "takc.exe")
        uSetting.SetValue("TAK", "EncoderVersion", "2.2.0.0")
        uSetting.SetValue("TAK", "EncoderPath", "\Encoder\")
        uSetting.SetValue("TAK", "EncoderLPath", rServer & "takc.exe")
        uSetting.SetValue("TAK", "Encoder2", "")
        uSetting.SetValue("TAK", "Encoder2Version", "")
        uSetting.SetValue("TAK", "Encoder2Path", "")
        uSetting.SetValue("TAK", "Encoder2LPath", "")
        uSetting.SetValue("TAK", "Encoder3", "")
        uSetting.SetValue("TAK", "Encoder3Version", "")
        uSetting.SetValue("TAK", "Encoder3Path", "")
        uSetting.SetValue("TAK", "Encoder3LPath", "")
        uSetting.SetValue("TAK", "Encoder4", "")
        uSetting.SetValue("TAK", "Encoder4Version", "")
        uSetting.SetValue("TAK", "Encoder4Path", "")
        uSetting.SetValue("TAK", "Encoder4LPath", "")

        uSetting.SetValue("ALS", "DLL", "mf_als.dll")
        uSetting.SetValue("ALS", "DLLVersion", "2.0.0.1")
        uSetting.SetValue("ALS", "DLLPath", rServer & "mf_als.dll")
        uSetting.SetValue("ALS", "DLLLPath", "\")
        uSetting.SetValue("ALS", "Encoder", "mp4als.exe")
        uSetting.SetValue("ALS", "EncoderVersion", "17.0.0.0")
        uSetting.SetValue("ALS", "EncoderPath", "\Encoder\")
        uSetting.SetValue("ALS", "EncoderLPath", rServer & "mp4als.exe")
        uSetting.SetValue("ALS", "Encoder2", "")
        uSetting.SetValue("ALS", "Encoder2Version", "")
        uSetting.SetValue("ALS", "Encoder2Path", "")
        uSetting.SetValue("ALS", "Encoder2LPath", "")
        uSetting.SetValue("ALS", "Encoder3", "")
        uSetting.SetValue("ALS", "Encoder3Version", "")
        uSetting.SetValue("ALS", "Encoder3Path", "")
        uSetting.SetValue("ALS", "Encoder3LPath", "")
        uSetting.SetValue("ALS", "Encoder4", "")
        uSetting.SetValue("ALS", "Encoder4Version", "")
        uSetting.SetValue("ALS", "Encoder4Path", "")
        uSetting.SetValue("ALS", "Encoder4LPath", "")

        uSetting.SetValue("MP2", "DLL", "gx_mp2.dll")
        uSetting.SetValue("MP2", "DLLVersion", "2.0.0.1")
        uSetting.SetValue("MP2", "DLLPath", rServer & "gx_mp2.dll")
        uSetting.SetValue("MP2", "DLLLPath", "\")
        uSetting.SetValue("MP2", "Encoder", "toolame.exe")
        uSetting.SetValue("MP2", "EncoderVersion", "0.21.0.0")
        uSetting.SetValue("MP2", "EncoderPath", "\Encoder\")
        uSetting.SetValue("MP2", "EncoderLPath", rServer & "toolame.exe")
        uSetting.SetValue("MP2", "Encoder2", "")
        uSetting.SetValue("MP2", "Encoder2Version", "")
        uSetting.SetValue("MP2", "Encoder2Path", "")
        uSetting.SetValue("MP2", "Encoder2LPath", "")
        uSetting.SetValue("MP2", "Encoder3", "")
        uSetting.SetValue("MP2", "Encoder3Version", "")
        uSetting.SetValue("MP2", "Encoder3Path", "")
        uSetting.SetValue("MP2", "Encoder3LPath", "")
        uSetting.SetValue("MP2", "Encoder4", "")
        uSetting.SetValue("MP2", "Encoder4Version", "")
        uSetting.SetValue("MP2", "Encoder4Path", "")
        uSetting.SetValue("MP2", "Encoder4LPath", "")

        uSetting.SetValue("APE", "DLL", "gx_monkey.dll")
        uSetting.SetValue("APE", "DLLVersion", "2.0.0.1")
        uSetting.SetValue("APE", "DLLPath", rServer & "gx_monkey.dll")
        uSetting.SetValue("APE", "DLLLPath", "\")
        uSetting.SetValue("APE", "Encoder", "MAC.exe")
        uSetting.SetValue("APE", "EncoderVersion", "4.9.0.0")
        uSetting.SetValue("APE", "EncoderPath", "\Encoder\")
        uSetting.SetValue("APE", "EncoderLPath", rServer & "MAC.exe")
        uSetting.SetValue("APE", "Encoder2", "")
        uSetting.SetValue("APE", "Encoder2Version", "")
        uSetting.SetValue("APE", "Encoder2Path", "")
        uSetting.SetValue("APE", "Encoder2LPath", "")
        uSetting.SetValue("APE", "Encoder3", "")
        uSetting.SetValue("APE", "Encoder3Version", "")
        uSetting.SetValue("APE", "Encoder3Path", "")
        uSetting.SetValue("APE", "Encoder3LPath", "")
        uSetting.SetValue("APE", "Encoder4", "")
        uSetting.SetValue("APE", "Encoder4Version", "")
        uSetting.SetValue("APE", "Encoder4Path", "")
        uSetting.SetValue("APE", "Encoder4LPath", "")


        ' Second file, read back in getInfo through GetValues("Addin"). Some of its keys, such as
        ' SHN, TTA and WV, differ from the section names written above, and some, such as SPX,
        ' have no section at all, so an Addin key can't always be passed to getInfo as it stands.
        Dim uFormat As New Settings(My.Application.Info.DirectoryPath & "\UpdateEngine\ueformats.xml")

        ' Each Addin entry maps a short key to a longer name held as its value.
        uFormat.SetValue("Addin", "MPC", "MusePack")
        uFormat.SetValue("Addin", "OFR", "OptimFrog")
        uFormat.SetValue("Addin", "MP3", "MP3")
        uFormat.SetValue("Addin", "AC3", "AC3")
        uFormat.SetValue("Addin", "Flac", "FLAC")
        uFormat.SetValue("Addin", "LPAC", "LPAC")
        uFormat.SetValue("Addin", "APE", "Monkey's Audio")
        uFormat.SetValue("Addin", "MP2", "MP2")
        uFormat.SetValue("Addin", "OGG", "Ogg Vorbis")
        uFormat.SetValue("Addin", "OPUS", "Opus")
        uFormat.SetValue("Addin", "SHN", "Shorten")
        uFormat.SetValue("Addin", "SPX", "Speex")
        uFormat.SetValue("Addin", "TAK", "TAK")
        uFormat.SetValue("Addin", "TTA", "TTA")
        uFormat.SetValue("Addin", "WAV", "WAV")
        uFormat.SetValue("Addin", "WMA", "Windows Media Audio")
        uFormat.SetValue("Addin", "WV", "WavPack")
        uFormat.SetValue("Addin", "ALS", "Apple Lossless")
        uFormat.SetValue("Addin", "AAC", "Advanced Audio Coding")

        ' The three plugin sections map each name to itself, and none of them has a matching
        ' section in uesetting.xml.
        uFormat.SetValue("PePlugin", "lossyWav", "lossyWav")

        uFormat.SetValue("PrePlugin", "wavGain", "wavGain")
        uFormat.SetValue("PrePlugin", "replyGain", "replyGain")

        uFormat.SetValue("PostPlugin", "postTagger", "postTagger")

    End Sub

End Class
