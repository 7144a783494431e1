''' <summary>
''' Chinese twin of fmSpeechSettingEn: the same controls and code, with Chinese captions. The
''' phrases it loads and saves follow MyLangSetting, as in fmSpeechSettingEn.
''' </summary>
Public Class fmSpeechSetting

End Class
