' Plays audio files chosen in a list view through the BASS library and its add-on decoders.
' StartPlay reads the selected file, calls StopPlayer to tear down any earlier playback,
' initializes BASS on the default device, picks a decoder by file extension and starts the
' channel. A timer then turns the channel position into a percentage on the progress bar.
' StopPlayer frees the stream and releases BASS, so each play cycle initializes the library again.
' Previous and Next move the selection with wraparound and restart playback, while Pause toggles
' the channel through isPaused.
Option Explicit On
Option Infer Off

Imports Un4seen.Bass
Imports Un4seen.Bass.AddOn.Wma
Imports Un4seen.Bass.AddOn.Aac
Imports Un4seen.Bass.AddOn.Winamp
Imports Un4seen.Bass.AddOn.Flac
Imports Un4seen.Bass.AddOn.Mpc
Imports Un4seen.Bass.AddOn.Ofr
Imports Un4seen.Bass.AddOn.Tta
Imports Un4seen.Bass.AddOn.Wv
Imports Un4seen.Bass.AddOn.Ape
Imports Un4seen.Bass.AddOn.Spx
Imports Un4seen.Bass.AddOn.Cd
Imports Un4seen.Bass.AddOn.Opus

Public Class player

  'Player Control Variables
  Dim isPaused As Boolean = False
  ''' <summary>
  ''' pausePosition holds the channel position in bytes, captured when pausing; StartPlay resets it
  ''' and isPaused.
  ''' </summary>
  Dim pausePosition As Integer = 0

  ''' <summary>
  ''' strm is the handle of the current stream, where 0 means none; StartPlay, StopPlayer, the timer
  ''' and the pause button all use it.
  ''' </summary>
  Dim strm As Integer
  Dim waPlugIns() As String
  Dim waPlugIn As String
  Dim waExt As String
  Dim wavHandle As Integer
  Dim mFile As System.IO.FileInfo
  Dim mExt As String = ""
  ''' <summary>
  ''' StopPlayer does the Winamp plugin cleanup only when waHandle is non-zero.
  ''' </summary>
  Dim waHandle As Integer

  Private Sub player_FormClosing(ByVal sender As Object, _
          ByVal e As System.Windows.Forms.FormClosingEventArgs) _
          Handles Me.FormClosing

    ' Closing the window stops playback and releases BASS, so the output device is not held after
    ' the form is gone.
    StopPlayer()

  End Sub

  Private Sub player_Load(ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles MyBase.Load

    ' Registration runs once on load, before any BASS call made by StartPlay.
    BassNet.Registration("registration@mail.example", _
                         "YOUR-BASSNET-REGISTRATION-KEY")

  End Sub

  Public Sub StartPlay(Optional ByVal myIndex As Integer = 0)

    Dim myError As String
    Dim myFile As String
    Dim myDevice As Guid

    ' The file comes from the first selected list item, not from myIndex; with no item selected
    ' nothing is played.
    If Me.lvFiles.SelectedItems.Count = 0 Then Exit Sub
    myFile = Me.lvFiles.SelectedItems.Item(0).Text
    mFile = My.Computer.FileSystem.GetFileInfo(myFile)
    ' The extension keeps its leading dot and is lowercased, so ".MP3" matches the ".mp3" case
    ' below.
    mExt = LCase(mFile.Extension)

    ' StopPlayer ends with BASS_Free, so BASS_Init below starts from an uninitialized library; a
    ' second init without a free would fail.
    StopPlayer()

    'Init Bass
    If Not Bass.BASS_Init(-1, 44100, BASSInit.BASS_DEVICE_DEFAULT, _
                          IntPtr.Zero, myDevice) Then
      lblFileStatus.Text = "Error init device."
      Exit Sub
    End If

    'Get actual stream handle 
    strm = 0

    ' An extension not listed here leaves strm at 0, which leads to the error message below.
    Select Case mExt

      Case ".mp3", ".mp2", ".mp1", ".wav", ".aiff", ".ogg"

        ' Core BASS decodes these formats, and the add-ons handle the rest. BASS_STREAM_PRESCAN
        ' scans the whole file so the length used by the timer is exact.
        strm = Bass.BASS_StreamCreateFile(myFile, 0, 0, _
                      BASSFlag.BASS_STREAM_PRESCAN)

      Case ".flac"

        strm = BassFlac.BASS_FLAC_StreamCreateFile(myFile, 0, 0, _
                 BASSFlag.BASS_STREAM_PRESCAN)

      Case ".mpc", ".mpp", ".mp+"

        strm = BassMpc.BASS_MPC_StreamCreateFile(myFile, 0, 0, _
                 BASSFlag.BASS_STREAM_PRESCAN)

      Case ".ofr", ".ofs"

        strm = BassOfr.BASS_OFR_StreamCreateFile(myFile, 0, 0, _
                 BASSFlag.BASS_STREAM_PRESCAN)

      Case ".tta"

        strm = BassTta.BASS_TTA_StreamCreateFile(myFile, 0, 0, _
                 BASSFlag.BASS_STREAM_PRESCAN)

      Case ".wv"

        strm = BassWv.BASS_WV_StreamCreateFile(myFile, 0, 0, _
                   BASSFlag.BASS_STREAM_PRESCAN)

      Case ".mp4", ".aac", ".m4a"

        strm = BassAac.BASS_AAC_StreamCreateFile(myFile, 0, 0, _
                 BASSFlag.BASS_STREAM_PRESCAN)

      Case ".ape", ".apl"

        strm = BassApe.BASS_APE_StreamCreateFile(myFile, 0, 0, _
                 BASSFlag.BASS_STREAM_PRESCAN)

      Case ".wma", ".wmv"

        strm = BassWma.BASS_WMA_StreamCreateFile(myFile, 0, 0, _
               BASSFlag.BASS_STREAM_PRESCAN)

      Case ".spx"

        strm = BassSpx.BASS_SPX_StreamCreateFile(myFile, 0, 0, _
               BASSFlag.BASS_STREAM_PRESCAN)

      Case ".cda"

        ' The CD add-on's call takes no offset or length arguments.
        strm = BassCd.BASS_CD_StreamCreateFile(myFile, _
                 BASSFlag.BASS_STREAM_PRESCAN)

      Case ".opus"

        strm = BassOpus.BASS_OPUS_StreamCreateFile(myFile, 0, 0, _
       BASSFlag.BASS_STREAM_PRESCAN)

    End Select

    ' When no stream was created, BASS stays initialized until the next StopPlayer.
    If strm = 0 Then
      lblFileStatus.Text = "Error during play ..."
      Exit Sub
    End If

    Bass.BASS_ChannelPlay(strm, False)

    ' The timer tick updates the progress bar only while playback runs.
    Timer1.Enabled = True
    isPaused = False
    pausePosition = 0

    lblFileStatus.Text = "Play file: " & myFile

  End Sub

  Sub StopPlayer()

    Bass.BASS_ChannelStop(strm)

    ' The stream is freed before its Winamp plugin is unloaded.
    If waHandle <> 0 Then
      Bass.BASS_StreamFree(strm)
      BassWinamp.BASS_WINAMP_UnloadPlugin(waHandle)
      BassWinamp.FreeMe()
    End If

    'Close Bass
    Bass.BASS_StreamFree(strm)
    Bass.BASS_Stop()
    Bass.BASS_Free()

    ' Stopping the timer before resetting the bar keeps a late tick from overwriting the 0.
    Timer1.Enabled = False
    prgFile.Value = 0

  End Sub

  ' Timer tick.
  Private Sub Timer1_Tick(ByVal sender As Object, _
          ByVal e As System.EventArgs) Handles Timer1.Tick

    Dim bLength As Integer = 0
    Dim bPos As Integer = 0
    Dim perc As Integer = 0

    ' Length and position are both in bytes, so their ratio is the fraction played.
    bLength = CInt(Bass.BASS_ChannelGetLength(strm))
    bPos = CInt(Bass.BASS_ChannelGetPosition(strm))
    ' For example, a length of 4,000,000 and a position of 1,000,000 give 25.
    perc = CInt(bPos / bLength * 100)
    prgFile.Value = perc

  End Sub

  Private Sub ToolStripButton1_Click(ByVal sender As System.Object, _
              ByVal e As System.EventArgs) Handles ToolStripButton1.Click

    StartPlay()

  End Sub

  Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click

    StopPlayer()

  End Sub

  Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.Click

    Dim actIndex As Integer

    If Me.lvFiles.SelectedItems.Count = 0 Then Exit Sub
    ' Only the first selected item counts as the current track.
    actIndex = Me.lvFiles.SelectedItems(0).Index

    ' From the first item the selection wraps to the last. Afterwards only the new item is
    ' selected, and StartPlay reads that item.
    If actIndex = 0 Then
      Me.lvFiles.Items.Item(lvFiles.Items.Count - 1).Selected = True
      Me.lvFiles.Items.Item(actIndex).Selected = False
    Else
      Me.lvFiles.Items.Item(actIndex - 1).Selected = True
      Me.lvFiles.Items.Item(actIndex).Selected = False
    End If

    isPaused = False
    StopPlayer()
    Me.StartPlay()

  End Sub

  Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click

    Dim actIndex As Integer

    If Me.lvFiles.SelectedItems.Count = 0 Then Exit Sub
    actIndex = Me.lvFiles.SelectedItems(0).Index

    ' From the last item the selection wraps to the first; with 5 items, index 4 goes to 0.
    If actIndex = lvFiles.Items.Count - 1 Then
      Me.lvFiles.Items.Item(actIndex).Selected = False
      Me.lvFiles.Items.Item(0).Selected = True

    Else

      Me.lvFiles.Items.Item(actIndex + 1).Selected = True
      Me.lvFiles.Items.Item(actIndex).Selected = False

    End If

    isPaused = False
    StopPlayer()
    Me.StartPlay()

  End Sub

  Private Sub btnPause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPause.Click

    ' BASS_ChannelPlay with False resumes a paused channel from where it stopped instead of
    ' restarting it.
    If isPaused Then
      Bass.BASS_ChannelPlay(strm, False)
      isPaused = False
    Else
      Bass.BASS_ChannelPause(strm)
      isPaused = True
      pausePosition = CInt(Bass.BASS_ChannelGetPosition(strm))
    End If

  End Sub

  Private Sub ToolStripButton6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click

    Dim actText As String

    actText = "PelraVex Transcoder Mini Player Plugin" & vbLf
    actText &= "(C) 2007-2012 by Max Beispiel" & vbLf
    actText &= "All rights reserved" & vbLf

    MsgBox(actText, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "About")

  End Sub

  ''' <summary>
  ''' Changing the selection alone does not start playback; only the buttons call StartPlay.
  ''' </summary>
  Private Sub lvFiles_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvFiles.SelectedIndexChanged

  End Sub

End Class
