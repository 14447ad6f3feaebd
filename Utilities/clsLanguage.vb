Public Class clsLanguage

    ' The user interface language of SystemSettings.CurentLanguage; 0 chooses the Arabic texts.
    Public Enum Language
        Arabic = 0
        Ar = 0
        English = 1
    End Enum

End Class
