''' <summary>
''' Creates each language pack by reflection through ILanguage and checks the name, code and image
''' from GetLanguageInfo, its text for btnAbout, and Nothing for a key it lacks.
''' </summary>
Public Class LanguageTests

    <Theory>
    <InlineData(GetType(Localization.Indonesian.IndonesianLanguage), "Indonese", "in-In", "Tentang")>
    <InlineData(GetType(Localization.Urdu.LanguageProvider), "Urdu", "pk-PK", "کے بارے میں")>
    Sub PackGivesItsInfoAndItsTexts(ByVal t As Type, ByVal language As String, ByVal code As String, ByVal about As String)
        Dim pack As AddIns.Interfaces.ILanguage = CType(Activator.CreateInstance(t), AddIns.Interfaces.ILanguage)
        Dim info As AddIns.Interfaces.ILanguage.lanInfo = pack.GetLanguageInfo()
        Assert.Equal(language, info.Language)
        Assert.Equal(code, info.Code)
        Assert.NotNull(info.img)
        Assert.Equal(about, pack.GetResource("btnAbout"))
        Assert.Null(pack.GetResource("noSuchKey"))
    End Sub

End Class
