' Turns the ESPRIT host's language setting into a .NET CultureInfo. Connect.OnConnection assigns
' the result to the resource culture, so localized strings follow the host's language. Each
' culture is built from an integer identifier held in the nested CultureLCID enum.
Imports EspritConstants
Imports System.Globalization

Class ESPRITResouceUtility
   ''' <summary>
   ''' Each call builds and returns a new CultureInfo from the CultureLCID value that matches the
   ''' language, so callers never share one instance.
   ''' </summary>
   Friend Shared Function GetCultureFromEspLanguage(ByVal EspritLanguageId As EspritConstants.espLanguage) As CultureInfo
        Select Case EspritLanguageId
            Case espLanguage.espEnglish
                Return New CultureInfo(CultureLCID.English)
            Case espLanguage.espFrench
                Return New CultureInfo(CultureLCID.French)
            Case espLanguage.espItalian
                Return New CultureInfo(CultureLCID.Italian)
            Case espLanguage.espCzech
                Return New CultureInfo(CultureLCID.Czech)
            Case espLanguage.espSpanish
                Return New CultureInfo(CultureLCID.Spanish)
            Case espLanguage.espKorean
                Return New CultureInfo(CultureLCID.Korean)
            Case espLanguage.espJapanese
                Return New CultureInfo(CultureLCID.Japanese)
            Case espLanguage.espChinese_Taiwan
                Return New CultureInfo(CultureLCID.Chinese_Taiwan)
            Case espLanguage.espChinese_PeoplesRepublicofChina
                Return New CultureInfo(CultureLCID.Chinese_PeoplesRepublicofChina)
            Case espLanguage.espPolish
                Return New CultureInfo(CultureLCID.Polish)
            Case espLanguage.espGerman
                Return New CultureInfo(CultureLCID.German)
            Case espLanguage.espSwedish
                Return New CultureInfo(CultureLCID.Swedish)
            Case espLanguage.espTurkish
                Return New CultureInfo(CultureLCID.Turkish)
            ' Any language without its own case falls back to English rather than throwing, so the
            ' resource culture is always set.
            Case Else
                Return New CultureInfo(CultureLCID.English)
        End Select
    End Function

    ''' <summary>
    ''' These values go straight into the CultureInfo(Integer) constructor, so each must be an
    ''' identifier .NET accepts, or that language's case throws.
    ''' </summary>
    Friend Enum CultureLCID As Integer
        English = &H9
        Czech = &H5
        French = &HC
        Chinese_Taiwan = &H404
        Chinese_PeoplesRepublicofChina = &H804
        German = &H7
        Italian = &H10
        Japanese = &H11
        Korean = &H12
        Polish = &H15
        Spanish = &HA
        Swedish = &H1D
        Turkish = &H1F
    End Enum
End Class
