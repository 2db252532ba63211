''' <summary>
''' The channel modes in the order of cmbChannels' entries, so MP3_Channels (its index) is one of them.
''' </summary>
Public Enum ChannelTypes
    Mono
    Stereo
    JointStereo
    ForcedStereo
    Auto
End Enum
