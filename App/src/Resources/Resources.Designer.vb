Option Strict On
Option Explicit On


Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("evvoBex.Russian.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property _AllSupportedFormats() As String
            Get
                Return ResourceManager.GetString("_AllSupportedFormats", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _btnSelectAll() As String
            Get
                Return ResourceManager.GetString("_btnSelectAll", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _btnSelectNone() As String
            Get
                Return ResourceManager.GetString("_btnSelectNone", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _ErrorPerformingAddin() As String
            Get
                Return ResourceManager.GetString("_ErrorPerformingAddin", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _fiDown() As String
            Get
                Return ResourceManager.GetString("_fiDown", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _fiInfo() As String
            Get
                Return ResourceManager.GetString("_fiInfo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _fiUp() As String
            Get
                Return ResourceManager.GetString("_fiUp", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _ribControl() As String
            Get
                Return ResourceManager.GetString("_ribControl", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _ribLanguage() As String
            Get
                Return ResourceManager.GetString("_ribLanguage", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _ribPlayer() As String
            Get
                Return ResourceManager.GetString("_ribPlayer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _ribSettings() As String
            Get
                Return ResourceManager.GetString("_ribSettings", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _ribSkin() As String
            Get
                Return ResourceManager.GetString("_ribSkin", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _SelectFilesFirst() As String
            Get
                Return ResourceManager.GetString("_SelectFilesFirst", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _SelectOutputFolder() As String
            Get
                Return ResourceManager.GetString("_SelectOutputFolder", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnAbout() As String
            Get
                Return ResourceManager.GetString("btnAbout", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnAboutAddins() As String
            Get
                Return ResourceManager.GetString("btnAboutAddins", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnAboutLanguage() As String
            Get
                Return ResourceManager.GetString("btnAboutLanguage", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnAboutPlugins() As String
            Get
                Return ResourceManager.GetString("btnAboutPlugins", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnAboutPostPlugins() As String
            Get
                Return ResourceManager.GetString("btnAboutPostPlugins", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnAddFiles() As String
            Get
                Return ResourceManager.GetString("btnAddFiles", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnAddinConfig() As String
            Get
                Return ResourceManager.GetString("btnAddinConfig", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnBack() As String
            Get
                Return ResourceManager.GetString("btnBack", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnCancel() As String
            Get
                Return ResourceManager.GetString("btnCancel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnCancelTag() As String
            Get
                Return ResourceManager.GetString("btnCancelTag", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnClearList() As String
            Get
                Return ResourceManager.GetString("btnClearList", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnConfigAddins() As String
            Get
                Return ResourceManager.GetString("btnConfigAddins", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnConfigPlugins() As String
            Get
                Return ResourceManager.GetString("btnConfigPlugins", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnConfigPostPlugins() As String
            Get
                Return ResourceManager.GetString("btnConfigPostPlugins", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnCover() As String
            Get
                Return ResourceManager.GetString("btnCover", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnEditTag() As String
            Get
                Return ResourceManager.GetString("btnEditTag", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnExit() As String
            Get
                Return ResourceManager.GetString("btnExit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnNext() As String
            Get
                Return ResourceManager.GetString("btnNext", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnPause() As String
            Get
                Return ResourceManager.GetString("btnPause", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnPlay() As String
            Get
                Return ResourceManager.GetString("btnPlay", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnPost2Config() As String
            Get
                Return ResourceManager.GetString("btnPost2Config", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnPostConfig() As String
            Get
                Return ResourceManager.GetString("btnPostConfig", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnPre2Config() As String
            Get
                Return ResourceManager.GetString("btnPre2Config", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnPreConfig() As String
            Get
                Return ResourceManager.GetString("btnPreConfig", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnQuickAdd() As String
            Get
                Return ResourceManager.GetString("btnQuickAdd", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnRemoveFiles() As String
            Get
                Return ResourceManager.GetString("btnRemoveFiles", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnSave() As String
            Get
                Return ResourceManager.GetString("btnSave", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnSaveTag() As String
            Get
                Return ResourceManager.GetString("btnSaveTag", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnSettings() As String
            Get
                Return ResourceManager.GetString("btnSettings", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnStart() As String
            Get
                Return ResourceManager.GetString("btnStart", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnStop() As String
            Get
                Return ResourceManager.GetString("btnStop", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btnStop1() As String
            Get
                Return ResourceManager.GetString("btnStop1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property chkLastDirectory() As String
            Get
                Return ResourceManager.GetString("chkLastDirectory", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property chkOpenDestFolder() As String
            Get
                Return ResourceManager.GetString("chkOpenDestFolder", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property chkSaveLastUsed() As String
            Get
                Return ResourceManager.GetString("chkSaveLastUsed", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property chkUseFacebook() As String
            Get
                Return ResourceManager.GetString("chkUseFacebook", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property chkUseTwitter() As String
            Get
                Return ResourceManager.GetString("chkUseTwitter", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colAddins() As String
            Get
                Return ResourceManager.GetString("colAddins", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colAuthor() As String
            Get
                Return ResourceManager.GetString("colAuthor", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colFormat() As String
            Get
                Return ResourceManager.GetString("colFormat", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colLanguage() As String
            Get
                Return ResourceManager.GetString("colLanguage", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colPlugin() As String
            Get
                Return ResourceManager.GetString("colPlugin", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colPostPlugin() As String
            Get
                Return ResourceManager.GetString("colPostPlugin", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colPostProcess() As String
            Get
                Return ResourceManager.GetString("colPostProcess", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colProcess() As String
            Get
                Return ResourceManager.GetString("colProcess", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property columnFile() As String
            Get
                Return ResourceManager.GetString("columnFile", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property columnSize() As String
            Get
                Return ResourceManager.GetString("columnSize", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property groupFile() As String
            Get
                Return ResourceManager.GetString("groupFile", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property groupFiles() As String
            Get
                Return ResourceManager.GetString("groupFiles", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property groupNoneMpeg() As String
            Get
                Return ResourceManager.GetString("groupNoneMpeg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property groupOptions() As String
            Get
                Return ResourceManager.GetString("groupOptions", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property groupOverwriteSettings() As String
            Get
                Return ResourceManager.GetString("groupOverwriteSettings", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property groupProgress() As String
            Get
                Return ResourceManager.GetString("groupProgress", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property groupTag() As String
            Get
                Return ResourceManager.GetString("groupTag", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property groupTagMpeg() As String
            Get
                Return ResourceManager.GetString("groupTagMpeg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property hdrExtension() As String
            Get
                Return ResourceManager.GetString("hdrExtension", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property hdrFielname() As String
            Get
                Return ResourceManager.GetString("hdrFielname", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property hdrSize() As String
            Get
                Return ResourceManager.GetString("hdrSize", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property image() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("image", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property lblAddin() As String
            Get
                Return ResourceManager.GetString("lblAddin", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblAlbum() As String
            Get
                Return ResourceManager.GetString("lblAlbum", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblArtist() As String
            Get
                Return ResourceManager.GetString("lblArtist", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblComment() As String
            Get
                Return ResourceManager.GetString("lblComment", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblDefaultLanguage() As String
            Get
                Return ResourceManager.GetString("lblDefaultLanguage", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblFBMsg() As String
            Get
                Return ResourceManager.GetString("lblFBMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblFileProgress() As String
            Get
                Return ResourceManager.GetString("lblFileProgress", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblGenre() As String
            Get
                Return ResourceManager.GetString("lblGenre", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblHeader() As String
            Get
                Return ResourceManager.GetString("lblHeader", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblHeaderTag() As String
            Get
                Return ResourceManager.GetString("lblHeaderTag", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblInputPath() As String
            Get
                Return ResourceManager.GetString("lblInputPath", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblLeftChannel() As String
            Get
                Return ResourceManager.GetString("lblLeftChannel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblOutputPath() As String
            Get
                Return ResourceManager.GetString("lblOutputPath", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblOutputPath1() As String
            Get
                Return ResourceManager.GetString("lblOutputPath1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblPostProcessor() As String
            Get
                Return ResourceManager.GetString("lblPostProcessor", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblPrePorcessor() As String
            Get
                Return ResourceManager.GetString("lblPrePorcessor", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblRightChannel() As String
            Get
                Return ResourceManager.GetString("lblRightChannel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblStandard() As String
            Get
                Return ResourceManager.GetString("lblStandard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblTempPath() As String
            Get
                Return ResourceManager.GetString("lblTempPath", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblTitle() As String
            Get
                Return ResourceManager.GetString("lblTitle", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblTrack() As String
            Get
                Return ResourceManager.GetString("lblTrack", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblTwitterMsg() As String
            Get
                Return ResourceManager.GetString("lblTwitterMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblVariables() As String
            Get
                Return ResourceManager.GetString("lblVariables", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblWholeList() As String
            Get
                Return ResourceManager.GetString("lblWholeList", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lblYear() As String
            Get
                Return ResourceManager.GetString("lblYear", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property mainFile() As String
            Get
                Return ResourceManager.GetString("mainFile", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property mainFileInfo() As String
            Get
                Return ResourceManager.GetString("mainFileInfo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property mainInfo() As String
            Get
                Return ResourceManager.GetString("mainInfo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property mainLevel() As String
            Get
                Return ResourceManager.GetString("mainLevel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property mainTranscoder() As String
            Get
                Return ResourceManager.GetString("mainTranscoder", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MeTagEditor() As String
            Get
                Return ResourceManager.GetString("MeTagEditor", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property optFilename0() As String
            Get
                Return ResourceManager.GetString("optFilename0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property optFilename1() As String
            Get
                Return ResourceManager.GetString("optFilename1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property optFilename2() As String
            Get
                Return ResourceManager.GetString("optFilename2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property optOverwrite0() As String
            Get
                Return ResourceManager.GetString("optOverwrite0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property optOverwrite1() As String
            Get
                Return ResourceManager.GetString("optOverwrite1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property optOverwrite2() As String
            Get
                Return ResourceManager.GetString("optOverwrite2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property optOverwrite3() As String
            Get
                Return ResourceManager.GetString("optOverwrite3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tabAddin() As String
            Get
                Return ResourceManager.GetString("tabAddin", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tabImage() As String
            Get
                Return ResourceManager.GetString("tabImage", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tabLanguage() As String
            Get
                Return ResourceManager.GetString("tabLanguage", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tabNaming() As String
            Get
                Return ResourceManager.GetString("tabNaming", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tabPath() As String
            Get
                Return ResourceManager.GetString("tabPath", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tabPostPlugins() As String
            Get
                Return ResourceManager.GetString("tabPostPlugins", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tabPrePlugin() As String
            Get
                Return ResourceManager.GetString("tabPrePlugin", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property tabTag() As String
            Get
                Return ResourceManager.GetString("tabTag", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
