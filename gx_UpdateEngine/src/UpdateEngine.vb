Imports System.Net
Imports System.IO

Public Class UpdateEngine
    Dim rServer As String = "http://updates.example/"

    ''' <summary>
    ''' Runs when the form loads: fetches the server version data, builds the list with one row per
    ''' codec DLL and one per named encoder, then marks outdated rows red and reports when none are
    ''' found.
    ''' </summary>
    Private Sub UpdateEngine_Load(sender As Object, e As EventArgs) Handles Me.Load
        'Versionsvergleich aufrufen
        'ListBox befüllen
        Dim CodecName As String
        Dim myUpdate As New cUpdateKernel

        'Temporäre Serverversion löschen, falls vorhanden.
        If (New IO.FileInfo(My.Computer.FileSystem.SpecialDirectories.Temp & "\uesetting.xml")).Exists Then
            ' The temp copy of uesetting.xml is removed here before the server version is fetched,
            ' and again once the check is done.
            Kill(My.Computer.FileSystem.SpecialDirectories.Temp & "\uesetting.xml")
        End If


        ' If the server data cannot be read, the form is closed and no rows are built.
        If myUpdate.GetServerVersion() = False Then
            MsgBox("Can't access the server config.", MsgBoxStyle.Critical, "Error")
            Me.Close()
        Else
            ' Zeilen für einzelne Dateien muss erstellt werden
            Dim CodecNames() As String = {"MPC", "OFR", "MP3", "AAC", "FLAC", "OGG", "WavPack", "Opus", "AC3", "LPAC", "Shorten", "TrueAudio", "TAK", "ALS", "MP2", "APE"}

            ' Each row's sub-items are added in a fixed order: file name (1), local version (2),
            ' server version (3), download link (4) and config key (5). AnalyzeVersions and
            ' btnUpdate_Click read the sub-items by these indexes, so the order must stay the
            ' same.
            For Each CodecName In CodecNames
                Dim Codec As cUpdateKernel.ueFileInfo

                Codec = myUpdate.getInfo(CodecName)
                Dim ListViewContent As ListViewItem

                ' DLL-Zeile anlegen
                ListViewContent = New ListViewItem
                ListViewContent.Text = CodecName
                ' A DLL row is always added, even when its fields are empty. Encoder rows below
                ' are added only when that encoder's name is not empty.
                ListViewContent.SubItems.Add(Codec.DLL)
                ListViewContent.SubItems.Add(Codec.DLLVersion)
                ListViewContent.SubItems.Add(Codec.DLLServer)
                ListViewContent.SubItems.Add(Codec.DLLPath)
                ListViewContent.SubItems.Add("DLLVersion")
                ' The Tag holds the folder part of the local target path. btnUpdate_Click puts it
                ' between the application directory and the file name.
                ListViewContent.Tag = Codec.DLLLPath
                lvVersion.Items.Add(ListViewContent)

                ' Encoder1-Zeile anlegen
                If Not Codec.Encoder = "" Then
                    ListViewContent = New ListViewItem
                    With ListViewContent
                        .Text = CodecName
                        .SubItems.Add(Codec.Encoder)
                        .SubItems.Add(Codec.EncoderVersion)
                        .SubItems.Add(Codec.EncoderServer)
                        .SubItems.Add(Codec.EncoderLPath)
                        .SubItems.Add("EncoderVersion")
                        ListViewContent.Tag = Codec.EncoderPath
                    End With
                    lvVersion.Items.Add(ListViewContent)
                End If

                ' Encoder2-Zeile anlegen
                If Not Codec.Encoder2 = "" Then
                    ListViewContent = New ListViewItem
                    With ListViewContent
                        .Text = CodecName
                        .SubItems.Add(Codec.Encoder2)
                        .SubItems.Add(Codec.Encoder2Version)
                        .SubItems.Add(Codec.Encoder2Server)
                        .SubItems.Add(Codec.Encoder2LPath)
                        .SubItems.Add("Encoder2Version")
                        ListViewContent.Tag = Codec.Encoder2Path
                    End With
                    lvVersion.Items.Add(ListViewContent)
                End If

                ' Encoder3-Zeile anlegen
                If Not Codec.Encoder3 = "" Then
                    ListViewContent = New ListViewItem
                    With ListViewContent
                        .Text = CodecName
                        .SubItems.Add(Codec.Encoder3)
                        .SubItems.Add(Codec.Encoder3Version)
                        .SubItems.Add(Codec.Encoder3Server)
                        .SubItems.Add(Codec.Encoder3LPath)
                        .SubItems.Add("Encoder3Version")
                        ListViewContent.Tag = Codec.Encoder3Path
                    End With
                    lvVersion.Items.Add(ListViewContent)
                End If

                ' Encoder4-Zeile anlegen
                If Not Codec.Encoder4 = "" Then
                    ListViewContent = New ListViewItem
                    With ListViewContent
                        .Text = CodecName
                        .SubItems.Add(Codec.Encoder4)
                        .SubItems.Add(Codec.Encoder4Version)
                        .SubItems.Add(Codec.Encoder4Server)
                        .SubItems.Add(Codec.Encoder4LPath)
                        .SubItems.Add("Encoder4Version")
                        ListViewContent.Tag = Codec.Encoder4Path
                    End With
                    lvVersion.Items.Add(ListViewContent)
                End If
            Next

            ' Dateien analysieren und auf Updates prüfen
            AnalyzeVersions()

            Dim currentLine As ListViewItem
            Dim i As Int64 = 0

            ' AnalyzeVersions has marked outdated rows red, so counting the red rows gives the
            ' number of available updates.
            For Each currentLine In lvVersion.Items
                If currentLine.ForeColor = Color.Red Then
                    i = i + 1
                End If
            Next

            ' "No Updates found." is shown only when no row was marked red.
            If i > 0 Then

            Else
                status.Text = "No Updates found."
            End If

            Try
                'Temporäre Datei mit aktueller Version vom Server löschen
                Kill(My.Computer.FileSystem.SpecialDirectories.Temp & "\uesetting.xml")
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Updates only the rows shown in red, one after another on the UI thread.
    ''' </summary>
    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click
        'Updates durchführen
        Dim currentLine As ListViewItem
        Dim myfile As String
        Dim success As Boolean

        For Each currentLine In lvVersion.Items
            If currentLine.ForeColor = Color.Red Then
                ' The local target is the application directory, then the row's Tag, then the file
                ' name. For example, a Tag of "\codecs\" and a file "x.dll" give
                ' "<appdir>\codecs\x.dll".
                myfile = My.Application.Info.DirectoryPath & currentLine.Tag & currentLine.SubItems.Item(1).Text
                success = UpdateFile(currentLine.SubItems.Item(4).Text, myfile)

                ' Write local config; a failed download leaves the row red and the old version
                If success Then
                    Dim WriteConfig As New cUpdateKernel
                    ' The local config is written only after a successful download. It records the
                    ' codec name, the key name from column 5 and the server version.
                    WriteConfig.WriteXMLFile(currentLine.Text, currentLine.SubItems.Item(5).Text, currentLine.SubItems.Item(3).Text)

                    currentLine.ForeColor = Color.Black
                    ' Copying the server version into the local column and setting the row back to
                    ' black means a second click skips this row.
                    currentLine.SubItems.Item(2).Text = currentLine.SubItems.Item(3).Text
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns False if the download reports failure or throws, and True otherwise. Callers never
    ''' see an exception.
    ''' </summary>
    Public Function UpdateFile(mSource As String, mDest As String) As Boolean
        'Einzeldatei mit Hilfe eines Downloadlinks über Http aktualisieren
        Try
            If Not dwlByLink(mSource, mDest) Then
                Return False
            End If

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Compares the local and server versions of every row as dotted numbers. Rows whose server
    ''' version is higher are checked and coloured red.
    ''' </summary>
    Private Sub AnalyzeVersions()
        'Überprüft, ob eine aktuellere Version vorliegt
        Dim currentLine As ListViewItem
        Dim ServerV(), LocalV() As String


        For Each currentLine In lvVersion.Items
            ' An empty server version stops the whole check, so the rows after it stay unmarked.
            If currentLine.SubItems.Item(3).Text = "" Then
                MsgBox("No connection to server.", MsgBoxStyle.Critical, "Error")
                Exit For
            End If
            ' Each version needs at least four dot-separated numeric parts, because parts 0 to 3
            ' are read below.
            LocalV = currentLine.SubItems.Item(2).Text.Split("."c)
            ServerV = currentLine.SubItems.Item(3).Text.Split("."c)

            For i As Integer = 0 To 3
                If CLng(LocalV(i)) < CLng(ServerV(i)) Then
                    currentLine.Checked = True
                    currentLine.ForeColor = Color.Red
                    i = 3
                ElseIf CLng(LocalV(i)) = CLng(ServerV(i)) Then

                ElseIf CLng(LocalV(i)) > CLng(ServerV(i)) Then
                    'Korruptes Update. Sollte eigentlich nicht möglich sein, trotzdem berücksichtigen.
                    i = 3
                End If
            Next
        Next
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Downloads myLink into myFile. The data goes to a ".part" file first, and that file replaces
    ''' the target only after the whole reply has been written.
    ''' </summary>
    Public Function dwlByLink(myLink As String, myFile As String) As Boolean
        'Updates über den Updatelink herunterladen.

        Try
            Dim WebReq As WebRequest = WebRequest.Create(myLink)
            Using WebRes As WebResponse = WebReq.GetResponse()
                Dim resStream As Stream = WebRes.GetResponseStream()
                Dim resReader As New BinaryReader(resStream)
                ' Written beside the target first, so a failed download leaves the old file as it was.
                Using partFile As New FileStream(myFile & ".part", FileMode.Create)
                    ' ContentLength gives the byte count that the loop below reads one byte at a
                    ' time, reporting progress after each byte.
                    Dim length As Long = WebRes.ContentLength
                    Dim lastPercent As Long

                    For i As Long = 1 To WebRes.ContentLength
                        partFile.WriteByte(resReader.ReadByte())
                        lastPercent = Progress(i, length, lastPercent)
                    Next
                    ' Without a content length (-1) the reply is copied to its end.
                    If length = -1 Then resStream.CopyTo(partFile)

                    partFile.Flush()
                    partFile.Close()
                End Using
                WebRes.Close()
            End Using
            ' The overwrite flag True lets the finished download replace an existing file with the
            ' same name.
            My.Computer.FileSystem.MoveFile(myFile & ".part", myFile, True)
            dlBar.Value = 0

            Return True 'Download complete
        Catch ex As Exception
            ' On any error the partial file is removed and False is returned, and the target file
            ' is not touched.
            If File.Exists(myFile & ".part") Then File.Delete(myFile & ".part")
            Return False 'Download failed
        End Try
    End Function
    ''' <summary>
    ''' Moves the progress bar and byte label forward and returns the current percentage, which the
    ''' caller passes back in as oldValue next time.
    ''' </summary>
    Public Function Progress(mBytes As Long, mLength As Long, oldValue As Long) As Long
        ' The percentage is rounded to a whole number. For example, 512 of 2048 bytes gives 25,
        ' and 20 of 2048 gives 0.98, which rounds to 1.
        Dim percent As Long = CLng(mBytes / mLength * 100)

        For i As Integer = 1 To 100 Step 5
            ' The display changes only when the percentage has risen above the last returned
            ' value. With 2048 bytes, bytes 21 to 30 all round to 1, so they cause no redraw.
            If percent > oldValue Then
                dlBar.Value = CInt(percent)

                lblBytes.Text = mBytes & " / " & mLength
                ' The label is repainted at once because the download runs on the UI thread, which
                ' would otherwise not redraw until the download ends.
                lblBytes.Update()
            End If
        Next

        Return percent
    End Function
End Class
